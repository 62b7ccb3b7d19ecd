''' <summary>
''' Keeps the pants options panel consistent with the chosen pant style, waistline, waist fit,
''' closure, leg style, length and hemline. It does this by enabling or disabling option buttons and
''' combo boxes and, when a current choice becomes unavailable, switching udtStyle, udtStyleText and
''' the checked button to an allowed value together. All methods share the udtStyle, udtStyleText,
''' udtSetting and gbLoadStyle state, and most fallbacks to defaults happen only while gbLoadStyle
''' is False, so with it True the stored selections stand. ResetPantStyles is the broad entry point:
''' EnablePantStyleSettings first enables a baseline, then style, waistline and leg rules narrow it,
''' so later calls override earlier ones. Numeric settings are multiplied by udtGlobal.dUnits for
''' display and divided by it when read back from a combo's text.
''' </summary>
Module modPantsNavigation

    ''' <summary>
    ''' Rebuilds the whole pants panel for the current udtStyleText.LStyle. Order matters:
    ''' EnablePantStyleSettings turns the baseline on and restores defaults, the next three calls
    ''' narrow it by style, waistline and leg, and ChangeFinishedPantLength is called after those
    ''' choices are in place. The two Selects at the end run after all of that, so their hemline,
    ''' waist fit and lower closure calls are the ones left standing.
    ''' </summary>
    Friend Sub ResetPantStyles()

        'Change Setting controls 
        EnablePantStyleSettings()
        EnableInitialPantStyleSettings()
        EnablePantWaistlinesByStyle()
        EnablePantLegsByStyle()
        ChangeFinishedPantLength()

        ' Styles in this list get every hemline button disabled, with the hemline set to 0 when
        ' gbLoadStyle is False; all other styles derive their hemline, knee, hip and flare options
        ' from the current leg style.
        Select Case udtStyleText.LStyle
            Case "Contoured", "Briefs", "Dojo Pants", "Tap Shorts", "Booty Shorts", "Tiered", "Running Shorts"

                EnablePantsHemlines(False)

            Case Else

                SetPantHemlinesByLegStyle()

        End Select

        ' Waistlines 2, 5 and 7 get waist fit enabled at 1 and lower closures enabled; any other
        ' waistline gets fit 3 and closures disabled. Because this runs last it replaces the
        ' style-specific EnableWaistFit calls made earlier, e.g. Jeans on waistline 2 end with
        ' EnableWaistFit(True, 1) rather than the (False, 1) set by the style rules.
        Select Case udtStyle.LWaist
            Case 2, 5, 7

                EnableWaistFit(True, 1)
                EnablePantsLowerClosures(True)

            Case Else

                EnableWaistFit(True, 3)
                EnablePantsLowerClosures(False)

        End Select

    End Sub

    ''' <summary>
    ''' Applies per-style limits on top of the baseline from EnablePantStyleSettings. Each Select
    ''' below tests udtStyleText.LStyle on its own, so one style can match several of them and their
    ''' effects add up; a style not named in a Select keeps whatever the baseline or an earlier
    ''' Select left.
    ''' </summary>
    Friend Sub EnableInitialPantStyleSettings()

        ' The pocket goes back to 0, No Pocket, on every call, with no gbLoadStyle guard, and its
        ' button is checked to match.
        udtStyle.LPocket = 0
        udtStyleText.LPocket = "No Pocket"
        LPockets(udtStyle.LPocket).Checked = True

        Select Case udtStyleText.LStyle

            ' Dojo Pants cannot use a gusset; every other style gets the checkbox enabled.
            Case "Dojo Pants"
                chkPantGusset.Enabled = False
            Case Else
                chkPantGusset.Enabled = True

        End Select

        Select Case udtStyleText.LStyle

            ' Jeans start from leg style 1, Slim Cut, with one back waist dart and no front dart.
            Case "Jeans"
                udtStyle.PantLegStyle = 1
                udtStyleText.PantLegStyle = "Slim Cut"

                udtStyle.NumFWaistDarts = 0
                udtStyle.NumBWaistDarts = 1

                ' Waist drops are forced to 1.5 on all three edges only when gbLoadStyle is False,
                ' so drops kept with a style survive; they are passed to ResetWaistDropCombos in
                ' CfDrop, CbDrop, SsDrop order.
                If gbLoadStyle = False Then

                    udtSetting.SsDrop = 1.5
                    udtSetting.CfDrop = 1.5
                    udtSetting.CbDrop = 1.5
                    ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)

                End If

            Case "Dojo Pants"
                chkPantGusset.Enabled = False

        End Select

        Select Case udtStyleText.LStyle

            ' The dart position combos are usable only for these four seamed styles; every other
            ' style gets both disabled.
            Case "Princess", "12 Gore", "Ruched", "Side Panel"

                cmbFDartPosition.Enabled = True
                cmbBDartPosition.Enabled = True

            Case Else

                cmbFDartPosition.Enabled = False
                cmbBDartPosition.Enabled = False


        End Select

        Select Case udtStyleText.LStyle

            ' These styles have no hem move: the combo is disabled and both the setting and the
            ' box text are zeroed so the two stay in step.
            Case "Princess", "12 Gore", "Ruched", "Contoured", "Chevron", "Side Panel", "Leggings", "No Sideseam", "Sweat Pants", "Dojo Pants", "Tiered", "Palazzo", "Puzzle", "Briefs", "Tap Shorts", "Booty Shorts", "Running Shorts", "Boyfriend", "No Ss Boyfriend"

                cmbPantHemMove.Enabled = False
                cmbPantHemMove.Text = "0"
                udtSetting.PantHemMove = 0

        End Select

        Select Case udtStyleText.LStyle

            ' Wild cut is unavailable for these styles; a set WildCut flag is cleared and the
            ' checkbox unticked together so the flag and the control agree.
            Case "Side Placket", "Jeans", "Palazzo", "Contoured", "Sweat Pants", "Dojo Pants", "Pegged", "Work Out", "Side Panel", "Tap Shorts", "Running Shorts", "Booty Shorts", "Leggings", "Yoked", "Stretch Yoke"

                chkWildCut.Enabled = False

                If udtStyle.WildCut = True Then
                    udtStyle.WildCut = False
                    chkWildCut.Checked = False
                End If


        End Select

        Select Case udtStyleText.LStyle

            ' For these styles crotch cut and crotch shape are disabled;
            ' EnablePantsCrotchCut(False) also falls back to cut 1, Slack Cut, unless gbLoadStyle
            ' is True.
            Case "Side Placket", "Palazzo", "Sweat Pants", "Dojo Pants", "Pegged", "Briefs", "Work Out", "Side Panel", "Tap Shorts", "Booty Shorts", "Leggings"


                EnablePantsCrotchCut(False)
                EnableCrotchShape(False)

            Case Else

                EnablePantsCrotchCut(True)
                EnableCrotchShape(True)

        End Select

        'Closures
        Select Case udtStyleText.LStyle

            ' Styles in this first list get no lower closure choices.
            ' EnablePantsLowerClosures(False) clears the closure to 0 outside loading and then
            ' still applies its own waistline rules, which can move it on to 1.
            Case "Side Placket", "Jeans", "Sweat Pants", "Dojo Pants", "Inset Panel", "Work Out", "Side Panel", "Tap Shorts", "Stretch Yoke", "Running Shorts", "Booty Shorts", "Leggings"

                EnablePantsLowerClosures(False)

            ' Palazzo and Yoked allow closures except button 15; a current closure 15 is switched
            ' to 2, Front Zipper.
            Case "Palazzo", "Yoked"

                EnablePantsLowerClosures(True)
                LClosureBtns(15).Enabled = False

                If udtStyle.LClosure = 15 Then

                    udtStyle.LClosure = 2
                    udtStyleText.LClosure = "Front Zipper"
                    LClosureBtns(2).Checked = True

                End If

            Case Else

                EnablePantsLowerClosures(True)


        End Select

        'Lengths
        Select Case udtStyleText.LStyle

            ' These styles get no length options; the next group has EnableLengthOptions(False)
            ' disable the set and then keeps only length buttons 4 and 5.
            Case "Contoured", "Briefs", "Convertible", "Tap Shorts", "Booty Shorts", "Running Shorts", "Dojo Pants"

                EnableLengthOptions(False)

            Case "Tiered", "Puzzle", "Pegged", "Chevron"

                EnableLengthOptions(False)
                PantLengthBtns(4).Enabled = True
                PantLengthBtns(5).Enabled = True


            Case Else

                EnableLengthOptions(True)

        End Select

        'Waistline for straight waist pants
        Select Case udtStyleText.LStyle

            ' Jeans get waist fit 1 and the next styles fit 3, both with the fit control disabled,
            ' while No Sideseam only loses fit 3 and moves a current 3 to 1, Fitted.
            Case "Jeans"

                EnableWaistFit(False, 1)

            Case "Tap Shorts", "Sweat Pants", "Dojo Pants", "Pegged"

                EnableWaistFit(False, 3)

            Case "No Sideseam"

                WaistFitBtns(3).Enabled = False

                If udtStyle.WaistFit = 3 Then

                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                    WaistFitBtns(udtStyle.WaistFit).Checked = True

                End If

            Case Else

                ' Styles not named above follow the waistline: 2, 5 and 7 get fit 1 enabled, and
                ' any other waistline gets fit 3 disabled.
                Select Case udtStyle.LWaist

                    Case 2, 5, 7

                        EnableWaistFit(True, 1)

                    Case Else

                        EnableWaistFit(False, 3)

                End Select
        End Select


        ' Disable Controls
        Select Case udtStyleText.LStyle

            ' Contoured locks the length and hem controls. The length box shows the ankle default
            ' in display units, e.g. PantAnkleLen 30 with dUnits 2 gives "60", while the setting
            ' keeps the unconverted 30. Flare and back dart position are fixed at 3 and shown
            ' rounded to RoundUnits decimals.
            Case "Contoured"
                cmbHemWidth.Enabled = False
                cmbLength.Enabled = False
                cmbHemCir.Enabled = False
                cmbPantFlare.Enabled = True

                cmbLength.Text = CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits).ToString
                udtSetting.PantsFinLength = udtDefault.PantAnkleLen

                udtSetting.PantFlare = 3
                cmbPantFlare.Text = Math.Round(udtSetting.PantFlare * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                udtSetting.BTorsoDartPosition = 3
                cmbBDartPosition.Text = Math.Round(udtSetting.BTorsoDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            ' Pegged locks hip shaping, waist ease, low waist and all three waist drop combos.
            Case "Pegged"

                cmbHipShape.Enabled = False
                cmbHipDepth.Enabled = False
                cmbWaistEase.Enabled = False
                cmbLowWaist.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False

            ' Convertible raises the finished length to at least the ankle default: a length of 20
            ' against a default of 30 becomes 30, while 34 is kept. The shorts inseam takes its
            ' default and length option 5, Pant, is selected.
            Case "Convertible"

                cmbLength.Enabled = False

                If udtSetting.PantsFinLength < udtDefault.PantAnkleLen Then

                    cmbLength.Text = CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits).ToString
                    udtSetting.PantsFinLength = udtDefault.PantAnkleLen

                End If

                udtSetting.ShortsInseamLength = udtDefault.PantShortsLen

                'length options
                udtStyle.PantLenOption = 5
                udtStyleText.PantLenOption = "Pant"
                PantLengthBtns(udtStyle.PantLenOption).Checked = True

            ' Stretch Yoke sets all three drops equal to LYokeDepth when gbLoadStyle is False; the
            ' yoke depth combo stays editable while the drop combos, low waist and waist ease are
            ' locked.
            Case "Stretch Yoke"

                If gbLoadStyle = False Then

                    udtSetting.SsDrop = udtSetting.LYokeDepth
                    udtSetting.CfDrop = udtSetting.LYokeDepth
                    udtSetting.CbDrop = udtSetting.LYokeDepth
                    ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)

                End If

                cmbLowWaist.Enabled = False
                cmbWaistEase.Enabled = False

                cmbLYokeDepth.Enabled = True
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False

            Case "Yoked"

                cmbLYokeDepth.Enabled = True

            ' These styles lock almost all shaping combos and zero the three waist drops through
            ' ResetWaistDropCombos(0, 0, 0), whatever gbLoadStyle is.
            Case "Side Placket", "Sweat Pants", "Dojo Pants"

                cmbWaistEase.Enabled = False
                cmbHemCir.Enabled = False
                cmbHemWidth.Enabled = False
                cmbLowWaist.Enabled = False
                cmbHipShape.Enabled = False
                cmbHipDepth.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbKneeDepth.Enabled = False

                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbSsMove.Enabled = False

                ResetWaistDropCombos(0, 0, 0)

            Case "Side Panel"

                cmbPanelWidth.Enabled = True


            ' An empty case: Boyfriend styles keep the controls as the steps above left them.
            Case "Boyfriend", "No Ss Boyfriend"

            Case "No Sideseam"

                cmbHipShape.Enabled = False
                cmbHipDepth.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbKneeDepth.Enabled = False

            ' Tiered, Puzzle and Palazzo each lose the knee controls, and Tiered and Palazzo also
            ' lose hem circumference.
            Case "Tiered"

                cmbHemCir.Enabled = False
                cmbHemWidth.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False

            Case "Puzzle"

                cmbKneeDepth.Enabled = False

            Case "Palazzo"

                cmbHemCir.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False

            ' Leggings lock ease, drop, side seam move, hip and knee combos.
            Case "Leggings"

                cmbHemWidth.Enabled = False
                cmbWaistEase.Enabled = False
                cmbCrotchEase.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbSsMove.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False

            Case "Briefs"

                cmbLength.Enabled = False
                cmbHemWidth.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbHemCir.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbKneeDepth.Enabled = False


            ' Booty and Running Shorts also lose the crotch extension and waistband combos along
            ' with length, hem and knee.
            Case "Booty Shorts", "Running Shorts"

                cmbHemWidth.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbWaistband.Enabled = False
                cmbLength.Enabled = False
                cmbHemCir.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbKneeDepth.Enabled = False

            ' Tap Shorts lock nearly every shaping, length and hem combo.
            Case "Tap Shorts"

                cmbHemWidth.Enabled = False
                cmbWaistEase.Enabled = False
                cmbCrotchEase.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbSsMove.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbLowWaist.Enabled = False
                cmbLength.Enabled = False
                cmbHemCir.Enabled = False
                cmbWaistband.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbKneeDepth.Enabled = False

                If udtStyleText.LStyle = "Boxers" Or udtStyleText.LStyle = "Tap Shorts" Then
                    cmbHipEase.Enabled = True
                Else
                    cmbHipEase.Enabled = False
                End If
        End Select

        ' Runs after all the style Selects: whenever the hem move combo ended disabled, the
        ' setting and text are zeroed, so a disabled combo never carries a non-zero hem move.
        If cmbPantHemMove.Enabled = False Then
            udtSetting.PantHemMove = 0
            cmbPantHemMove.Text = "0"
        End If

        Select Case udtStyleText.LStyle

            ' Sweat Pants and Dojo Pants always end on leg style 4, Straight, even when
            ' gbLoadStyle is True.
            Case "Sweat Pants", "Dojo Pants"

                'pant leg style
                udtStyle.PantLegStyle = 4
                udtStyleText.PantLegStyle = "Straight"
                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

        End Select

    End Sub

    ''' <summary>
    ''' Adjusts waistline, skort panel and closure choices after the waist fit changes. It starts
    ''' with all waistlines and closures enabled, and EnablePantsLowerClosures(True) already applies
    ''' its style and waistline rules before the Select. Fits 1 and 2 then remove waistlines 3 and 6
    ''' and closures 0 and 15; any other fit removes waistlines 2, 5 and 7 and the skort panel.
    ''' </summary>
    Friend Sub SetPantsWaistFitOptions()

        EnableWaistlines(True)
        EnablePantsLowerClosures(True)

        Select Case udtStyle.WaistFit

            Case 1, 2

                ' The skort panel is offered only with waistline 2; otherwise the checkbox, its
                ' tick and udtStyle.SkortPanel are cleared together.
                If udtStyle.LWaist = 2 Then
                    chkSkortPanel.Enabled = True
                Else
                    chkSkortPanel.Enabled = False
                    chkSkortPanel.Checked = False
                    udtStyle.SkortPanel = False
                End If


                'Disable Lower Closures
                WaistBtns(3).Enabled = False
                WaistBtns(6).Enabled = False

                LClosureBtns(0).Enabled = False
                LClosureBtns(15).Enabled = False

                ' With buttons 0 and 15 disabled, a current 0 or 15 moves to 1, Back Zipper, so
                ' these fits never end on either of them.
                Select Case udtStyle.LClosure

                    Case 0, 15

                        udtStyle.LClosure = 1
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                End Select

                cmbWaistEase.Enabled = True

            Case Else

                chkSkortPanel.Enabled = False
                chkSkortPanel.Checked = False
                udtStyle.SkortPanel = False

                LClosureBtns(0).Enabled = True

                WaistBtns(2).Enabled = False
                WaistBtns(7).Enabled = False
                WaistBtns(5).Enabled = False

                ' Waistlines 2, 5 and 7 are not allowed for this fit, so a current one becomes 1,
                ' Casing. The next Select reads the possibly updated LWaist: e.g. waistline 5
                ' becomes 1 and then has its closures disabled.
                Select Case udtStyle.LWaist

                    Case 2, 5, 7

                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Casing"
                        WaistBtns(udtStyle.LWaist).Checked = True

                End Select

                Select Case udtStyle.LWaist


                    Case 1, 3, 6

                        EnablePantsLowerClosures(False)

                    Case Else

                        ' Waistlines other than 1, 3 and 6 keep closures but lose 15, and a
                        ' current 15 falls back to 0, No Closure.
                        LClosureBtns(15).Enabled = False

                        If udtStyle.LClosure = 15 Then

                            udtStyle.LClosure = 0
                            udtStyleText.LClosure = "No Closure"
                            LClosureBtns(0).Checked = True

                        End If

                End Select

                ' Waist ease is editable for fits 1 and 2 only.
                cmbWaistEase.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Reacts to the chosen waistline in udtStyle.LWaist. It first puts facings, waist ease, yoke
    ''' depth and hip depth in a fixed starting state, then decides skort panel, waist fit,
    ''' closures, drops and leg styles by waistline and style. A waistline not listed, such as 4,
    ''' gets only the starting state and the skort clearing. Exceptions go to GeneralError with this
    ''' method's name instead of propagating, so a failure part-way leaves the steps before it
    ''' applied.
    ''' </summary>
    Friend Sub SetPantWaistlineOptions()

        Try

            cmbFacings.Enabled = False
            cmbWaistEase.Enabled = True
            cmbLYokeDepth.Enabled = False
            cmbHipDepth.Enabled = True

            Select Case udtStyleText.LStyle

                ' Closure 16 is blocked for these three styles up front; later waistline cases can
                ' block it for other styles too.
                Case "Side Panel", "Side Placket", "No Ss Boyfriend"

                    LClosureBtns(16).Enabled = False

                Case Else

                    LClosureBtns(16).Enabled = True

            End Select

            Select Case udtStyle.LWaist


                ' Only Classic with waistline 2 may have a skort panel; every other combination
                ' clears the checkbox, its tick and the flag.
                Case 2

                    Select Case udtStyleText.LStyle

                        Case "Classic"
                            chkSkortPanel.Enabled = True
                        Case Else
                            chkSkortPanel.Enabled = False
                            chkSkortPanel.Checked = False
                            udtStyle.SkortPanel = False

                    End Select

                Case Else

                    chkSkortPanel.Enabled = False
                    chkSkortPanel.Checked = False
                    udtStyle.SkortPanel = False

            End Select

            Select Case udtStyle.LWaist

                ' Waistlines 2 and 7 lock waist fit at 1 and enable closures, after which
                ' EnablePantsLowerClosures removes No Closure for these waistlines and moves a
                ' current 0 to 1, Back Zipper.
                Case 2, 7

                    EnableWaistFit(False, 1)
                    EnablePantsLowerClosures(True)

                    Select Case udtStyleText.LStyle

                        Case "Princess", "12 Gore", "Ruched", "Side Panel"

                            cmbFDartPosition.Enabled = True
                            cmbBDartPosition.Enabled = True

                        ' Jeans on these waistlines keep the front and side drops editable but not
                        ' the back drop.
                        Case "Jeans"

                            cmbCfDrop.Enabled = True
                            cmbCbDrop.Enabled = False
                            cmbSsDrop.Enabled = True

                        ' No Sideseam allows only leg styles 2 and 4 here. When gbLoadStyle is
                        ' False, EnablePantsLegStyle(False) has already reset the leg style to 1,
                        ' which the Select below then turns into 2, Tapered.
                        Case "No Sideseam"

                            EnablePantsLegStyle(False)

                            PantLegStyleBtns(2).Enabled = True
                            PantLegStyleBtns(4).Enabled = True

                            Select Case udtStyle.PantLegStyle
                                Case 1, 3, 5

                                    udtStyle.PantLegStyle = 2
                                    udtStyleText.PantLegStyle = "Tapered"
                                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                            End Select

                    End Select

                    ' Facings are offered only for waistline 7.
                    If udtStyle.LWaist = 7 Then
                        cmbFacings.Enabled = True
                    End If


                ' Waistlines 3 and 6 enable fit 3, disable closures and make all drops editable;
                ' closure 16 is blocked, with a current 16 falling back to 0, and No Sideseam is
                ' forced to leg style 4, Straight.
                Case 3, 6

                    EnableWaistFit(True, 3)
                    EnablePantsLowerClosures(False)

                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = True
                    cmbSsDrop.Enabled = True

                    LClosureBtns(16).Enabled = False

                    If udtStyle.LClosure = 16 Then

                        udtStyle.LClosure = 0
                        udtStyleText.LClosure = "No Closure"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                    End If

                    Select Case udtStyleText.LStyle

                        Case "No Sideseam"

                            EnablePantsLegStyle(False)
                            udtStyle.PantLegStyle = 4
                            udtStyleText.PantLegStyle = "Straight"
                            PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                    End Select

                ' Waistline 1 matches 3 and 6 for fit, closures and drops, then applies style
                ' rules: No Sideseam and the three shorts styles lose closures 6 and 15, Palazzo
                ' loses 15, each falling back to 0, and other styles get button 15 back only when
                ' WaistFit is 3.
                Case 1

                    EnableWaistFit(True, 3)
                    EnablePantsLowerClosures(False)

                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = True
                    cmbSsDrop.Enabled = True

                    Select Case udtStyleText.LStyle

                        Case "No Sideseam"

                            LClosureBtns(6).Enabled = False
                            LClosureBtns(15).Enabled = False

                            Select Case udtStyle.LClosure

                                Case 6, 15

                                    udtStyle.LClosure = 0
                                    udtStyleText.LClosure = "No Closure"
                                    LClosureBtns(0).Checked = True

                            End Select

                            EnablePantsLegStyle(False)
                            udtStyle.PantLegStyle = 4
                            udtStyleText.PantLegStyle = "Straight"
                            PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                        Case "Tap Shorts", "Running Shorts", "Booty Shorts"

                            LClosureBtns(6).Enabled = False
                            LClosureBtns(15).Enabled = False

                            Select Case udtStyle.LClosure

                                Case 6, 15

                                    udtStyle.LClosure = 0
                                    udtStyleText.LClosure = "No Closure"
                                    LClosureBtns(0).Checked = True

                            End Select

                        Case "Palazzo"

                            LClosureBtns(15).Enabled = False

                            If udtStyle.LClosure = 15 Then

                                udtStyle.LClosure = 0
                                udtStyleText.LClosure = "No Closure"
                                LClosureBtns(0).Checked = True

                            End If

                        Case Else

                            If udtStyle.WaistFit = 3 Then
                                LClosureBtns(15).Enabled = True
                            End If

                    End Select

                    ' The dart position combos are off for waistline 1, including for the seamed
                    ' styles that enable them elsewhere.
                    cmbFDartPosition.Enabled = False
                    cmbBDartPosition.Enabled = False

                ' Waistline 5 locks fit at 1, enables closures, zeroes and locks the drops and
                ' clears wild cut; closures 15 and 16 are blocked and a current one of them is set
                ' to 0, No Closure.
                Case 5

                    EnableWaistFit(False, 1)

                    EnablePantsLowerClosures(True)

                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False

                    ResetWaistDropCombos(0, 0, 0)

                    chkWildCut.Enabled = False
                    chkWildCut.Checked = False
                    udtStyle.WildCut = False

                    LClosureBtns(15).Enabled = False
                    LClosureBtns(16).Enabled = False


                    Select Case udtStyle.LClosure

                        Case 15, 16
                            udtStyle.LClosure = 0
                            udtStyleText.LClosure = "No Closure"
                            LClosureBtns(udtStyle.LClosure).Checked = True

                    End Select
            End Select

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Restricts waist fit and waistline buttons by pant style. Pegged and Yoked always force their
    ''' single waistline (Pegged 2, Waistband; Yoked 7, Facing), and Jeans forces 2 only when
    ''' gbLoadStyle is False. Other styles disable particular buttons and move a current waistline
    ''' that became disabled to 1, Casing, or 2, Waistband.
    ''' </summary>
    Friend Sub EnablePantWaistlinesByStyle()

        Try


            Select Case udtStyleText.LStyle

                Case "Sweat Pants", "Dojo Pants", "Boxers", "Stretch Yoke", "Tap Shorts", "Running Shorts", "Booty Shorts", "Side Placket", "Leggings"

                    EnableWaistFit(False, 3)

                Case "Yoked", "Jeans"
                    EnableWaistFit(False, 1)

                Case Else
                    ' For styles not listed, waist fit 1 is enabled unless the waistline is 2, in
                    ' which case the fit controls are left as they were.
                    If (udtStyle.LWaist <> 2) Then EnableWaistFit(True, 1)


            End Select

            Select Case udtStyleText.LStyle

                ' EnableWaistlines(False) also sets waistline 1, Casing, when gbLoadStyle is
                ' False, so these styles land on Casing.
                Case "Sweat Pants", "Dojo Pants", "Leggings", "Side Placket", "Stretch Yoke"

                    EnableWaistlines(False)

                Case "Jeans"

                    EnableWaistlines(False)
                    WaistBtns(2).Enabled = True
                    WaistBtns(6).Enabled = True

                    ' In a single-line If every statement joined by colons belongs to the If, so
                    ' the waistline, its text and the checked button are all set only when
                    ' gbLoadStyle is False.
                    If gbLoadStyle = False Then udtStyle.LWaist = 2 : udtStyleText.LWaistline = "Waistband" : WaistBtns(udtStyle.LWaist).Checked = True

                Case "Pegged"

                    EnableWaistlines(False)
                    udtStyle.LWaist = 2
                    udtStyleText.LWaistline = "Waistband"
                    WaistBtns(udtStyle.LWaist).Checked = True

                Case "Side Panel"

                    EnableWaistlines(True)
                    WaistBtns(7).Enabled = False

                    If udtStyle.LWaist = 7 Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Casing"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If

                Case "Palazzo"

                    EnableWaistlines(True)
                    WaistBtns(5).Enabled = False
                    WaistBtns(7).Enabled = False

                    Select Case udtStyle.LWaist
                        Case 5, 7

                            udtStyle.LWaist = 2
                            udtStyleText.LWaistline = "Waistband"
                            WaistBtns(udtStyle.LWaist).Checked = True

                    End Select

                Case "No Sideseam"

                    EnableWaistlines(True)
                    WaistBtns(6).Enabled = False
                    WaistBtns(5).Enabled = False


                    Select Case udtStyle.LWaist

                        Case 5, 6

                            udtStyle.LWaist = 2
                            udtStyleText.LWaistline = "Waistband"
                            WaistBtns(udtStyle.LWaist).Checked = True

                    End Select


                Case "Briefs"

                    EnableWaistlines(True)
                    WaistBtns(5).Enabled = False
                    WaistBtns(7).Enabled = False

                    Select Case udtStyle.LWaist
                        Case 5, 7

                            udtStyle.LWaist = 2
                            udtStyleText.LWaistline = "Waistband"
                            WaistBtns(udtStyle.LWaist).Checked = True

                    End Select

                Case "Yoked"

                    EnableWaistlines(False)
                    udtStyle.LWaist = 7
                    udtStyleText.LWaistline = "Facing"
                    WaistBtns(udtStyle.LWaist).Checked = True

                Case "Tap Shorts"

                    EnableWaistlines(True)
                    WaistBtns(2).Enabled = False
                    WaistBtns(7).Enabled = False
                    WaistBtns(5).Enabled = False

                    Select Case udtStyle.LWaist
                        Case 2, 5, 7

                            udtStyle.LWaist = 1
                            udtStyleText.LWaistline = "Casing"
                            WaistBtns(udtStyle.LWaist).Checked = True

                    End Select

                ' Running and Booty Shorts allow only waistlines 1 and 3; outside loading
                ' EnableWaistlines(False) has already moved the waistline to 1, and the Select
                ' below moves a current 2, 5, 6 or 7 to 1 as well.
                Case "Running Shorts", "Booty Shorts"

                    EnableWaistlines(False)
                    WaistBtns(1).Enabled = True
                    WaistBtns(3).Enabled = True


                    Select Case udtStyle.LWaist

                        Case 2, 5, 6, 7

                            udtStyle.LWaist = 1
                            udtStyleText.LWaistline = "Casing"
                            WaistBtns(udtStyle.LWaist).Checked = True

                    End Select


                Case Else

                    EnableWaistlines(True)


            End Select

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Limits leg style choices by pant style. For the long first list every leg button is
    ''' disabled, and EnablePantsLegStyle then sets 4, Straight, on every call for Sweat Pants, Side
    ''' Placket and Dojo Pants, or 1, Slim Cut, for the others when gbLoadStyle is False.
    ''' </summary>
    Friend Sub EnablePantLegsByStyle()

        Select Case udtStyleText.LStyle

            Case "Leggings", "Chevron", "Palazzo", "Sweat Pants", "Dojo Pants", "Contoured", "Pegged", "Briefs", "Tap Shorts", "Boyfriend", "No Ss Boyfriend", "Tiered", "Puzzle", "Running Shorts", "Booty Shorts", "Side Placket"

                EnablePantsLegStyle(False)

            ' Ruched keeps every leg style except 5, and a current 5 becomes 2, Tapered.
            Case "Ruched"

                EnablePantsLegStyle(True)
                PantLegStyleBtns(5).Enabled = False

                If udtStyle.PantLegStyle = 5 Then

                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                End If

            ' Side Panel enables only leg styles 1, 2 and 4; outside loading
            ' EnablePantsLegStyle(False) has already set 1, Slim Cut.
            Case "Side Panel"

                EnablePantsLegStyle(False)
                PantLegStyleBtns(1).Enabled = True
                PantLegStyleBtns(2).Enabled = True
                PantLegStyleBtns(4).Enabled = True

            Case "No Sideseam"

                EnablePantsLegStyle(False)

                ' No Sideseam ties leg style to waistline: 1, 3 and 6 force 4, Straight, while 2
                ' and 7 allow 2 and 4 and move 1, 3 or 5 to 2, Tapered. Other waistlines leave all
                ' leg buttons disabled.
                Select Case udtStyle.LWaist

                    Case 1, 3, 6

                        udtStyle.PantLegStyle = 4
                        udtStyleText.PantLegStyle = "Straight"
                        PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                    Case 2, 7

                        PantLegStyleBtns(2).Enabled = True
                        PantLegStyleBtns(4).Enabled = True

                        Select Case udtStyle.PantLegStyle

                            Case 1, 3, 5

                                udtStyle.PantLegStyle = 2
                                udtStyleText.PantLegStyle = "Tapered"
                                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                        End Select

                End Select


            Case Else

                EnablePantsLegStyle(True)

        End Select

    End Sub

    ''' <summary>
    ''' Sets length, leg and hemline options for the pants of a jumpsuit. SetPantLegStyleByInseam
    ''' runs first, so its length-based limits are in place; for styles that then call
    ''' EnablePantsLegStyle, that call re-sets buttons 1 to 5 and replaces those limits. The Case
    ''' Else hands leg styles to EnablePantLegsByStyle.
    ''' </summary>
    Friend Sub SetJumpsuitPantsOptions()

        SetPantLegStyleByInseam()

        Select Case udtStyleText.LStyle

            ' Puzzle always switches to length option 5, Pant, with length buttons 1 to 3 off,
            ' calls GetPantLength, and then shows PantsFinLength and PantHemCir as whole numbers
            ' in display units.
            Case "Puzzle"

                EnableLengthOptions(True)
                EnablePantsLegStyle(False)
                EnablePantsHemlines(True)

                PantLengthBtns(1).Enabled = False
                PantLengthBtns(2).Enabled = False
                PantLengthBtns(3).Enabled = False

                udtStyle.PantLenOption = 5
                udtStyleText.PantLenOption = "Pant"
                PantLengthBtns(udtStyle.PantLenOption).Checked = True
                GetPantLength()

                cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString

                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False


            ' Chevron forces leg style 1, Slim Cut, with 2 and 4 blocked. A length option of 4 or
            ' 5 is kept; any other, e.g. 2, becomes 5 and the length and hem circumference are
            ' recomputed and shown again.
            Case "Chevron"

                EnableLengthOptions(True)
                EnablePantsLegStyle(True)
                EnablePantsHemlines(True)

                PantLegStyleBtns(2).Enabled = False
                PantLegStyleBtns(4).Enabled = False

                udtStyle.PantLegStyle = 1
                udtStyleText.PantLegStyle = "Slim Cut"
                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                PantLengthBtns(1).Enabled = False
                PantLengthBtns(2).Enabled = False
                PantLengthBtns(3).Enabled = False

                If udtStyle.PantLenOption <> 4 And udtStyle.PantLenOption <> 5 Then

                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    PantLengthBtns(udtStyle.PantLenOption).Checked = True
                    GetPantLength()

                    cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString

                End If

            ' Tiered applies the same length-option rule as Chevron but with no hemlines, no leg
            ' style choice and no knee controls.
            Case "Tiered"

                EnableLengthOptions(True)
                EnablePantsLegStyle(False)
                EnablePantsHemlines(False)

                PantLengthBtns(1).Enabled = False
                PantLengthBtns(2).Enabled = False
                PantLengthBtns(3).Enabled = False

                If udtStyle.PantLenOption <> 4 And udtStyle.PantLenOption <> 5 Then

                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    PantLengthBtns(udtStyle.PantLenOption).Checked = True
                    GetPantLength()

                    cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString

                End If

                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False

            Case "Ruched"

                EnableLengthOptions(True)
                EnablePantsLegStyle(True)
                EnablePantsHemlines(False)

                PantLegStyleBtns(5).Enabled = False

                If udtStyle.PantLegStyle = 5 Then

                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                End If

            ' Briefs and Booty Shorts get no length, leg or hemline choices and lock length, hem
            ' circumference, knee and hip shape.
            Case "Booty Shorts", "Briefs"

                EnableLengthOptions(False)
                EnablePantsLegStyle(False)
                EnablePantsHemlines(False)

                cmbLength.Enabled = False
                cmbHemCir.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbHipShape.Enabled = False

            ' Side Panel blocks leg styles 3 and 5, moving a current one to 1, Slim Cut.
            Case "Side Panel"

                EnableLengthOptions(True)
                EnablePantsLegStyle(True)
                EnablePantsHemlines(True)

                PantLegStyleBtns(3).Enabled = False
                PantLegStyleBtns(5).Enabled = False

                Select Case udtStyle.PantLegStyle

                    Case 3, 5


                        udtStyle.PantLegStyle = 1
                        udtStyleText.PantLegStyle = "Slim Cut"
                        PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                End Select

            Case Else

                EnableLengthOptions(True)
                EnablePantLegsByStyle()
                EnablePantsHemlines(True)

        End Select

    End Sub

    ''' <summary>
    ''' Applies the consequences of a closure choice. Closure 15 forces waistline 1, Casing, and fit
    ''' 3, Unfitted; EnablePantsLowerClosures in turn disables 15 whenever WaistFit is not 3. The
    ''' zipper type combo is enabled for closures 1, 2 and 6 only.
    ''' </summary>
    Friend Sub SetPantClosureOptions()
        Select Case udtStyle.LClosure

            Case 15

                udtStyle.LWaist = 1
                udtStyleText.LWaistline = "Casing"
                WaistBtns(udtStyle.LWaist).Checked = True

                udtStyle.WaistFit = 3
                udtStyleText.WaistFit = "Unfitted"
                WaistFitBtns(3).Checked = True

        End Select

        Select Case udtStyle.LClosure
            Case 1, 2, 6

                cmbZipperType.Enabled = True

            Case Else

                cmbZipperType.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Enables or disables lower closure buttons 0 to 6, 15 and 16 together, then narrows them in
    ''' stages: by style, by bEnabled, by waist fit and by waistline. Each stage moves a current
    ''' closure off a button it disabled, so later stages take precedence. The label is copied from
    ''' the checked button at the end, so udtStyleText.LClosure matches it.
    ''' </summary>
    Friend Sub EnablePantsLowerClosures(bEnabled As Boolean)

        Try

            LClosureBtns(0).Enabled = bEnabled
            LClosureBtns(1).Enabled = bEnabled
            LClosureBtns(2).Enabled = bEnabled
            LClosureBtns(6).Enabled = bEnabled
            LClosureBtns(16).Enabled = bEnabled
            LClosureBtns(15).Enabled = bEnabled
            LClosureBtns(3).Enabled = bEnabled
            LClosureBtns(4).Enabled = bEnabled
            LClosureBtns(5).Enabled = bEnabled

            Select Case udtStyleText.LStyle

                ' These styles never get closure 16; a current 16 becomes 0, No Closure.
                Case "Stretch Yoke", "Tiered", "Leggings", "Sweat Pants", "Running Shorts", "Dojo Pants", "Puzzle"

                    LClosureBtns(16).Enabled = False
                    Select Case udtStyle.LClosure

                        Case 16

                            udtStyle.LClosure = 0
                            udtStyleText.LClosure = "No Closure"
                            LClosureBtns(udtStyle.LClosure).Checked = True

                    End Select

                ' Pegged blocks 6, 15 and 16 and moves a current one of them to 2, Front Zipper;
                ' the next case applies the same rule to four more styles.
                Case "Pegged"

                    LClosureBtns(16).Enabled = False
                    LClosureBtns(6).Enabled = False
                    LClosureBtns(15).Enabled = False

                    Select Case udtStyle.LClosure

                        Case 6, 15, 16

                            udtStyle.LClosure = 2
                            udtStyleText.LClosure = "Front Zipper"
                            LClosureBtns(2).Checked = True

                    End Select

                Case "Side Placket", "Side Panel", "No Sideseam", "No Ss Boyfriend"

                    LClosureBtns(16).Enabled = False
                    LClosureBtns(6).Enabled = False
                    LClosureBtns(15).Enabled = False

                    Select Case udtStyle.LClosure

                        Case 6, 15, 16

                            udtStyle.LClosure = 2
                            udtStyleText.LClosure = "Front Zipper"
                            LClosureBtns(2).Checked = True

                    End Select

                ' Palazzo blocks 15 and 16, both falling back to 2, Front Zipper.
                Case "Palazzo"

                    LClosureBtns(16).Enabled = False
                    LClosureBtns(15).Enabled = False

                    If udtStyle.LClosure = 15 Or udtStyle.LClosure = 16 Then

                        udtStyle.LClosure = 2
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(2).Checked = True

                    End If

            End Select

            ' Turning closures off while gbLoadStyle is False clears the choice to 0; with
            ' gbLoadStyle True the stored closure stays even though its button is disabled.
            If bEnabled = False And gbLoadStyle = False Then

                udtStyle.LClosure = 0
                udtStyleText.LClosure = "No Closure"
                LClosureBtns(udtStyle.LClosure).Checked = True

            End If

            If udtStyle.WaistFit <> 3 Then  'top closure is highest closure if body is fitted top

                ' Any fit other than 3 removes closure 15, with a current 15 falling back to 0.
                LClosureBtns(15).Enabled = False

                If udtStyle.LClosure = 15 Then

                    udtStyle.LClosure = 0
                    udtStyleText.LClosure = "No Closure"
                    LClosureBtns(udtStyle.LClosure).Checked = True

                End If

            End If

            ' Waistline rules: 2 rules out No Closure, turning 0 into 1, Back Zipper; 1 does the
            ' same unless WaistFit is 3, in which case the closure is set to 0; 5 and 7 rule out 0
            ' and 16, both becoming 1; any other waistline rules out 16, which becomes 1.
            Select Case udtStyle.LWaist

                Case 2

                    LClosureBtns(0).Enabled = False

                    If udtStyle.LClosure = 0 Then

                        udtStyle.LClosure = 1
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True


                    End If

                Case 1

                    If udtStyle.WaistFit <> 3 Then


                        LClosureBtns(0).Enabled = False

                        If udtStyle.LClosure = 0 Then

                            udtStyle.LClosure = 1
                            udtStyleText.LClosure = "Back Zipper"
                            LClosureBtns(udtStyle.LClosure).Checked = True

                        End If

                    Else


                        udtStyle.LClosure = 0
                        udtStyleText.LClosure = "No Closure"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                    End If

                Case 5, 7

                    LClosureBtns(0).Enabled = False
                    LClosureBtns(16).Enabled = False

                    Select Case udtStyle.LClosure

                        Case 0, 16
                            udtStyle.LClosure = 1
                            udtStyleText.LClosure = "Back Zipper"
                            LClosureBtns(udtStyle.LClosure).Checked = True

                    End Select

                Case Else

                    LClosureBtns(16).Enabled = False

                    If udtStyle.LClosure = 16 Then

                        udtStyle.LClosure = 1
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True

                    End If


            End Select

            ' Final stage, applied over the branches above: waistlines 1, 3 and 6 leave LClosure
            ' at 0 whatever the fit, and every other waistline disables button 0 and turns 0 into
            ' 1.
            Select Case udtStyle.LWaist

                Case 1, 3, 6

                    udtStyle.LClosure = 0

                Case Else

                    LClosureBtns(0).Enabled = False

                    If udtStyle.LClosure = 0 Then udtStyle.LClosure = 1

            End Select

            ' The checked button follows the final LClosure and the label is copied from that
            ' button's Text.
            LClosureBtns(udtStyle.LClosure).Checked = True
            udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Toggles crotch cut buttons 1 to 3 together; when they are disabled and gbLoadStyle is False
    ''' the cut falls back to 1, Slack Cut.
    ''' </summary>
    Friend Sub EnablePantsCrotchCut(bEnabled As Boolean)

        'Crotch cut
        CrotchCutBtns(1).Enabled = bEnabled
        CrotchCutBtns(2).Enabled = bEnabled
        CrotchCutBtns(3).Enabled = bEnabled

        If gbLoadStyle = False And bEnabled = False Then

            udtStyle.CrotchCut = 1
            udtStyleText.CrotchCut = "Slack Cut"
            CrotchCutBtns(udtStyle.CrotchCut).Checked = True

        End If

    End Sub

    ''' <summary>
    ''' Toggles leg style buttons 1 to 5 together and always disables the flare combo, which
    ''' SetPantHemlinesByLegStyle re-enables for leg styles 3 and 5. Sweat Pants, Side Placket and
    ''' Dojo Pants are set to 4, Straight, on every call, even with bEnabled or gbLoadStyle True;
    ''' other styles fall back to 1, Slim Cut, only when disabling outside loading.
    ''' </summary>
    Friend Sub EnablePantsLegStyle(bEnabled As Boolean)

        'Pant leg shape
        PantLegStyleBtns(1).Enabled = bEnabled
        PantLegStyleBtns(2).Enabled = bEnabled
        PantLegStyleBtns(4).Enabled = bEnabled
        PantLegStyleBtns(3).Enabled = bEnabled
        PantLegStyleBtns(5).Enabled = bEnabled
        cmbPantFlare.Enabled = False

        Select Case udtStyleText.LStyle

            Case "Sweat Pants", "Side Placket", "Dojo Pants"

                udtStyle.PantLegStyle = 4
                udtStyleText.PantLegStyle = "Straight"
                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

            Case Else

                If bEnabled = False And gbLoadStyle = False Then

                    udtStyle.PantLegStyle = 1
                    udtStyleText.PantLegStyle = "Slim Cut"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Derives hemline, hem circumference, knee, hip and flare controls from udtStyle.PantLegStyle,
    ''' after turning length options on. For leg styles 1 to 5 EnablePantsHemlines is called, and
    ''' with gbLoadStyle False it resets the hemline to 0, so the later checks for hemlines 10, 5, 1
    ''' and 5 only find those values while loading.
    ''' </summary>
    Friend Sub SetPantHemlinesByLegStyle()

        Try

            EnableLengthOptions(True)

            ' Hemlines
            Select Case udtStyle.PantLegStyle

                ' Straight legs get every hemline; leg styles 1 and 2 lose hemline 10, and a
                ' current 10 becomes 0 with its text read from button 0; leg styles 3 and 5 get
                ' none.
                Case 4

                    EnablePantsHemlines(True)

                Case 1, 2

                    EnablePantsHemlines(True)

                    PantHemBtns(10).Enabled = False
                    If udtStyle.PantsHemline = 10 Then
                        udtStyle.PantsHemline = 0
                        udtStyleText.PantsHemline = PantHemBtns(udtStyle.PantsHemline).Text
                        PantHemBtns(udtStyle.PantsHemline).Checked = True
                    End If

                Case 3, 5

                    EnablePantsHemlines(False)

            End Select

            'circumference

            Select Case udtStyle.PantLegStyle

                ' Hem circumference is editable for leg styles 1, 2 and 5 only; the knee width and
                ' depth combos are editable only for 1, 3 and 5.
                Case 1, 2, 5

                    cmbHemCir.Enabled = True

                Case 3, 4

                    cmbHemCir.Enabled = False

            End Select

            Select Case udtStyle.PantLegStyle

                Case 1, 3, 5

                    cmbKneeWidth.Enabled = True
                    cmbKneeDepth.Enabled = True

                Case Else

                    cmbKneeWidth.Enabled = False
                    cmbKneeDepth.Enabled = False

            End Select

            ' A straight leg (4) always locks hip depth and shape; other leg styles leave them
            ' editable unless the pant style is in the list.
            If udtStyle.PantLegStyle = 4 Then

                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False

            Else

                Select Case udtStyleText.LStyle

                    Case "Pegged", "Leggings", "Wrap Pants", "No Sideseam", "Boyfriend", "No Ss Boyfriend", "Palazzo", "Side Placket", "Sweat Pants", "Dojo Pants", "Panel", "Work Out"

                        cmbHipDepth.Enabled = False
                        cmbHipShape.Enabled = False

                    Case Else

                        cmbHipDepth.Enabled = True
                        cmbHipShape.Enabled = True

                End Select

            End If


            ' Flare is switched off and then back on only for leg styles 3 and 5. The cuff width
            ' combo is only ever switched on here, when hemline 5 is set.
            cmbPantFlare.Enabled = False
            If udtStyle.PantLegStyle = 3 Or udtStyle.PantLegStyle = 5 Then cmbPantFlare.Enabled = True
            If udtStyle.PantsHemline = 5 Then cmbCuffWidth.Enabled = True
            Select Case udtStyle.PantLegStyle

                Case 1, 2, 4

                    ' Princess with leg style 1, 2 or 4 re-enables hemlines and then blocks 1 and
                    ' 5, moving a current 1 or 5 to 0, None.
                    If udtStyleText.LStyle = "Princess" Then

                        EnablePantsHemlines(True)
                        PantHemBtns(1).Enabled = False
                        PantHemBtns(5).Enabled = False

                        Select Case udtStyle.PantsHemline
                            Case 1, 5

                                udtStyle.PantsHemline = 0
                                udtStyleText.PantsHemline = "None"
                                PantHemBtns(udtStyle.PantsHemline).Checked = True

                        End Select

                    End If

            End Select

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Toggles hemline buttons 0 to 8 and 10 together, then removes some per style. A seated figure
    ''' turns the requested state into disabled. Outside loading the hemline then always returns to
    ''' 0, None, and every hem detail combo and godet style is switched off; SetPantsHemlines
    ''' switches the detail controls for a chosen hemline back on.
    ''' </summary>
    Friend Sub EnablePantsHemlines(bEnabled As Boolean)

        Try


            If udtMeas.SeatedFigure Then bEnabled = False

            PantHemBtns(0).Enabled = bEnabled
            PantHemBtns(1).Enabled = bEnabled
            PantHemBtns(2).Enabled = bEnabled
            PantHemBtns(3).Enabled = bEnabled
            PantHemBtns(4).Enabled = bEnabled
            PantHemBtns(5).Enabled = bEnabled
            PantHemBtns(6).Enabled = bEnabled
            PantHemBtns(7).Enabled = bEnabled
            PantHemBtns(8).Enabled = bEnabled
            PantHemBtns(10).Enabled = bEnabled

            Select Case udtStyleText.LStyle

                ' Boyfriend styles lose hemline 1, and a current 1 becomes 0.
                Case "Boyfriend", "No Ss Boyfriend"

                    PantHemBtns(1).Enabled = False ' no flat felled hemline

                    Select Case udtStyle.PantsHemline

                        Case 1

                            udtStyle.PantsHemline = 0
                            udtStyleText.PantsHemline = "None"
                            PantHemBtns(udtStyle.PantsHemline).Checked = True

                    End Select

                ' Sweat Pants sets its own button states: 0, 2, 8 and 10 on and 1 and 3 to 7 off,
                ' whatever bEnabled is.
                Case "Sweat Pants"

                    PantHemBtns(0).Enabled = True
                    PantHemBtns(2).Enabled = True
                    PantHemBtns(8).Enabled = True
                    PantHemBtns(10).Enabled = True

                    PantHemBtns(3).Enabled = False
                    PantHemBtns(1).Enabled = False
                    PantHemBtns(4).Enabled = False
                    PantHemBtns(5).Enabled = False
                    PantHemBtns(7).Enabled = False
                    PantHemBtns(6).Enabled = False

                ' These styles lose hemlines 1, 5 and 10, and a current one of them falls back to
                ' 0, None.
                Case "Leggings", "No Sideseam", "Side Panel", "Pegged", "Princess", "12 Gore", "Ruched", "Chevron", "Side Placket", "Puzzle"

                    PantHemBtns(1).Enabled = False
                    PantHemBtns(5).Enabled = False
                    PantHemBtns(10).Enabled = False

                    Select Case udtStyle.PantsHemline
                        Case 1, 5, 10

                            udtStyle.PantsHemline = 0
                            udtStyleText.PantsHemline = "None"
                            PantHemBtns(udtStyle.PantsHemline).Checked = True

                    End Select

                ' Palazzo keeps at most hemlines 0, 3 and 6 and resets to 0, None, even while
                ' loading.
                Case "Palazzo"

                    PantHemBtns(1).Enabled = False
                    PantHemBtns(2).Enabled = False
                    PantHemBtns(10).Enabled = False
                    PantHemBtns(4).Enabled = False
                    PantHemBtns(5).Enabled = False
                    PantHemBtns(7).Enabled = False
                    PantHemBtns(8).Enabled = False

                    udtStyle.PantsHemline = 0
                    udtStyleText.PantsHemline = "None"
                    PantHemBtns(udtStyle.PantsHemline).Checked = True

                Case Else

            End Select

            If gbLoadStyle = False Then

                udtStyle.PantsHemline = 0
                udtStyleText.PantsHemline = "None"
                PantHemBtns(udtStyle.PantsHemline).Checked = True

                cmbGodetWidth.Enabled = False
                cmbGodetHeight.Enabled = False
                cmbRuffleWidth.Enabled = False
                cmbCuffWidth.Enabled = False
                cmbRuffleGathers.Enabled = False

                GodetStyleBtns(1).Enabled = False
                GodetStyleBtns(2).Enabled = False
                GodetStyleBtns(3).Enabled = False

            End If

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Toggles waistline buttons 1 to 7 together; disabling outside loading falls back to 1,
    ''' Casing. Callers that want a single waistline re-enable its button after calling this with
    ''' False.
    ''' </summary>
    Friend Sub EnableWaistlines(bEnabled As Boolean)

        WaistBtns(2).Enabled = bEnabled
        WaistBtns(1).Enabled = bEnabled
        WaistBtns(5).Enabled = bEnabled
        WaistBtns(4).Enabled = bEnabled
        WaistBtns(6).Enabled = bEnabled
        WaistBtns(3).Enabled = bEnabled
        WaistBtns(7).Enabled = bEnabled

        If gbLoadStyle = False And bEnabled = False Then

            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Casing"
            WaistBtns(udtStyle.LWaist).Checked = True

        End If

    End Sub

    ''' <summary>
    ''' Limits leg styles and one hemline by the finished length, using two thresholds: one from
    ''' knee and crotch depth, one from the inseam.
    ''' </summary>
    Friend Sub SetPantLegStyleByInseam()

        ' With KneeDepth 58 and gdCrotchDepth 26 the limit is 58 - 26 + 5 = 37, so a length of 35
        ' removes leg styles 1 and 3 and switches a current 1 or 3 to 2, Tapered. Longer lengths
        ' re-enable them except for the listed styles.
        If udtSetting.PantsFinLength <= udtSetting.KneeDepth - gdCrotchDepth + 5 Then

            PantLegStyleBtns(1).Enabled = False
            PantLegStyleBtns(3).Enabled = False

            If udtStyle.PantLegStyle = 1 Or udtStyle.PantLegStyle = 3 Then

                udtStyle.PantLegStyle = 2
                udtStyleText.PantLegStyle = "Tapered"
                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

            End If


        Else

            Select Case udtStyleText.LStyle

                Case "Sweat Pants", "Dojo Pants", "Leggings", "Chevron", "Palazzo", "Contoured", "Pegged", "Briefs", "Side Panel", "Tap Shorts", "Running Shorts", "Boyfriend", "No Ss Boyfriend", "Tiered", "Puzzle", "Booty Shorts"

                Case Else

                    PantLegStyleBtns(1).Enabled = True
                    PantLegStyleBtns(3).Enabled = True

            End Select

        End If

        'Can't have shorts hem that long; -3 to account for cuff width
        If udtSetting.PantsFinLength < (giInseam - 3) Then

            ' With giInseam 76 the limit is 73, so a length of 70 blocks leg style 5, which
            ' becomes 2, Tapered, disables hemline button 1, and clears a hemline whose text is
            ' Stirrups to 0, None.
            PantLegStyleBtns(5).Enabled = False

            If udtStyle.PantLegStyle = 5 Then

                udtStyle.PantLegStyle = 2
                udtStyleText.PantLegStyle = "Tapered"
                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

            End If

            PantHemBtns(1).Enabled = False

            If udtStyleText.PantsHemline = "Stirrups" Then

                udtStyle.PantsHemline = 0
                udtStyleText.PantsHemline = "None"
                PantHemBtns(udtStyle.PantsHemline).Checked = True

            End If

        Else

            ' At or above the limit, hemline button 1 is offered only for leg styles 1 and 2 and
            ' never for a seated figure, and leg style 5 returns.
            Select Case udtStyle.PantLegStyle

                Case 1, 2

                    If udtMeas.SeatedFigure = False Then PantHemBtns(1).Enabled = True

            End Select

            PantLegStyleBtns(5).Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Reads the finished length from the length box before refreshing hem options. The text is
    ''' parsed with CInt, divided by dUnits and rounded again, e.g. "75" with dUnits 2 gives 37.5,
    ''' which CInt rounds to the even 38. This method has no Try, so non-numeric text raises an
    ''' exception to the caller.
    ''' </summary>
    Friend Sub SetPantHemTreatmentOptions()

        'Set pants hem options
        udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits)

        SetPantsHemlines()

    End Sub

    ''' <summary>
    ''' Switches between skort and plain pants. The wrap shape controls follow the SkortPanel flag;
    ''' without a panel hemlines return (reset to 0 outside loading), Classic gets its waistlines
    ''' back and the wrap shape is set to 1, Straight. With a panel every hemline is disabled.
    ''' </summary>
    Friend Sub SetSkortOptions()

        EnableSkirtWrapShape(udtStyle.SkortPanel)

        If udtStyle.SkortPanel = False Then
            EnablePantsHemlines(True)

            Select Case udtStyleText.LStyle

                Case "Classic"

                    EnableWaistlines(True)

            End Select

            udtStyle.SkirtWrapShape = 1
            udtStyleText.SkirtWrapShape = "Straight"
            WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True


        Else

            EnablePantsHemlines(False)

        End If

    End Sub

    ''' <summary>
    ''' Shows only the detail controls the current hemline needs. Every detail control is first
    ''' switched off and hem circumference on, then the Select enables what the hemline uses and
    ''' fills zero settings with defaults before showing them in display units; a non-zero setting
    ''' is kept. Conversion errors in the length box are caught and passed to GeneralError.
    ''' </summary>
    Friend Sub SetPantsHemlines()

        Try

            udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits)

            'disallow options for all hems 

            cmbGodetWidth.Enabled = False
            cmbGodetHeight.Enabled = False
            cmbRuffleWidth.Enabled = False
            cmbCuffWidth.Enabled = False
            cmbRuffleGathers.Enabled = False
            cmbHemCir.Enabled = True

            GodetStyleBtns(1).Enabled = False
            GodetStyleBtns(2).Enabled = False
            GodetStyleBtns(3).Enabled = False

            Select Case udtStyle.PantsHemline

                Case 1

                    'flat felled 
                    'set ankle length option
                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"

                    PantLengthBtns(udtStyle.PantLenOption).Checked = True

                    ' Flat felled rules out leg styles 3, 4 and 5, which become 1, Slim Cut;
                    ' SetPantLengthOptions then runs with length option 5 already selected, and
                    ' hem circumference is locked.
                    Select Case udtStyle.PantLegStyle

                        Case 3, 4, 5

                            udtStyle.PantLegStyle = 1
                            udtStyleText.PantLegStyle = "Slim Cut"
                            PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                    End Select
                    SetPantLengthOptions()
                    cmbHemCir.Enabled = False

                Case 2, 10

                    'cuffs
                    cmbCuffWidth.Enabled = True

                    ' A cuff width of 0 becomes 1 before display, e.g. with dUnits 2 and
                    ' RoundUnits 1 the box shows "2".
                    If udtSetting.PantCuffWidth = 0 Then udtSetting.PantCuffWidth = 1

                    cmbCuffWidth.Text = Math.Round(udtSetting.PantCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                Case 3

                    'godets
                    GodetStyleBtns(1).Enabled = True
                    GodetStyleBtns(2).Enabled = True
                    GodetStyleBtns(3).Enabled = True

                    cmbGodetWidth.Enabled = True
                    cmbGodetHeight.Enabled = True

                    ' Godets default to height 5 and width 3 when unset; non-zero values are only
                    ' reformatted for display.
                    If udtSetting.GodetHeight = 0 Then

                        udtSetting.GodetHeight = 5

                    End If

                    If udtSetting.GodetWidth = 0 Then

                        udtSetting.GodetWidth = 3

                    End If

                    cmbGodetHeight.Text = Math.Round(udtSetting.GodetHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    cmbGodetWidth.Text = Math.Round(udtSetting.GodetWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                Case 4

                    'ruffle
                    cmbRuffleWidth.Enabled = True


                    ' A ruffle width of 0 becomes 5, and the box is refreshed every time.
                    If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 5

                    cmbRuffleWidth.Text = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                Case 5

                    'cuff 
                    cmbCuffWidth.Enabled = True

                    If udtSetting.PantCuffWidth = 0 Then udtSetting.PantCuffWidth = 1

                    cmbCuffWidth.Text = Math.Round(udtSetting.PantCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                Case 6

                    'gathered cuff

                    cmbRuffleWidth.Enabled = True
                    cmbRuffleGathers.Enabled = True

                    ' The gathered cuff also defaults the ruffle width to 5, but here the box text
                    ' is rewritten only when that default was applied.
                    If udtSetting.RuffleWidth = 0 Then

                        udtSetting.RuffleWidth = 5
                        cmbRuffleWidth.Text = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End If

                ' Facings, hemlines 7 and 8, use the ruffle width combo.
                Case 7, 8

                    'facing
                    cmbRuffleWidth.Enabled = True

            End Select

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Chooses which pant style buttons a jumpsuit may use. With ULength 0, more than 7 front darts
    ''' or any back dart disables every style button and forces style 1, Classic; otherwise styles 1
    ''' to 7 are on and 8 to 11 off. Any non-zero ULength enables every style button. The loops
    ''' start at 1 and step over missing entries, while indexes 1 to 11 in the second branch are
    ''' used without that check, so those buttons must exist.
    ''' </summary>
    Friend Sub EnableJumpsuitPantsTab()

        If udtStyle.ULength = 0 Then

            If udtStyle.FDarts > 7 Or udtStyle.BDarts > 0 Then

                For i As Integer = 1 To PantStyleBtns.Count - 1

                    If PantStyleBtns(i) IsNot Nothing Then

                        PantStyleBtns(i).Enabled = False

                    End If

                Next

                udtStyle.LStyle = 1
                udtStyleText.LStyle = "Classic"
                PantStyleBtns(udtStyle.LStyle).Checked = True

            Else

                For i As Integer = 1 To 7

                    PantStyleBtns(i).Enabled = True

                Next

                PantStyleBtns(8).Enabled = False
                PantStyleBtns(9).Enabled = False
                PantStyleBtns(10).Enabled = False
                PantStyleBtns(11).Enabled = False

            End If

        Else

            For i As Integer = 1 To PantStyleBtns.Count - 1

                If PantStyleBtns(i) IsNot Nothing Then

                    PantStyleBtns(i).Enabled = True

                End If

            Next


        End If

    End Sub

    ''' <summary>
    ''' Baseline for ResetPantStyles: enables most pants combos, disables the hem detail, flare,
    ''' panel, pleat, yoke and facing combos, and clears the skort panel. Waist drops, side seam
    ''' move and hem move take their udtDefault values only when gbLoadStyle is False; the side seam
    ''' and hem move boxes are refreshed from udtSetting either way, scaled by dUnits and rounded to
    ''' RoundUnits decimals.
    ''' </summary>
    Friend Sub EnablePantStyleSettings()

        'This shouldn't happen
        If udtStyle.CrotchCut = 0 Then udtStyle.CrotchCut = 1

        cmbCfDrop.Enabled = True
        cmbCbDrop.Enabled = True
        cmbSsDrop.Enabled = True

        If gbLoadStyle = False Then ResetWaistDropCombos(udtDefault.CfDrop, udtDefault.CbDrop, udtDefault.SsDrop)

        cmbSsMove.Enabled = True
        If gbLoadStyle = False Then udtSetting.SSMove = udtDefault.SSMove
        cmbSsMove.Text = Math.Round(udtSetting.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

        cmbPantHemMove.Enabled = True
        If gbLoadStyle = False Then udtSetting.PantHemMove = udtDefault.PantHemMove
        cmbPantHemMove.Text = Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

        ' The skort panel is always cleared here; only SetPantsWaistFitOptions or
        ' SetPantWaistlineOptions can enable it again, for waistline 2.
        chkSkortPanel.Enabled = False
        chkSkortPanel.Checked = False
        udtStyle.SkortPanel = False

        chkWildCut.Enabled = True
        cmbHemWidth.Enabled = True
        cmbFacings.Enabled = False
        cmbWaistEase.Enabled = True
        cmbHipEase.Enabled = True
        cmbCrotchEase.Enabled = True
        cmbLowWaist.Enabled = True
        cmbHipDepth.Enabled = True
        cmbHipShape.Enabled = True
        cmbFCrotchExt.Enabled = True
        cmbBCrotchExt.Enabled = True
        cmbLength.Enabled = True
        cmbHemCir.Enabled = True
        cmbKneeDepth.Enabled = True
        cmbKneeWidth.Enabled = True

        cmbFLDartLength.Enabled = True
        cmbBLDartLength.Enabled = True

        cmbPantFlare.Enabled = False
        cmbCuffWidth.Enabled = False
        cmbRuffleWidth.Enabled = False
        cmbGodetHeight.Enabled = False
        cmbGodetWidth.Enabled = False
        cmbPanelWidth.Enabled = False
        cmbPleatWidth.Enabled = False
        cmbLYokeDepth.Enabled = False

    End Sub


End Module
