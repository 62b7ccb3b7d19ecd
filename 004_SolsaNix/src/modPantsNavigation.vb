''' <summary>
''' Keeps the pants option controls on the design form consistent with the chosen lower style,
''' waistline, waist fit, closure, leg style, finished length and hem treatment. Every routine reads
''' and writes the shared records udtStyle (numeric codes), udtStyleText (the matching display text)
''' and udtSetting (measurements), and enables or disables button arrays and combo boxes. When a
''' current choice becomes unavailable, the routine moves it to an allowed code and updates the
''' code, the text and the checked button together so the three stay in step. ResetPantStyles is the
''' broad refresh: it calls the base-settings routine first and the narrower style, inseam, leg and
''' hem passes after it, so a later pass's Enabled value wins for any control that two passes touch.
''' The gbLoadStyle flag divides the work: when it is False, disabling a group also resets its
''' choice to a default, and when it is True, stored selections are left in place.
''' </summary>
Module modPantsNavigation
    ''' <summary>
    ''' Full refresh of the pants tab, in a fixed order. EnablePantStyleSettings enables nearly
    ''' every combo and loads defaults, then EnableInitialPantStyleSettings disables or forces
    ''' controls per style, and the inseam, leg-style and hem passes run on the choices those two
    ''' leave behind. Moving a call earlier would let the base pass re-enable controls that a style
    ''' pass had turned off.
    ''' </summary>
    Friend Sub ResetPantStyles()

        Try
            EnablePantStyleSettings()
            EnableInitialPantStyleSettings()
            SetPantLegCutByInseamLength()
            EnablePantsLegsByStyle()
            EnablePantHemTreatmentByLegStyle()

            ' Leg darts, leotard leg style and crotch panel are reset only on a fresh selection.
            ' Code 0 goes with the text "None" and code 1 with "Hip Cut". When a saved style is
            ' loading, the stored values stay.
            If gbLoadStyle = False Then
                udtStyle.LDarts = 0
                udtStyleText.LDarts = "None"
                ' The code is used as the index into the button array to find the button to check,
                ' which keeps the form in step with udtStyle. A code outside the array's range
                ' would throw and land in the Catch below.
                LDartBtns(udtStyle.LDarts).Checked = True

                udtStyle.LeotardLegStyle = 1
                udtStyleText.LeotardLegStyle = "Hip Cut"
                PantyLegBtns(udtStyle.LeotardLegStyle).Checked = True

                udtStyle.CrotchPanel = True
            End If

            ' The skort panel is allowed only for Classic, Princess and Boyfriend. For every other
            ' style it is unchecked and also cleared in udtStyle, so a true value left from an
            ' earlier style cannot carry over.
            Select Case udtStyleText.LStyle
                Case "Classic", "Princess", "Boyfriend"
                    chkSkortPanel.Enabled = True
                Case Else
                    chkSkortPanel.Enabled = False
                    chkSkortPanel.Checked = False
                    udtStyle.SkortPanel = False

            End Select

            ' Pull-on and underwear styles lock the waist fit and pass 3. Other styles leave it
            ' enabled and pass 1 when LWaist is 2, 5 or 100, and 3 otherwise; for example, a
            ' Classic style with LWaist 1 calls EnableWaistFit(True, 3).
            Select Case udtStyleText.LStyle
                Case "Sweat Pants", "Dojo Pants", "Boxers", "Stretch Yoke", "Briefs", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants", "Shorty"
                    AllFormSettings.EnableWaistFit(False, 3)
                Case Else
                    Select Case udtStyle.LWaist
                        Case 2, 5, 100
                            AllFormSettings.EnableWaistFit(True, 1)
                        Case Else
                            AllFormSettings.EnableWaistFit(True, 3)
                    End Select
            End Select

            ' EnableWaistlines(False) does more than grey the buttons. On a fresh selection it
            ' also moves the waistline to casing (code 1), except for No Sideseam, which it always
            ' sets to waistband.
            Select Case udtStyleText.LStyle
                Case "No Sideseam", "Leggings", "Sweat Pants", "Dojo Pants", "Stretch Yoke", "Boxers", "Running Shorts", "Briefs", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants", "Shorty"
                    EnableWaistlines(False)
                Case Else
                    EnableWaistlines(True)
            End Select

            ' For styles not listed, closures follow the waist fit, and WaistFit 3 turns them off.
            ' This block must stay after the waist-fit block above, because it reads
            ' udtStyle.WaistFit after the EnableWaistFit call has run.
            Select Case udtStyleText.LStyle
                Case "Leggings", "Sweat Pants", "Dojo Pants", "Stretch Yoke", "Booty Shorts", "Running Shorts", "Boxers", "Briefs", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants", "Shorty"
                    EnableLowerClosures(False)
                Case Else
                    If udtStyle.WaistFit = 3 Then
                        EnableLowerClosures(False)
                    Else
                        EnableLowerClosures(True)
                    End If
            End Select


            Select Case udtStyleText.LStyle
                Case "Leggings", "Dojo Pants", "Sweat Pants", "Booty Shorts", "Running Shorts", "Boxers", "Briefs", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants", "Shorty"
                    AllFormSettings.EnableCrotchShape(False)
                Case Else
                    AllFormSettings.EnableCrotchShape(True)
            End Select

            ' Length options and hem treatment are switched together, so for the shorts and
            ' underwear styles listed both groups go off at once.
            Select Case udtStyleText.LStyle
                Case "Booty Shorts", "Dojo Pants", "Running Shorts", "Boxers", "Briefs", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants", "Shorty"
                    EnablePantLengthOptions(False)
                    AllFormSettings.EnableHemTreatment(False)
                Case Else
                    EnablePantLengthOptions(True)
                    AllFormSettings.EnableHemTreatment(True)
            End Select

        Catch ex As Exception
            ' The method name comes from reflection, so the error report names ResetPantStyles.
            ' Every step after the failing one is skipped.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Per-style narrowing that runs just after EnablePantStyleSettings has enabled the base
    ''' controls. It mostly disables controls and forces values. It also turns on a few controls the
    ''' base pass leaves off, such as panel width for Side Panel, yoke depth for Stretch Yoke, and
    ''' the leg-dart buttons and crotch panel for the briefs group.
    ''' </summary>
    Friend Sub EnableInitialPantStyleSettings()

        ' Here the gusset checkbox is enabled for every style except Dojo Pants. The second block
        ' inside the Try then also unchecks and disables it for the boxers and underwear styles.
        Select Case udtStyleText.LStyle
            Case "Dojo Pants"
                chkPantGusset.Enabled = False
            Case Else
                chkPantGusset.Enabled = True
        End Select

        Try
            ' Styles outside this list keep the wild-cut checkbox as EnablePantStyleSettings left
            ' it. Listed styles lose it both in the control and in udtStyle.
            Select Case udtStyleText.LStyle
                Case "Sweat Pants", "Dojo Pants", "Boxers", "Stretch Yoke", "Leggings", "Briefs", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants", "Shorty"
                    chkWildCut.Checked = False
                    chkWildCut.Enabled = False
                    udtStyle.WildCut = False
            End Select

            Select Case udtStyleText.LStyle
                Case "Boxers", "Briefs", "Dojo Pants", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants", "Shorty"
                    chkPantGusset.Checked = False
                    chkPantGusset.Enabled = False
                    udtStyle.PantGusset = False
            End Select

            Select Case udtStyleText.LStyle
                Case "Princess"
                    cmbFDartPosition.Enabled = True
                    cmbBDartPosition.Enabled = True
                ' Chevron allows only length options 4 and up. A current option below 4 moves to 5
                ' ("Pant"); for example, option 2 becomes 5, while option 4 is kept.
                Case "Chevron"
                    PantLengthBtns(1).Enabled = False
                    PantLengthBtns(2).Enabled = False
                    PantLengthBtns(3).Enabled = False
                    If udtStyle.PantLenOption < 4 Then
                        udtStyle.PantLenOption = 5
                        udtStyleText.PantLenOption = "Pant"
                        PantLengthBtns(udtStyle.PantLenOption).Checked = True
                    End If
                    ' The hem move is zeroed in both the combo text and udtSetting, so the old
                    ' value cannot be used for this style. The same three lines recur in several
                    ' cases below.
                    cmbPantHemMove.Enabled = False
                    cmbPantHemMove.Text = 0
                    udtSetting.PantHemMove = 0
                Case "Leggings"
                    cmbSsMove.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbHipShape.Enabled = False
                    cmbKneeDepth.Enabled = False
                    cmbKneeWidth.Enabled = False
                    cmbPantHemMove.Enabled = False
                    cmbPantHemMove.Text = 0
                    udtSetting.PantHemMove = 0
                ' Side Panel disables leg styles 3 and 5 and moves either to 1 ("Slim Cut"). Of
                ' the three waist drops, only the side drop stays enabled.
                Case "Side Panel"
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = True
                    cmbPanelWidth.Enabled = True
                    cmbFDartPosition.Enabled = True
                    cmbBDartPosition.Enabled = True
                    cmbPantHemMove.Enabled = False
                    cmbPantHemMove.Text = 0
                    udtSetting.PantHemMove = 0
                    PantLegStyleBtns(3).Enabled = False
                    PantLegStyleBtns(5).Enabled = False
                    Select Case udtStyle.PantLegStyle
                        Case 3, 5
                            udtStyle.PantLegStyle = 1
                            udtStyleText.PantLegStyle = "Slim Cut"
                            PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                    End Select
                ' No Sideseam locks the waist fit to fitted (code 1) and bars closure 4. A current
                ' closure 4 becomes 3 ("Back Zipper") rather than "No Closure".
                Case "No Sideseam"
                    udtStyleText.WaistFit = "Fitted"
                    udtStyle.WaistFit = 1
                    WaistFitBtns(udtStyle.WaistFit).Checked = True
                    LClosureBtns(4).Enabled = False
                    If udtStyle.LClosure = 4 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                    cmbHipDepth.Enabled = False
                    cmbHipShape.Enabled = False
                    cmbKneeWidth.Enabled = False
                    cmbKneeDepth.Enabled = False
                    cmbPantHemMove.Enabled = False
                    cmbPantHemMove.Text = 0
                    udtSetting.PantHemMove = 0
                ' Sweat Pants and Dojo Pants lose every waist drop. ResetWaistDropCombos gets zero
                ' for all three so the shown values match the locked state.
                Case "Sweat Pants", "Dojo Pants"
                    cmbSsMove.Enabled = False
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False
                    ResetWaistDropCombos(0, 0, 0)
                    cmbPantLength.Enabled = True
                    cmbHemCir.Enabled = False
                    cmbKneeWidth.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbHipShape.Enabled = False
                    cmbKneeDepth.Enabled = False
                    cmbKneeWidth.Enabled = False
                    cmbLowWaist.Enabled = False
                    cmbPantHemMove.Enabled = False
                    cmbPantHemMove.Text = 0
                    udtSetting.PantHemMove = 0
                ' Stretch Yoke ties all three waist drops to the yoke depth before locking their
                ' combos. With LYokeDepth 4, CfDrop, CbDrop and SsDrop all become 4 and are passed
                ' to ResetWaistDropCombos in front, back, side order.
                Case "Stretch Yoke"
                    cmbLYokeDepth.Enabled = True
                    udtSetting.SsDrop = udtSetting.LYokeDepth
                    udtSetting.CfDrop = udtSetting.LYokeDepth
                    udtSetting.CbDrop = udtSetting.LYokeDepth
                    ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False
                    cmbLowWaist.Enabled = False
                Case "Booty Shorts"
                    cmbPantLength.Enabled = False
                    cmbHemCir.Enabled = False
                    cmbKneeWidth.Enabled = False
                    cmbKneeDepth.Enabled = False
                    cmbHipShape.Enabled = False
                    cmbPantHemMove.Enabled = False
                    cmbPantHemMove.Text = 0
                    udtSetting.PantHemMove = 0
                Case "Running Shorts"
                    WaistBtns(1).Enabled = True
                    WaistBtns(3).Enabled = True
                    cmbPantLength.Enabled = False
                    cmbHemCir.Enabled = False
                    cmbKneeWidth.Enabled = False
                    cmbKneeDepth.Enabled = False
                    cmbHipShape.Enabled = False
                    cmbPantHemMove.Enabled = False
                    cmbPantHemMove.Text = 0
                    udtSetting.PantHemMove = 0
                ' Boxers turns off the waist drops, crotch extensions, length and hem detail
                ' combos and dart positions, and zeroes the drops through ResetWaistDropCombos.
                Case "Boxers"
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False
                    cmbSsMove.Enabled = False
                    ResetWaistDropCombos(0, 0, 0)
                    cmbFCrotchExt.Enabled = False
                    cmbBCrotchExt.Enabled = False
                    cmbHipShape.Enabled = False
                    cmbPantLength.Enabled = True
                    cmbHemCir.Enabled = False
                    cmbPantFlare.Enabled = False
                    cmbCuffWidth.Enabled = False
                    cmbRuffleWidth.Enabled = False
                    cmbGodetHeight.Enabled = False
                    cmbKneeWidth.Enabled = False
                    cmbKneeDepth.Enabled = False
                    cmbFDartPosition.Enabled = False
                    cmbBDartPosition.Enabled = False
                    cmbPantHemMove.Enabled = False
                    cmbPantHemMove.Text = 0
                    udtSetting.PantHemMove = 0
                ' Both boyfriend styles bar closure 4. Unlike No Sideseam, a current closure 4
                ' here falls back to 0 ("No Closure").
                Case "Boyfriend", "No Ss Boyfriend"
                    cmbHipShape.Enabled = False
                    cmbKneeWidth.Enabled = False
                    cmbPantHemMove.Enabled = False
                    cmbPantHemMove.Text = 0
                    udtSetting.PantHemMove = 0
                    LClosureBtns(4).Enabled = False
                    If udtStyle.LClosure = 4 Then
                        udtStyle.LClosure = 0
                        udtStyleText.LClosure = "No Closure"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                ' The briefs group gets back the panty leg styles and all three leg-dart buttons
                ' that EnablePantStyleSettings disabled, plus the crotch panel and crotch width.
                Case "Briefs", "Hip Huggers", "Bikinis"
                    EnablePantyLegStyles(True)
                    LDartBtns(0).Enabled = True
                    LDartBtns(1).Enabled = True
                    LDartBtns(2).Enabled = True
                    ' This tests the panty style text, not LStyle. Unless it is "Briefs", panty
                    ' leg 2 is barred and a current 2 moves to 1 ("Hip Cut").
                    If udtStyleText.PantyStyle <> "Briefs" Then
                        PantyLegBtns(2).Enabled = False
                        If udtStyle.LeotardLegStyle = 2 Then
                            udtStyle.LeotardLegStyle = 1
                            udtStyleText.LeotardLegStyle = "Hip Cut"
                            PantyLegBtns(udtStyle.LeotardLegStyle).Checked = True
                        End If
                    End If
                    chkCrotchPanel.Enabled = True
                    cmbCrotchWidth.Enabled = True
                    cmbWaistband.Enabled = False
                    cmbCfDrop.Enabled = True
                ' Thong, the String Bikini group and Tap Pants all zero the front drop in both the
                ' combo and udtSetting. Thong and the String Bikini group also clear the crotch
                ' panel, which Tap Pants leaves alone.
                Case "Thong"
                    EnablePantyLegStyles(False)
                    cmbCrotchWidth.Enabled = False
                    cmbWaistband.Enabled = False
                    cmbCfDrop.Enabled = False
                    cmbCfDrop.Text = 0
                    udtSetting.CfDrop = 0
                    udtStyle.CrotchPanel = False
                    chkCrotchPanel.Checked = False

                ' Same as Thong except that the crotch width combo stays enabled.
                Case "String Bikini", "Waist Brief", "Bloomers"
                    EnablePantyLegStyles(False)
                    cmbCrotchWidth.Enabled = True
                    cmbWaistband.Enabled = False
                    cmbCfDrop.Enabled = False
                    cmbCfDrop.Text = 0
                    udtSetting.CfDrop = 0
                    udtStyle.CrotchPanel = False
                    chkCrotchPanel.Checked = False

                Case "Tap Pants"
                    EnablePantyLegStyles(False)
                    cmbCrotchWidth.Enabled = False
                    cmbWaistband.Enabled = True
                    cmbCfDrop.Enabled = False
                    cmbCfDrop.Text = 0
                    udtSetting.CfDrop = 0
            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Reacts to a waist-fit change through udtStyle.WaistFit. Fitted (1) and code 2 both bar
    ''' closures 0 and 15 and move either to 3 ("Back Zipper"). Any other fit frees closure 0, bars
    ''' waistline 2 and greys the waist ease. There is no Try, so an error here reaches the caller.
    ''' </summary>
    Friend Sub SetPantsWaistFitOptions()

        Select Case udtStyle.WaistFit
            Case 1 '"Fitted"
                ' With a fitted waist, the skort panel is allowed only on waistline 2. Otherwise
                ' it is cleared so the flag cannot stay true while the checkbox is off.
                If udtStyle.LWaist = 2 Then
                    chkSkortPanel.Enabled = True
                Else
                    chkSkortPanel.Enabled = False
                    chkSkortPanel.Checked = False
                    udtStyle.SkortPanel = False
                End If

                WaistBtns(1).Enabled = True
                WaistBtns(2).Enabled = True
                WaistBtns(3).Enabled = True
                WaistBtns(4).Enabled = True

                LClosureBtns(0).Enabled = False
                LClosureBtns(15).Enabled = False
                Select Case udtStyle.LClosure
                    Case 0, 15
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                End Select

                cmbWaistEase.Enabled = True

            ' Code 2 keeps waistlines 1, 3 and 4 but bars 2, and a current waistline 2 moves to
            ' casing (1).
            Case 2
                chkSkortPanel.Enabled = False
                chkSkortPanel.Checked = False
                udtStyle.SkortPanel = False
                WaistBtns(1).Enabled = True
                WaistBtns(3).Enabled = True
                WaistBtns(4).Enabled = True
                WaistBtns(2).Enabled = False
                LClosureBtns(0).Enabled = False
                LClosureBtns(15).Enabled = False
                Select Case udtStyle.LClosure
                    Case 0, 15
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                End Select
                If udtStyle.LWaist = 2 Then
                    udtStyle.LWaist = 1
                    udtStyleText.LWaistline = "Casing"
                    WaistBtns(udtStyle.LWaist).Checked = True
                End If

            Case Else
                chkSkortPanel.Enabled = False
                chkSkortPanel.Checked = False
                udtStyle.SkortPanel = False
                LClosureBtns(0).Enabled = True
                WaistBtns(2).Enabled = False

                ' This move from 2 to casing runs before the casing test below, so a former
                ' waistband reaches the casing branch. Example: with WaistFit 3, LWaist 2 and
                ' style Classic, LWaist becomes 1, and then closure 15 is enabled because Classic
                ' is not in the list.
                If udtStyle.LWaist = 2 Then
                    udtStyle.LWaist = 1
                    udtStyleText.LWaistline = "Casing"
                    WaistBtns(udtStyle.LWaist).Checked = True
                End If

                If udtStyle.LWaist = 1 Then
                    Select Case udtStyleText.LStyle
                        ' These styles do not allow closure 15 even with a casing, and a current
                        ' 15 drops to 0 ("No Closure").
                        Case "Contoured", "Side Panel", "No Sideseam", "Palazzo", "Yoked", "Stretch Yoke"
                            LClosureBtns(15).Enabled = False
                            If udtStyle.LClosure = 15 Then
                                udtStyle.LClosure = 0
                                udtStyleText.LClosure = "No Closure"
                                LClosureBtns(0).Checked = True
                            End If
                        Case Else
                            LClosureBtns(15).Enabled = True
                    End Select
                Else
                    ' Here closure 15 is tied to a casing: with any other waistline it is barred
                    ' and a current 15 becomes 0.
                    LClosureBtns(15).Enabled = False
                    If udtStyle.LClosure = 15 Then
                        udtStyle.LClosure = 0
                        udtStyleText.LClosure = "No Closure"
                        LClosureBtns(0).Checked = True
                    End If
                End If

                cmbWaistEase.Enabled = False
        End Select

    End Sub
    ''' <summary>
    ''' Reacts to a waistline change in three passes over udtStyle.LWaist: first the skort panel,
    ''' then the drop and dart-position combos, then the waist fit and closures. The third pass
    ''' calls EnableLowerClosures again, so a closure set in the casing case of the second pass can
    ''' still change there.
    ''' </summary>
    Friend Sub SetPantWaistlineOptions()

        Try
            ' Waist ease and hip depth are re-enabled before the cases, so anything a previous
            ' waistline greyed is undone first.
            cmbWaistEase.Enabled = True
            cmbHipDepth.Enabled = True

            ' Only a waistband on the Classic style keeps the skort panel. Every other combination
            ' clears it in the checkbox and in udtStyle.
            Select Case udtStyle.LWaist
                Case 2 '"Waistband"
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
                Case 4
                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = True
                ' A waistband enables dart positions only for the styles listed. Other styles keep
                ' the dart combos as they were.
                Case 2 'waistband 
                    Select Case udtStyleText.LStyle
                        Case "Princess", "12 Gore", "Ruched", "Side Panel"
                            cmbFDartPosition.Enabled = True
                            cmbBDartPosition.Enabled = True
                    End Select

                Case 1 'casing
                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = True

                    Select Case udtStyleText.LStyle
                        ' For these styles a casing turns the closures off. EnableLowerClosures
                        ' then applies its own rules, so the result can still be a zipper, and the
                        ' third pass below calls it again.
                        Case "Tap Shorts", "Wrap Shorts", "Booty Shorts", "Leggings", "Side Panel", "Tights"
                            EnableLowerClosures(False)
                        ' These two styles keep closures but bar closure 4, moving a current 4 to
                        ' 0 ("No Closure").
                        Case "No Sideseam", "No Ss Boyfriend"
                            LClosureBtns(4).Enabled = False
                            If udtStyle.LClosure = 4 Then
                                udtStyle.LClosure = 0
                                udtStyleText.LClosure = "No Closure"
                                LClosureBtns(0).Checked = True
                            End If
                    End Select
                    cmbFDartPosition.Enabled = False
                    cmbBDartPosition.Enabled = False
                Case 3
                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = True
                    cmbFDartPosition.Enabled = False
                    cmbBDartPosition.Enabled = False

            End Select

            ' The third pass decides the closure. A waistband (2) always ends on closure 3,
            ' because that is set after EnableLowerClosures(True) runs, and LWaist 3 always ends
            ' on 0. Any other waistline passes udtDefault.WaistFit to EnableWaistFit, then turns
            ' closures on or off by udtStyle.WaistFit.
            Select Case udtStyle.LWaist
                Case 2 '"Waistband"
                    AllFormSettings.EnableWaistFit(False, 1) '"Fitted"
                    EnableLowerClosures(True)
                    LClosureBtns(0).Enabled = False
                    udtStyle.LClosure = 3
                    udtStyleText.LClosure = "Back Zipper"
                    LClosureBtns(udtStyle.LClosure).Checked = True
                Case 3
                    AllFormSettings.EnableWaistFit(False, 3) '"Unfitted"
                    EnableLowerClosures(False)
                    udtStyle.LClosure = 0
                    udtStyleText.LClosure = "No Closure"
                    LClosureBtns(udtStyle.LClosure).Checked = True
                Case Else
                    AllFormSettings.EnableWaistFit(True, udtDefault.WaistFit)
                    If udtStyle.WaistFit = 3 Then
                        EnableLowerClosures(False)
                    Else
                        EnableLowerClosures(True)
                    End If
            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Reacts to a style change in two passes: first the waist-fit group, then the waistline
    ''' buttons, where some styles also force a waistline.
    ''' </summary>
    Friend Sub EnablePantWaistlinesByStyle()

        Try
            Select Case udtStyleText.LStyle
                Case "Sweat Pants", "Dojo Pants", "Boxers", "Stretch Yoke",
                    "Tap Shorts", "Wrap Shorts", "Booty Shorts", "Side Placket",
                    "Leggings", "Briefs", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief",
                    "Bloomers", "Tap Pants", "Shorty"
                    AllFormSettings.EnableWaistFit(False, 3) '"Unfitted"
                Case "Yoked"
                    AllFormSettings.EnableWaistFit(False, 1) '"Fitted"
                Case Else
                    ' When the waistline is 2, no EnableWaistFit call is made here, so the
                    ' waist-fit state left by earlier steps stays.
                    If udtStyle.LWaist <> 2 Then
                        AllFormSettings.EnableWaistFit(True, 1) '"Fitted"
                    End If
            End Select

            Select Case udtStyleText.LStyle
                Case "Sweat Pants", "Dojo Pants", "Leggings", "Side Placket", "Stretch Yoke"
                    EnableWaistlines(False)
                ' For Pegged on a fresh selection, EnableWaistlines(False) first moves the
                ' waistline to casing, and the lines below then set it to waistband (2). No
                ' Sideseam already reaches 2 inside EnableWaistlines.
                Case "Pegged", "No Sideseam"
                    EnableWaistlines(False)
                    udtStyle.LWaist = 2
                    udtStyleText.LWaistline = "Waistband"
                    WaistBtns(udtStyle.LWaist).Checked = True

                Case "Palazzo"
                    EnableWaistlines(True)

                Case "Tap Shorts"
                    EnableWaistlines(False)
                    WaistBtns(2).Enabled = False

                Case "Wrap Shorts", "Booty Shorts"
                    EnableWaistlines(False)
                    WaistBtns(2).Enabled = False
                    WaistBtns(4).Enabled = False

                Case Else
                    EnableWaistlines(True)
            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Leg-style rules used by SetJumpsuitPantsOptions. Its style lists differ from those in
    ''' EnablePantsLegsByStyle, which ResetPantStyles uses, so the two need separate edits when a
    ''' style's leg rules change.
    ''' </summary>
    Friend Sub EnablePantLegsByStyle()

        Select Case udtStyleText.LStyle
            Case "Leggings", "Chevron", "Palazzo", "Sweat Pants", "Dojo Pants", "Contoured", "Pegged", "Briefs", "Tap Shorts", "Boyfriend", "No Ss Boyfriend", "Tiered", "Puzzle", "Wrap Shorts", "Booty Shorts", "Side Placket"
                EnablePantsLegStyle(False)
            ' Ruched keeps every leg style except 5, and a current 5 becomes 2 ("Tapered").
            Case "Ruched"
                EnablePantsLegStyle(True)
                PantLegStyleBtns(5).Enabled = False
                If udtStyle.PantLegStyle = 5 Then
                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                End If

            ' EnablePantsLegStyle(False) greys all five buttons and sets Side Panel to leg style
            ' 4. Three buttons are then turned back on, so 3 and 5 stay barred.
            Case "Side Panel"
                EnablePantsLegStyle(False)
                PantLegStyleBtns(1).Enabled = True
                PantLegStyleBtns(2).Enabled = True
                PantLegStyleBtns(4).Enabled = True

            ' No Sideseam keeps only leg styles 2 and 4, and a current 1, 3 or 5 moves to 2
            ' ("Tapered"). On a fresh selection EnablePantsLegStyle(False) has already set 1,
            ' which this block then turns into 2.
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

            Case Else
                EnablePantsLegStyle(True)

        End Select

    End Sub
    ''' <summary>
    ''' Jumpsuit pass. The inseam limits from SetPantLegStyleByInseam are applied first, then each
    ''' style sets its length, leg-style and hem groups. Styles not listed fall through to
    ''' EnablePantLegsByStyle.
    ''' </summary>
    Friend Sub SetJumpsuitPantsOptions()

        SetPantLegStyleByInseam()

        Select Case udtStyleText.LStyle
            ' Puzzle always ends on length option 5 ("Pant") with the shorter options barred.
            ' GetPantLength is called before the combos are written, so they show the recomputed
            ' length and hem circumference.
            Case "Puzzle"
                EnableLengthOptions(True)
                EnablePantsLegStyle(False)
                EnableHemlineTreatments(True)

                PantLengthBtns(1).Enabled = False
                PantLengthBtns(2).Enabled = False
                PantLengthBtns(3).Enabled = False
                udtStyle.PantLenOption = 5
                udtStyleText.PantLenOption = "Pant"
                PantLengthBtns(udtStyle.PantLenOption).Checked = True
                GetPantLength()
                ' Internal values are shown by multiplying by udtGlobal.dUnits and converting with
                ' CInt. CInt rounds to the nearest integer and sends halves to the even neighbour,
                ' so 40.5 shows as 40 and 41.5 as 42.
                cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString

                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False

            ' Chevron forces leg style 1 ("Slim Cut") on every call. Because this runs after
            ' SetPantLegStyleByInseam, the value set here is the one that stays.
            Case "Chevron"
                EnableLengthOptions(True)
                EnablePantsLegStyle(True)
                EnableHemlineTreatments(True)
                PantLegStyleBtns(2).Enabled = False
                PantLegStyleBtns(4).Enabled = False
                udtStyle.PantLegStyle = 1
                udtStyleText.PantLegStyle = "Slim Cut"
                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

                PantLengthBtns(1).Enabled = False
                PantLengthBtns(2).Enabled = False
                PantLengthBtns(3).Enabled = False

                ' The length changes only when the option is neither 4 nor 5. For example, option
                ' 2 becomes 5 and the length is recomputed, while option 4 is kept and the length
                ' combos are not rewritten.
                If udtStyle.PantLenOption <> 4 And udtStyle.PantLenOption <> 5 Then
                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    PantLengthBtns(udtStyle.PantLenOption).Checked = True
                    GetPantLength()

                    cmbLength.Text = CInt((udtSetting.PantsFinLength * udtGlobal.dUnits)).ToString
                    cmbHemCir.Text = CInt((udtSetting.PantHemCir * udtGlobal.dUnits)).ToString
                End If

            ' Tiered has the same length rule as Chevron, but it keeps all leg-style buttons and
            ' hem treatments off and greys the knee combos.
            Case "Tiered"
                EnableLengthOptions(True)
                EnablePantsLegStyle(False)
                EnableHemlineTreatments(False)

                PantLengthBtns(1).Enabled = False
                PantLengthBtns(2).Enabled = False
                PantLengthBtns(3).Enabled = False

                If udtStyle.PantLenOption <> 4 And udtStyle.PantLenOption <> 5 Then
                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    PantLengthBtns(udtStyle.PantLenOption).Checked = True
                    GetPantLength()

                    cmbLength.Text = CInt((udtSetting.PantsFinLength * udtGlobal.dUnits)).ToString
                    cmbHemCir.Text = CInt((udtSetting.PantHemCir * udtGlobal.dUnits)).ToString
                End If

                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False

            ' Ruched bars leg style 5 and moves a current 5 to 2 ("Tapered"), with hem treatments
            ' off.
            Case "Ruched"
                EnableLengthOptions(True)
                EnablePantsLegStyle(True)
                EnableHemlineTreatments(False)

                PantLegStyleBtns(5).Enabled = False
                Select Case udtStyle.PantLegStyle
                    Case 5
                        udtStyle.PantLegStyle = 2
                        udtStyleText.PantLegStyle = "Tapered"
                        PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                End Select

            ' Booty Shorts and Briefs lose the length, leg-style and hem groups, along with the
            ' length, hem circumference, knee and hip-shape combos.
            Case "Booty Shorts", "Briefs"
                EnableLengthOptions(False)
                EnablePantsLegStyle(False)
                EnableHemlineTreatments(False)
                cmbLength.Enabled = False
                cmbHemCir.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbHipShape.Enabled = False
            Case "Side Panel"
                EnableLengthOptions(True)
                EnablePantsLegStyle(True)
                EnableHemlineTreatments(True)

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
                EnableHemlineTreatments(True)
        End Select

    End Sub
    ''' <summary>
    ''' Reacts to a closure change. Closure 15 first forces casing and unfitted, so the waistline
    ''' pass that follows sees those values. The zipper-type combo and hem treatments are set after
    ''' that.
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

        EnablePantWaistlinesByStyle()

        ' The zipper-type combo is enabled only for closures 2, 3 and 4.
        Select Case udtStyle.LClosure
            Case 2, 3, 4
                cmbZipperType.Enabled = True
            Case Else
                cmbZipperType.Enabled = False
        End Select

        ' The listed styles keep hem treatments off. All others rebuild the length and hem groups
        ' from the leg style through SetHemlinelinesByLegStyle.
        Select Case udtStyleText.LStyle
            Case "Contoured", "Briefs", "Booty Shorts", "Tiered", "Tap Shorts", "Wrap Shorts"
                EnableHemlineTreatments(False)
            Case Else
                SetHemlinelinesByLegStyle()
        End Select

    End Sub
    ''' <summary>
    ''' Turns closure buttons 0, 2, 3 and 4 on or off, then applies rules in a fixed sequence, each
    ''' able to overwrite the one before. Example, on a fresh selection with bEnabled False, LWaist
    ''' 1 and style Tap Shorts: the closure goes to 0, the casing rule lifts it to 3, and a fitted
    ''' waist keeps 3 while WaistFit 3 drops it to 0 again. Button 15 is not touched here.
    ''' </summary>
    Friend Sub EnableLowerClosures(ByVal bEnabled As Boolean)

        LClosureBtns(0).Enabled = bEnabled
        LClosureBtns(2).Enabled = bEnabled
        LClosureBtns(3).Enabled = bEnabled
        LClosureBtns(4).Enabled = bEnabled

        ' The closure is reset when disabling only on a fresh selection. When a style is loading,
        ' a stored closure is kept even though its button is greyed.
        If gbLoadStyle = False Then
            If bEnabled = False Then
                udtStyle.LClosure = 0
                udtStyleText.LClosure = "No Closure"
                LClosureBtns(udtStyle.LClosure).Checked = True
            End If
        End If

        ' A casing with no closure is given 3 ("Back Zipper"). The style and waist-fit steps below
        ' can still undo this.
        If udtStyle.LWaist = 1 And udtStyle.LClosure = 0 Then
            udtStyle.LClosure = 3
            udtStyleText.LClosure = "Back Zipper"
            LClosureBtns(udtStyle.LClosure).Checked = True
        End If

        ' These styles always end the style step on closure 0, whatever the steps above chose. The
        ' final waist-fit step can still change it.
        Select Case udtStyleText.LStyle
            Case "Leggings", "Booty Shorts", "Running Shorts", "Boxers", "Sweat Pants", "Dojo Pants", "Briefs", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants", "Shorty"
                udtStyle.LClosure = 0
                udtStyleText.LClosure = "No Closure"
                LClosureBtns(udtStyle.LClosure).Checked = True
            ' Cabana bars only closure 2, moving a current 2 to 0.
            Case "Cabana"
                LClosureBtns(2).Enabled = False
                If udtStyle.LClosure = 2 Then
                    udtStyle.LClosure = 0
                    udtStyleText.LClosure = "No Closure"
                    LClosureBtns(udtStyle.LClosure).Checked = True
                End If
            ' Side Panel and No Ss Boyfriend bar closure 4, moving a current 4 to 0.
            Case "Side Panel", "No Ss Boyfriend"
                LClosureBtns(4).Enabled = False
                If udtStyle.LClosure = 4 Then
                    udtStyle.LClosure = 0
                    udtStyleText.LClosure = "No Closure"
                    LClosureBtns(udtStyle.LClosure).Checked = True
                End If

        End Select

        ' This last step moves a closure that the waist fit does not allow: a fitted waist takes
        ' 3 in place of 0 or 15; an unfitted waist takes none, and closure 15 off a casing falls back to 0.
        If udtStyle.WaistFit = 1 Then
            LClosureBtns(0).Enabled = False
            If udtStyle.LClosure = 0 Or udtStyle.LClosure = 15 Then
                udtStyle.LClosure = 3
                udtStyleText.LClosure = "Back Zipper"
                LClosureBtns(udtStyle.LClosure).Checked = True
            End If
        ElseIf udtStyle.WaistFit = 3 Or (udtStyle.LClosure = 15 And udtStyle.LWaist <> 1) Then
            udtStyle.LClosure = 0
            udtStyleText.LClosure = "No Closure"
            LClosureBtns(udtStyle.LClosure).Checked = True
        End If

    End Sub
    ''' <summary>
    ''' Turns all five leg-style buttons on or off and always greys the flare combo, whatever
    ''' bEnabled is. Sweat Pants, Dojo Pants and Side Panel are set to leg style 4 ("Straight") on
    ''' every call, even while a style is loading. Other styles are reset to 1 ("Slim Cut") only
    ''' when disabling on a fresh selection.
    ''' </summary>
    Friend Sub EnablePantsLegStyle(ByVal bEnabled As Boolean)

        PantLegStyleBtns(1).Enabled = bEnabled
        PantLegStyleBtns(2).Enabled = bEnabled
        PantLegStyleBtns(4).Enabled = bEnabled
        PantLegStyleBtns(3).Enabled = bEnabled
        PantLegStyleBtns(5).Enabled = bEnabled
        cmbPantFlare.Enabled = False

        Select Case udtStyleText.LStyle
            Case "Sweat Pants", "Dojo Pants", "Side Panel"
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
    ''' Sets the length and hem groups from the leg style. Code 1 enables hem treatments, hem
    ''' circumference and knee; 2 enables treatments and hem circumference; 3 enables knee and flare
    ''' only. Code 4 enables treatments only and also greys hip depth and shape; 5 enables hem
    ''' circumference, knee and flare. A code outside 1 to 5, such as 0, leaves treatments and hem
    ''' circumference unchanged and greys the knee combos.
    ''' </summary>
    Friend Sub SetHemlinelinesByLegStyle()

        Try
            EnableLengthOptions(True)

            Select Case udtStyle.PantLegStyle
                Case 1, 2, 4
                    EnableHemlineTreatments(True)
                Case 3, 5
                    EnableHemlineTreatments(False)
            End Select

            Select Case udtStyle.PantLegStyle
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

            If udtStyle.PantLegStyle = 4 Then
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
            Else
                ' For leg styles other than 4, hip depth and shape follow the style: the listed
                ' styles grey them and all others enable them.
                Select Case udtStyleText.LStyle
                    Case "Leggings", "No Sideseam", "Boyfriend", "No Ss Boyfriend", "Palazzo", "Side Placket", "Sweat Pants", "Dojo Pants", "Panel", "Work Out", "Wrap Pants", "Pegged"
                        cmbHipDepth.Enabled = False
                        cmbHipShape.Enabled = False
                    Case Else
                        cmbHipDepth.Enabled = True
                        cmbHipShape.Enabled = True
                End Select
            End If

            cmbPantFlare.Enabled = False
            If udtStyle.PantLegStyle = 3 Or udtStyle.PantLegStyle = 5 Then
                cmbPantFlare.Enabled = True
            End If

            ' Here the cuff-width combo is only switched on, for hem treatment 5; nothing in this
            ' method turns it off.
            If udtStyle.HemlineTreatment = 5 Then
                cmbCuffWidth.Enabled = True
            End If

            ' Princess with leg style 1, 2 or 4 gets treatments re-enabled but bars treatments 1
            ' and 5, moving a current 1 or 5 to 0 ("None").
            Select Case udtStyle.PantLegStyle
                Case 1, 2, 4
                    If udtStyleText.LStyle = "Princess" Then
                        EnableHemlineTreatments(True)
                        HemBtns(1).Enabled = False
                        HemBtns(5).Enabled = False
                        Select Case udtStyle.HemlineTreatment
                            Case 1, 5
                                udtStyle.HemlineTreatment = 0
                                udtStyleText.HemlineTreatment = "None"
                                HemBtns(udtStyle.HemlineTreatment).Checked = True
                        End Select
                    End If

            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Turns hem treatment buttons 0 to 9 on or off, then adjusts them per style. A seated figure
    ''' forces bEnabled to False before anything else, although the Sweat Pants case below still
    ''' turns buttons 0, 2 and 8 on.
    ''' </summary>
    Friend Sub EnableHemlineTreatments(ByVal bEnabled As Boolean)

        Try
            If udtMeas.SeatedFigure = True Then
                bEnabled = False
            End If

            HemBtns(0).Enabled = bEnabled
            HemBtns(1).Enabled = bEnabled
            HemBtns(2).Enabled = bEnabled
            HemBtns(6).Enabled = bEnabled
            HemBtns(4).Enabled = bEnabled
            HemBtns(5).Enabled = bEnabled
            HemBtns(3).Enabled = bEnabled
            HemBtns(7).Enabled = bEnabled
            HemBtns(8).Enabled = bEnabled
            HemBtns(9).Enabled = bEnabled

            Select Case udtStyleText.LStyle
                Case "Boyfriend", "No Ss Boyfriend"
                    HemBtns(1).Enabled = False
                    If udtStyle.HemlineTreatment = 1 Then
                        udtStyle.HemlineTreatment = 0
                        udtStyleText.HemlineTreatment = "None"
                        HemBtns(udtStyle.HemlineTreatment).Checked = True
                    End If
                ' Sweat Pants sets nine buttons directly, regardless of bEnabled. Button 9 is the
                ' only one left following bEnabled.
                Case "Sweat Pants"
                    HemBtns(0).Enabled = True
                    HemBtns(2).Enabled = True
                    HemBtns(8).Enabled = True
                    HemBtns(6).Enabled = False
                    HemBtns(1).Enabled = False
                    HemBtns(4).Enabled = False
                    HemBtns(5).Enabled = False
                    HemBtns(7).Enabled = False
                    HemBtns(3).Enabled = False
                ' These styles bar treatments 1 and 5 and move a current 1 or 5 to 0 ("None").
                Case "Convertible", "Leggings", "No Sideseam", "Side Panel", "Pegged", "Princess", "12 Gore",
                     "Ruched", "Chevron", "Side Placket", "Puzzle"
                    HemBtns(1).Enabled = False
                    HemBtns(5).Enabled = False
                    Select Case udtStyle.HemlineTreatment
                        Case 1, 5
                            udtStyle.HemlineTreatment = 0
                            udtStyleText.HemlineTreatment = "None"
                            HemBtns(udtStyle.HemlineTreatment).Checked = True
                    End Select
                ' Palazzo bars six treatments and always resets the current one to 0.
                Case "Palazzo"
                    HemBtns(1).Enabled = False
                    HemBtns(5).Enabled = False
                    HemBtns(2).Enabled = False
                    HemBtns(4).Enabled = False
                    HemBtns(7).Enabled = False
                    HemBtns(8).Enabled = False
                    udtStyle.HemlineTreatment = 0
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True

            End Select

            ' On a fresh selection, the treatment goes back to 0 on every call, whatever the style
            ' step chose, and all detail combos and godet style buttons are greyed.
            ' SetHemlineTreatments is where they are enabled again per treatment.
            If gbLoadStyle = False Then
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True
                cmbGodetWidth.Enabled = False
                cmbGodetHeight.Enabled = False
                cmbRuffleWidth.Enabled = False
                cmbCuffWidth.Enabled = False
                cmbRuffleGathers.Enabled = False

                GodetStyleBtns(1).Enabled = False
                GodetStyleBtns(2).Enabled = False
                GodetStyleBtns(3).Enabled = False
            End If

            ' This runs last, so it overrides the style step: buttons 1 and 5 stay off unless the
            ' upper style is Bodysuit, even when bEnabled is True.
            If udtStyleText.UStyle <> "Bodysuit" Then
                HemBtns(1).Enabled = False
                HemBtns(5).Enabled = False
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Turns waistline buttons 1 to 4 on or off. No Sideseam is set to waistband (2) on every call,
    ''' even while loading. Other styles are reset to casing (1) only when disabling on a fresh
    ''' selection.
    ''' </summary>
    Friend Sub EnableWaistlines(ByVal bEnabled As Boolean)

        WaistBtns(2).Enabled = bEnabled
        WaistBtns(1).Enabled = bEnabled
        WaistBtns(4).Enabled = bEnabled
        WaistBtns(3).Enabled = bEnabled

        Select Case udtStyleText.LStyle
            Case "No Sideseam"
                udtStyle.LWaist = 2
                udtStyleText.LWaistline = "Waistband"
                WaistBtns(udtStyle.LWaist).Checked = True
            Case Else
                If gbLoadStyle = False Then
                    If bEnabled = False Then
                        udtStyle.LWaist = 1
                        udtStyleText.LWaistline = "Casing"
                        WaistBtns(udtStyle.LWaist).Checked = True
                    End If
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Bars leg styles by finished length against two limits. Example: KneeDepth 60 and
    ''' gdCrotchDepth 28 give a first limit of 37, so a length of 37 or less bars styles 1 and 3 and
    ''' moves either to 2 ("Tapered"). With giInseam 76 the second limit is 73, so any length below
    ''' 73 bars style 5 and hem button 1.
    ''' </summary>
    Friend Sub SetPantLegStyleByInseam()


        If udtSetting.PantsFinLength <= (udtSetting.KneeDepth - gdCrotchDepth) + 5 Then
            PantLegStyleBtns(1).Enabled = False '"Slim"
            PantLegStyleBtns(3).Enabled = False

            Select Case udtStyle.PantLegStyle
                Case 1, 3
                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

            End Select
        Else
            ' Above the first limit, styles 1 and 3 are re-enabled only for styles not listed. The
            ' listed ones keep their buttons as earlier passes left them.
            Select Case udtStyleText.LStyle
                Case "Puzzle", "Leggings", "Chevron", "Palazzo", "Sweat Pants", "Dojo Pants", "Contoured", "Pegged", "Briefs", "Side Panel", "Tap Shorts", "Boyfriend", "No Ss Boyfriend", "Tiered", "Wrap Shorts", "Booty Shorts"
                Case Else
                    PantLegStyleBtns(1).Enabled = True '"Slim"
                    PantLegStyleBtns(3).Enabled = True
            End Select
        End If

        If udtSetting.PantsFinLength < giInseam - 3 Then
            PantLegStyleBtns(5).Enabled = False
            Select Case udtStyle.PantLegStyle
                Case 5
                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
            End Select

            HemBtns(1).Enabled = False
            ' The reset is keyed on the treatment text "Stirrups", not the code, so the text must
            ' match udtStyle.HemlineTreatment for it to fire.
            If udtStyleText.HemlineTreatment = "Stirrups" Then
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True
            End If
        Else
            ' At or above the second limit, hem button 1 is enabled again only for leg styles 1
            ' and 2 on a figure that is not seated.
            Select Case udtStyle.PantLegStyle
                Case 1, 2
                    If udtMeas.SeatedFigure = False Then
                        HemBtns(1).Enabled = True
                    End If
            End Select

            PantLegStyleBtns(5).Enabled = True
        End If


    End Sub
    ''' <summary>
    ''' Applies the skort panel setting. With a skort on a fresh selection, EnableWaistlines(False)
    ''' may first move the waistline to casing, and the lines below then set it to waistband (2). In
    ''' both branches the wrap shape is reset to 1 ("Straight").
    ''' </summary>
    Friend Sub SetSkortOptions()

        EnableSkirtWrapShape(udtStyle.SkortPanel)

        If udtStyle.SkortPanel = True Then
            EnableWaistlines(False)
            EnableHemlineTreatments(False)
            udtStyle.LWaist = 2
            udtStyleText.LWaistline = "Waistband"
            WaistBtns(2).Checked = True
        Else
            EnableWaistlines(True)
            EnableHemlineTreatments(True)
        End If

        udtStyle.SkirtWrapShape = 1
        udtStyleText.SkirtWrapShape = "Straight"
        WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True

    End Sub
    ''' <summary>
    ''' Reacts to a hem treatment choice. It reads the finished length back from the length combo
    ''' and greys all detail combos and godet style buttons. It then enables the ones the current
    ''' treatment needs and fills in defaults for any that are zero.
    ''' </summary>
    Friend Sub SetHemlineTreatments()

        Try
            ' The display value is converted back by dividing by udtGlobal.dUnits, so with "50" in
            ' the combo and dUnits 0.5 the length becomes 100. Text that CInt cannot convert
            ' throws; the Catch reports it and the rest of the method is skipped.
            udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits)

            cmbGodetWidth.Enabled = False
            cmbGodetHeight.Enabled = False
            cmbRuffleWidth.Enabled = False
            cmbCuffWidth.Enabled = False
            cmbRuffleGathers.Enabled = False

            ' Hem circumference is enabled before the cases, and only treatment 1 turns it back
            ' off.
            cmbHemCir.Enabled = True

            GodetStyleBtns(1).Enabled = False
            GodetStyleBtns(2).Enabled = False
            GodetStyleBtns(3).Enabled = False

            Select Case udtStyle.HemlineTreatment
                ' Treatment 1 forces length option 5 ("Pant") and moves leg styles 3, 4 and 5 to 1
                ' ("Slim Cut") before SetPantLengthOptions runs, so that routine sees the new
                ' values.
                Case 1
                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    PantLengthBtns(udtStyle.PantLenOption).Checked = True
                    Select Case udtStyle.PantLegStyle
                        Case 3, 4, 5
                            udtStyle.PantLegStyle = 1
                            udtStyleText.PantLegStyle = "Slim Cut"
                            PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                    End Select

                    SetPantLengthOptions()

                    cmbHemCir.Enabled = False

                ' A zero cuff width is replaced by 1 before it is shown. The combo text is the
                ' value times dUnits, rounded to udtGlobal.RoundUnits decimals, so width 1 with
                ' dUnits 0.5 and RoundUnits 1 shows "0.5".
                Case 2

                    cmbCuffWidth.Enabled = True
                    If udtSetting.PantCuffWidth = 0 Then
                        udtSetting.PantCuffWidth = 1
                    End If

                    cmbCuffWidth.Text = System.Math.Round((udtSetting.PantCuffWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                ' A zero godet height defaults to 5 and a zero width to 3 before both combos are
                ' written.
                Case 6
                    GodetStyleBtns(1).Enabled = True
                    GodetStyleBtns(2).Enabled = True
                    GodetStyleBtns(3).Enabled = True
                    cmbGodetWidth.Enabled = True
                    cmbGodetHeight.Enabled = True
                    If udtSetting.GodetHeight = 0 Then
                        udtSetting.GodetHeight = 5
                    End If

                    If udtSetting.GodetWidth = 0 Then
                        udtSetting.GodetWidth = 3
                    End If

                    cmbGodetHeight.Text = System.Math.Round((udtSetting.GodetHeight * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                    cmbGodetWidth.Text = System.Math.Round((udtSetting.GodetWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                ' Treatment 4 uses the ruffle width with a default of 5, and treatment 5 uses the
                ' cuff width with a default of 1.
                Case 4, 5
                    If udtStyle.HemlineTreatment = 4 Then
                        cmbRuffleWidth.Enabled = True
                        If udtSetting.RuffleWidth = 0 Then
                            udtSetting.RuffleWidth = 5
                        End If
                        cmbRuffleWidth.Text = System.Math.Round((udtSetting.RuffleWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                    Else
                        cmbCuffWidth.Enabled = True
                        If udtSetting.PantCuffWidth = 0 Then
                            udtSetting.PantCuffWidth = 1
                        End If
                        cmbCuffWidth.Text = System.Math.Round((udtSetting.PantCuffWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    End If

                ' Treatment 3 enables ruffle width and gathers. The width combo text is rewritten
                ' only when the zero default is applied.
                Case 3
                    cmbRuffleWidth.Enabled = True
                    cmbRuffleGathers.Enabled = True
                    If udtSetting.RuffleWidth = 0 Then
                        udtSetting.RuffleWidth = 5
                        cmbRuffleWidth.Text = System.Math.Round((udtSetting.RuffleWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                    End If

                ' Treatments 7 and 8 only enable the ruffle width, with no default.
                Case 7, 8
                    cmbRuffleWidth.Enabled = True

            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Sets giComponentFlag to 5 and limits the pants styles when the upper style is Bodysuit. A
    ''' zero upper length with any front or back darts calls EnableActivewearPantStyles(False) and
    ''' forces style 1 ("Classic"). Without darts the styles stay on, but styles 2 and 5 move to 1.
    ''' The list box selection is updated with each move so it shows the same style.
    ''' </summary>
    Friend Sub EnableActivewearPantsTab()

        giComponentFlag = 5

        Select Case udtStyleText.UStyle
            Case "Bodysuit"
                If udtStyle.ULength = 0 Then
                    If udtStyle.FDarts > 0 Or udtStyle.BDarts > 0 Then
                        EnableActivewearPantStyles(False)
                        udtStyle.LStyle = 1
                        udtStyleText.LStyle = "Classic"
                        lstPantStyle.SelectedItem = udtStyleText.LStyle
                    Else
                        EnableActivewearPantStyles(True)

                        If udtStyle.LStyle = 2 Or udtStyle.LStyle = 5 Then
                            udtStyle.LStyle = 1
                            udtStyleText.LStyle = "Classic"
                            lstPantStyle.SelectedItem = udtStyleText.LStyle
                        End If
                    End If
                Else
                    EnableActivewearPantStyles(True)
                End If


                ' Style 7 has no gusset, and the flag in udtStyle is cleared along with the
                ' checkbox.
                If udtStyle.LStyle = 7 Then
                    chkPantGusset.Enabled = False
                    chkPantGusset.Checked = False
                    udtStyle.PantGusset = False
                Else
                    chkPantGusset.Enabled = True
                End If

                ' Only Classic gets hem buttons 0 and 1 enabled here; other styles lose button 1.
                If udtStyleText.LStyle = "Classic" Then
                    HemBtns(0).Enabled = True
                    HemBtns(1).Enabled = True
                Else
                    HemBtns(1).Enabled = False
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Base state for the pants tab, run first by ResetPantStyles. It enables nearly every combo
    ''' and greys the crotch, leg-dart and detail controls. On a fresh selection it loads the waist
    ''' drops, side-seam move and hem move from udtDefault. The side-seam and hem-move combos are
    ''' always rewritten from udtSetting, so a loaded style shows its stored values.
    ''' </summary>
    Friend Sub EnablePantStyleSettings()

        ' A crotch cut of 0 is replaced by 1.
        If udtStyle.CrotchCut = 0 Then
            udtStyle.CrotchCut = 1
        End If

        cmbCrotchWidth.Enabled = False

        chkCrotchPanel.Enabled = False
        LDartBtns(0).Enabled = False
        LDartBtns(1).Enabled = False
        LDartBtns(2).Enabled = False

        cmbCfDrop.Enabled = True
        cmbCbDrop.Enabled = True
        cmbSsDrop.Enabled = True

        If gbLoadStyle = False Then
            ResetWaistDropCombos(udtDefault.CfDrop, udtDefault.CbDrop, udtDefault.SsDrop)
        End If

        cmbSsMove.Enabled = True

        If gbLoadStyle = False Then
            udtSetting.SSMove = udtDefault.SSMove
        End If
        ' The shown value is the setting times dUnits, rounded to udtGlobal.RoundUnits decimals.
        cmbSsMove.Text = System.Math.Round((udtSetting.SSMove * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

        cmbPantHemMove.Enabled = True

        If gbLoadStyle = False Then
            udtSetting.PantHemMove = udtDefault.PantHemMove
        End If

        cmbPantHemMove.Text = System.Math.Round((udtSetting.PantHemMove * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

        ' The skort panel is always cleared here; ResetPantStyles enables it again for the styles
        ' that allow it.
        chkSkortPanel.Enabled = False
        chkSkortPanel.Checked = False
        udtStyle.SkortPanel = False
        chkWildCut.Enabled = True

        chkPantGusset.Enabled = True
        cmbHemWidth.Enabled = True
        cmbWaistEase.Enabled = True
        cmbHipEase.Enabled = True
        cmbCrotchEase.Enabled = True
        cmbLowWaist.Enabled = True
        cmbHipDepth.Enabled = True
        cmbHipShape.Enabled = True
        cmbFCrotchExt.Enabled = True
        cmbBCrotchExt.Enabled = True
        cmbPantLength.Enabled = True
        cmbHemCir.Enabled = True
        cmbKneeDepth.Enabled = True
        cmbKneeWidth.Enabled = True
        cmbCbDrop.Enabled = True
        cmbSsDrop.Enabled = True
        cmbSsMove.Enabled = True
        cmbPantFlare.Enabled = False
        cmbCuffWidth.Enabled = False
        cmbRuffleWidth.Enabled = False
        cmbGodetHeight.Enabled = False
        cmbGodetWidth.Enabled = False

        cmbPanelWidth.Enabled = False
        cmbLYokeDepth.Enabled = False

        ' Shorts and underwear styles lose the length, hem, knee, hip, crotch-extension and
        ' side-seam controls.
        Select Case udtStyleText.LStyle
            Case "Boxers", "Running Shorts", "Briefs", "Bikinis", "Hip Huggers", "Thong",
                "String Bikini", "Waist Brief", "Bloomers", "Tap Pants", "Shorty"
                cmbPantLength.Enabled = False
                cmbHemCir.Enabled = False
                cmbPantHemMove.Enabled = False
                cmbHemWidth.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbLowWaist.Enabled = False
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbSsMove.Enabled = False

        End Select

        ' Underwear styles, which exclude Boxers and Running Shorts, also lose hip and crotch ease
        ' and the back and side drops. The front drop stays on so EnableInitialPantStyleSettings
        ' can decide it per style.
        Select Case udtStyleText.LStyle
            Case "Briefs", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants", "Shorty"
                cmbHipEase.Enabled = False
                cmbCrotchEase.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False

        End Select

    End Sub
    ''' <summary>
    ''' Inseam limits used by ResetPantStyles, with the same thresholds as SetPantLegStyleByInseam
    ''' but looser re-enabling. Above the first limit, styles 1 and 3 are enabled for every style.
    ''' At or above the second limit, hem button 1 comes back for any figure that is not seated,
    ''' whatever the leg style.
    ''' </summary>
    Friend Sub SetPantLegCutByInseamLength()

        If udtSetting.PantsFinLength <= (udtSetting.KneeDepth - gdCrotchDepth) + 5 Then
            PantLegStyleBtns(1).Enabled = False '"Slim"
            PantLegStyleBtns(3).Enabled = False

            Select Case udtStyle.PantLegStyle
                Case 1, 3
                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
            End Select
        Else
            PantLegStyleBtns(1).Enabled = True '"Slim"
            PantLegStyleBtns(3).Enabled = True
        End If

        If udtSetting.PantsFinLength < giInseam - 3 Then
            PantLegStyleBtns(5).Enabled = False
            Select Case udtStyle.PantLegStyle
                Case 5
                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True

            End Select

            HemBtns(1).Enabled = False
            If udtStyleText.HemlineTreatment = "Stirrups" Then
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True
            End If
        Else
            If udtMeas.SeatedFigure = False Then
                HemBtns(1).Enabled = True
            End If
            PantLegStyleBtns(5).Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Sets hem and length controls by leg style after clearing flare and cuff width. The listed
    ''' shorts and underwear styles get nothing further. A skort panel blocks
    ''' EnableHemTreatment(True) for leg styles 1, 2 and 4.
    ''' </summary>
    Friend Sub EnablePantHemTreatmentByLegStyle()

        Try
            cmbPantFlare.Enabled = False
            cmbCuffWidth.Enabled = False

            Select Case udtStyleText.LStyle
                Case "Boxers", "Running Shorts", "Briefs", "Bikinis", "Hip Huggers",
                     "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants", "Shorty"
                    'DO NOTHING
                Case Else
                    Select Case udtStyle.PantLegStyle
                        Case 1, 2
                            If udtStyle.SkortPanel = False Then
                                EnableHemTreatment(True)
                            End If

                            cmbPantLength.Enabled = True
                            cmbHemCir.Enabled = True
                            If udtStyle.PantLegStyle = 4 Or udtStyle.PantLegStyle = 2 Then
                                cmbKneeWidth.Enabled = False
                            End If
                            If udtStyle.HemlineTreatment = 5 Then
                                cmbCuffWidth.Enabled = True
                            End If

                        ' Leg style 3 takes a flare. A zero flare defaults to 5 and is shown as
                        ' the setting times dUnits, without rounding.
                        Case 3
                            EnableHemTreatment(False)
                            cmbPantFlare.Enabled = True
                            cmbPantLength.Enabled = True
                            cmbHemCir.Enabled = False
                            cmbKneeWidth.Enabled = True
                            If udtSetting.PantFlare = 0 Then
                                udtSetting.PantFlare = 5
                                cmbPantFlare.Text = (udtSetting.PantFlare * udtGlobal.dUnits).ToString
                            End If

                        Case 4
                            If udtStyle.SkortPanel = False Then
                                EnableHemTreatment(True)
                            End If

                            ' No Sideseam and Princess bar treatments 1 and 5, while every other
                            ' style bars only 1. A barred current treatment moves to 0 ("None")
                            ' before the cuff test below, so a treatment that was 5 and gets moved
                            ' no longer enables cuff width.
                            Select Case udtStyleText.LStyle
                                Case "No Sideseam", "Princess"
                                    HemBtns(1).Enabled = False
                                    HemBtns(5).Enabled = False
                                    Select Case udtStyle.HemlineTreatment
                                        Case 1, 5
                                            udtStyle.HemlineTreatment = 0
                                            udtStyleText.HemlineTreatment = "None"
                                            HemBtns(udtStyle.HemlineTreatment).Checked = True
                                    End Select
                                Case Else
                                    HemBtns(1).Enabled = False
                                    If udtStyle.HemlineTreatment = 1 Then
                                        udtStyle.HemlineTreatment = 0
                                        udtStyleText.HemlineTreatment = "None"
                                        HemBtns(udtStyle.HemlineTreatment).Checked = True
                                    End If
                            End Select
                            If udtStyle.HemlineTreatment = 5 Then
                                cmbCuffWidth.Enabled = True
                            End If
                            cmbPantLength.Enabled = True
                            cmbHemCir.Enabled = False
                            cmbKneeWidth.Enabled = False

                        Case 5
                            EnableHemTreatment(False)
                            cmbPantFlare.Enabled = True
                            cmbPantLength.Enabled = True
                            cmbHemCir.Enabled = True
                            cmbKneeWidth.Enabled = True
                    End Select
            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Leg-style rules used by ResetPantStyles. EnablePantsLegStyle does the bulk switch and sets
    ''' Sweat Pants, Dojo Pants and Side Panel to 4 ("Straight"). Each style case then bars some
    ''' buttons and moves a barred current choice.
    ''' </summary>
    Friend Sub EnablePantsLegsByStyle()

        Select Case udtStyleText.LStyle
            Case "Leggings", "Booty Shorts", "Running Shorts", "Boxers", "Boyfriend", "No Ss Boyfriend", "Briefs", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Tap Pants", "Shorty"
                EnablePantsLegStyle(False)
            ' No Sideseam keeps only leg styles 2 and 4, and a current 1, 3 or 5 moves to 2
            ' ("Tapered").
            Case "No Sideseam"
                EnablePantsLegStyle(True)
                PantLegStyleBtns(1).Enabled = False
                PantLegStyleBtns(3).Enabled = False
                PantLegStyleBtns(5).Enabled = False
                Select Case udtStyle.PantLegStyle
                    Case 1, 3, 5
                        udtStyle.PantLegStyle = 2
                        udtStyleText.PantLegStyle = "Tapered"
                        PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                End Select
            ' Chevron bars 2 and 4 and moves either to 1 ("Slim Cut"), keeping 3 and 5 available.
            Case "Chevron"
                EnablePantsLegStyle(True)
                PantLegStyleBtns(2).Enabled = False
                PantLegStyleBtns(4).Enabled = False
                Select Case udtStyle.PantLegStyle
                    Case 2, 4
                        udtStyle.PantLegStyle = 1
                        udtStyleText.PantLegStyle = "Slim Cut"
                        PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                End Select
            Case "Side Panel"
                EnablePantsLegStyle(True)
                PantLegStyleBtns(3).Enabled = False
                PantLegStyleBtns(5).Enabled = False
                Select Case udtStyle.PantLegStyle
                    Case 3, 5
                        udtStyle.PantLegStyle = 2
                        udtStyleText.PantLegStyle = "Tapered"
                        PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                End Select
            Case "Sweat Pants", "Dojo Pants"
                EnablePantsLegStyle(False)
                udtStyle.PantLegStyle = 4
                udtStyleText.PantLegStyle = "Straight"
                PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
            Case Else
                EnablePantsLegStyle(True)
        End Select

    End Sub
    ''' <summary>
    ''' Reacts to a waistline change through waist fit and closures. A waistband locks the fit with
    ''' 1, One Seam locks it with 3, and other styles leave it enabled with 1.
    ''' </summary>
    Friend Sub SetWaistlineSettings()

        Try
            If udtStyle.LWaist = 2 Then
                AllFormSettings.EnableWaistFit(False, 1)
            Else
                Select Case udtStyleText.LStyle
                    Case "One Seam"
                        AllFormSettings.EnableWaistFit(False, 3)
                    Case Else
                        AllFormSettings.EnableWaistFit(True, 1)
                End Select
            End If

            ' A waistband, or a fitted waist on any other waistline, bars closure 0 and moves it
            ' to 3 ("Back Zipper"). Any other fit frees closure 0.
            Select Case udtStyle.LWaist
                Case 2
                    LClosureBtns(0).Enabled = False
                    If udtStyle.LClosure = 0 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                Case Else
                    If udtStyle.WaistFit = 1 Then
                        LClosureBtns(0).Enabled = False
                        If udtStyle.LClosure = 0 Then
                            udtStyle.LClosure = 3
                            udtStyleText.LClosure = "Back Zipper"
                            LClosureBtns(udtStyle.LClosure).Checked = True
                        End If
                    Else
                        LClosureBtns(0).Enabled = True
                    End If
            End Select

            ' One Seam turns closures off, then sets the closure directly after
            ' EnableLowerClosures has run: 3 with a waistband and 0 otherwise. Cabana locks a
            ' waistband to closure 3 and otherwise leaves closures on with 2 barred.
            Select Case udtStyleText.LStyle
                Case "One Seam"
                    EnableLowerClosures(False)
                    If udtStyle.LWaist = 2 Then
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Back Zipper"
                    Else
                        udtStyle.LClosure = 0
                        udtStyleText.LClosure = "No Closure"
                    End If
                    LClosureBtns(udtStyle.LClosure).Checked = True
                Case "Cabana"
                    If udtStyle.LWaist = 2 Then
                        EnableLowerClosures(False)
                        udtStyle.LClosure = 3
                        udtStyleText.LClosure = "Back Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    Else
                        EnableLowerClosures(True)
                        LClosureBtns(2).Enabled = False
                    End If
            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

End Module
