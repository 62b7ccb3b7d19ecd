''' <summary>
''' Turns the garment form's option controls on and off from the garment type in giGarmentType, the
''' style caption in udtStyleText.UStyle and the choices already stored in udtStyle. When a choice
''' becomes unavailable, it moves that choice back to a default. A choice is usually held three
''' ways: a number in udtStyle, a caption in udtStyleText, and the Checked button whose index in its
''' collection equals that number; most resets here write all three together. The shared flag
''' gbLoadStyle marks a stored style being loaded; while it is True most resets are skipped so
''' loaded choices survive, though some rules still overwrite values. Broad routines such as
''' EnableUpperStyleSettings, EnableInitialStyleSettings and EnableTrainStyleSettings call the
''' narrower helpers, so whichever routine runs last sets a control's final state.
''' </summary>
Module AllFormSettings

    '*****************************************************************************************
    'Module: AllFormSettings
    'Description:  Enabling dependencies for options on any dropdown form
    '*****************************************************************************************

    Friend Sub EnableUpperStyleSettings()
        ' Prepares the form for a newly chosen upper style. Unless a style is loading, it first
        ' returns the style name, necklines, darts, closures, collar and sleeve to their defaults.
        ' It then switches on a base set of fit combos, narrows them by garment type, picks the
        ' zipper default, ties cmbButton to the closure and clears belts for types 2 and 4. Any
        ' exception is passed to GeneralError with this method's name.
        Try

            '4-03-2024
            If gbLoadStyle = False Then           '7-30-07
                '   Sets the Style buttons to default state
                ResetStyleName(True)

                '8-27-03  Reset necklines, darts, & closures to default state
                ResetFrontNecklineOption()
                ' Each Reset call puts one option group back to its default, so the previous
                ' style's choices are cleared before the enable rules below run; none of these
                ' calls is made while a stored style is loading.
                ResetBackNecklineOption()
                ResetFrontDartOption()
                ResetBackDartOption()
                ResetFrontClosureOption()
                ResetBackClosureOption()
                ResetCollarOption()
                ResetSleeveOption()                                     '6-8-07
                '7-04-2012
                If giGarmentType <> 5 Then
                    ' HemlineSweep 1 with caption "Straight" is the default sweep, and the same
                    ' number is the key into HemSweepBtns, so the checked button matches the
                    ' stored value. Type 5 is left out here, just as EnableHemlineSweep leaves its
                    ' sweep buttons untouched for that type.
                    udtStyle.HemlineSweep = 1                           'Set default as straight
                    udtStyleText.HemlineSweep = "Straight"              '8-17-05
                    HemSweepBtns.Item(udtStyle.HemlineSweep).Checked = True  'set Hemline button to "straight" for all garments
                End If
            End If   '6-8-07

            ' Cleared on every call. Only EnableInitialStyleSettings sets it True again, for the
            ' "Belted" style, so running this routine after that one turns the flag back off.
            gbFlareCf = False                                 'Flare Cf flag
            'Enable Garment controls associated with specific garment types
            cmbChestEase.Enabled = True        'enables inward or outward ease
            cmbWaistEase.Enabled = True
            cmbHipEase.Enabled = True
            cmbFNeckDepth.Enabled = True       '10-27-05 
            cmbNeckWidth.Enabled = True
            cmbBNeckDepth.Enabled = True       '10-21-05
            cmbNeckPoint.Enabled = True        'enables selection of neck drop at side neck                                             '10-21-05
            cmbNeckSplit.Enabled = True        'enables selection of neck drop at side neck
            cmbSideArmPoint.Enabled = True     'enables selection of side arm points
            cmbSideWaistPoint.Enabled = True   'enables selection of length from top of armhole to seam-waist
            cmbSideHipPoint.Enabled = True     'enables selection of length from top of armhole to seam-hip
            cmbLength.Enabled = True           'enables garment length
            ' Flare, flare depth and yoke gathers start disabled. EnableHemlineSweep turns the
            ' flare pair on when HemlineSweep is 2, and the yoke routines decide cmbYokeGathers.
            cmbFlare.Enabled = False           '7-04-2012 enables flare at HL CF
            cmbFlareDepth.Enabled = False      '7-04-2012  enables flare position at hemline CF 
            cmbYokeGathers.Enabled = False     'enables yoke gathers
            cmbArmhole.Enabled = True          '7-26-05
            cmbShoulderHeight.Enabled = True   '7-20-05
            cmbShoulderLength.Enabled = True   '7-20-05
            cmbShoulderPoint.Enabled = True    '7-20-05
            cmbHipDepth.Enabled = True         '7-20-05
            cmbCfExtension.Enabled = True      '9-23-05 Classic Tux, Culotte
            cmbCbExtension.Enabled = True      '9-23-05 Tuxedo
            cmbDartOverride.Enabled = True     '9-23-05 Tuxedo Front dart depth
            cmbBShoulderDartLen.Enabled = True           '10-04-05
            cmbShoulderDartPos.Enabled = True            '10-05-05
            cmbDartPtVert.Enabled = True                 '10-07-05
            cmbDartPtHorz.Enabled = True     '10-09-05 
            cmbFLDartLength.Enabled = True       '12-17-05
            cmbBLDartLength.Enabled = True       '12-17-05
            cmbFUDartLength.Enabled = True       '12-17-05
            cmbBUDartLength.Enabled = True       '12-17-05
            cmbLPocketHeight.Enabled = True      '1-27-09
            cmbLPocketHeight.Enabled = True      '1-28-09

            ' For garment type 3 the centre-front and centre-back waist depth and raise-waist
            ' combos start off. EnableFrontDressWaistStyles and EnableBackDressWaistStyles set the
            ' depth combos from their argument for that type, and EnableDressWaistLengths turns
            ' cmbRaiseWaist on whenever ULength is not 1.
            If giGarmentType = 3 Then  '5-25-2020 disable for dresses
                cmbCfWaistDepth.Enabled = False     '12-31-05
                cmbCbWaistDepth.Enabled = False     '12-31-05
                cmbRaiseWaist.Enabled = False       '5-5-2020
            End If

            ' Type 5 gets crotch ease switched on, while raise waist and pant flare start off.
            If giGarmentType = 5 Then   '6-1-2012
                cmbRaiseWaist.Enabled = False       '5-5-2020
                cmbPantFlare.Enabled = False        '5-5-2020
                cmbCrotchEase.Enabled = True        '6-15-2012
            End If

            ' In this routine facings and hem width are only switched on, never off, so for type 1
            ' they keep whatever Enabled state they already had. EnableInitialStyleSettings
            ' switches both off for "Bustier", "Victorian" and "Belissima Cape".
            If giGarmentType <> 1 Then          '6-12-08
                cmbFacings.Enabled = True
            End If

            If giGarmentType <> 1 Then          '6-12-08
                cmbHemWidth.Enabled = True
            End If
            ' Kick pleat and pleat width are turned off for every type except 5, which keeps their
            ' previous state. EnablePleatSettings recomputes both from the stored pleat flags.
            If giGarmentType <> 5 Then   '6-1-2012
                cmbKickPleat.Enabled = False
            End If

            If giGarmentType <> 5 Then   '6-1-2012
                cmbPleatWidth.Enabled = False
            End If

            ' Types 2 and 4 lose the belt width combo. EnablePeplumStyles sets it from its
            ' argument, so a later EnablePeplumStyles(True) for the "Peplum" style brings it back.
            If giGarmentType = 2 Or giGarmentType = 4 Then
                cmbBeltWidth.Enabled = False
            End If
            'Set the appropriate zipper defaults
            Select Case giGarmentType               '11-01-05
                ' This runs even while gbLoadStyle is True, so the zipper setting is replaced on
                ' each call. ZipperType 3 goes with the "Separating" caption and 0 with
                ' "Centered"; the combo text is written directly rather than chosen by index.
                Case 4 'Tuxedo
                    udtSetting.ZipperType = 3       'separating zipper
                    cmbZipperType.Text = "Separating"
                Case Else
                    udtSetting.ZipperType = 0        'centered zipper
                    cmbZipperType.Text = "Centered"
            End Select

            ' The button combo is usable only for UClosure values 1, 2 and 8; every other closure
            ' value, 0 included, disables it.
            Select Case udtStyle.UClosure
                Case 1, 2, 8                      '4-23-08
                    cmbButton.Enabled = True     '8-30-07
                Case Else
                    cmbButton.Enabled = False    '8-30-07
            End Select

            ' For types 2 and 4 both belt checkboxes are cleared together with the matching
            ' udtStyle flags, which keeps the form and the stored style in step.
            ' EnableInitialStyleSettings and EnablePeplumStyles(False) clear the same pair.
            Select Case giGarmentType
                Case 2, 4
                    chkBeltBack.Checked = False              '12-02-05
                    udtStyle.BeltedBack = False
                    chkBeltFront.Checked = False
                    udtStyle.BeltedFront = False                '12-02-05
            End Select

        Catch ex As Exception

            ' GetCurrentMethod names the running Sub, so the error report identifies this routine
            ' without a hard-coded string; every Catch block in the module uses the same pattern.
            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sCurrentProcedure, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Applies the rules tied to the style caption in udtStyleText.UStyle. Each Select below runs
    ''' in turn, so a style named in several lists gets every effect. For example, "Box" sets
    ''' gbLengthChanged and, when not loading, calls ChangeFinishedSheathLength(2); it then disables
    ''' the length options and the kick pleat. Most steps here ignore gbLoadStyle, so they also run
    ''' while a stored style is loaded.
    ''' </summary>
    Friend Sub EnableInitialStyleSettings()
        Try
            Select Case giGarmentType
                ' Types 4 and 7 get their length options enabled first, so the style lists further
                ' down can switch them off again for "Box", "Chemise" and the other listed styles.
                Case 4, 7
                    '3-09-2005
                    EnableLengthOptions(True)
            End Select
            Select Case giGarmentType
                ' For types 2 and 4 the peplum buttons and belt controls are disabled. A "Peplum"
                ' style further down calls EnablePeplumStyles(True), which enables those controls
                ' again but leaves the belts unchecked.
                Case 2          'Skirts
                    EnablePeplumStyles(False)         '8-15-05
                    chkBeltBack.Checked = False
                    udtStyle.BeltedBack = False
                    chkBeltFront.Checked = False
                    udtStyle.BeltedFront = False                '12-02-05
                Case 4      'Tuxedo
                    EnablePeplumStyles(False)         '8-15-05 adjust to length options for Peplums
                    chkBeltBack.Checked = False
                    udtStyle.BeltedBack = False
                    chkBeltFront.Checked = False
                    udtStyle.BeltedFront = False              '7-6-05
            End Select

            ' These styles mark the length as changed even during loading, but the finished sheath
            ' length changes only when no style is loading. The argument differs by style: 2 for
            ' this list, 4 for "Bustier" and 3 for "Victorian".
            Select Case udtStyleText.UStyle         'Some styles have lengths set 6-13-05 '3-2-06
                '  7-15-08
                Case "Classic Vest", "Bolero Vest", "Pinafore Vest", "Box", "Jeans", "Motorcycle", "Belissima Cape"
                    ' need to set length and enable flag     '3-21-2006 3-9-2020
                    gbLengthChanged = True
                    If gbLoadStyle = False Then                         '5-10-05
                        ChangeFinishedSheathLength(2)                  'Change sheath length to Waist + 2, 11-16-2022
                    End If
                Case "Bustier"
                    gbLengthChanged = True
                    ' For "Bustier" and "Victorian" the sheath length changes only for garment
                    ' type 2; other types just get the flag.
                    If gbLoadStyle = False And giGarmentType = 2 Then
                        ChangeFinishedSheathLength(4)
                    End If
                Case "Victorian"
                    gbLengthChanged = True
                    If gbLoadStyle = False And giGarmentType = 2 Then
                        ChangeFinishedSheathLength(3)
                    End If
            End Select

            Select Case udtStyleText.UStyle         '6-4-05
                Case "Tie Front", "Bolero Vest", "Shrug", "Bolero", "Crop Top", "Waistband"
                    ' These styles have cmbLength locked off, which overrides the enable done in
                    ' EnableUpperStyleSettings.
                    cmbLength.Enabled = False                             '3-22-05
            End Select
            Select Case udtStyleText.UStyle        '
                Case "Box", "Jeans", "Motorcycle", "Bolero", "Capelet", "Shrug"
                    EnableLengthOptions(False)                              '10-27-05
            End Select
            ' Yoke defaults are written whatever gbLoadStyle holds. "Yoked Swing" stores YokeStyle
            ' 2 without updating its caption or button, and EnableYokes skips its straight reset
            ' for that style, so the 2 survives. "Yoked" stores seam 1 and style 1 with the
            ' captions "Armscye" and "Straight". Both styles set the back yoke depth to 3.
            Select Case udtStyleText.UStyle   'Yokes 6-13-05 Change Style name to text  8-2012
                Case "Yoked Swing"
                    udtStyle.YokeStyle = 2
                    udtSetting.BYokeDepth = 3
                Case "Yoked"                                        '4-24-08
                    udtStyle.YokeSeam = 1                             '6-13-05
                    udtStyleText.YokeSeam = "Armscye"
                    udtStyle.YokeStyle = 1
                    udtStyleText.YokeStyle = "Straight"
                    udtSetting.BYokeDepth = 3
                Case "Peplum"
                    ' Re-enables the peplum buttons, the belt checkboxes and belt width, and
                    ' stores a RaiseWaist of 0.
                    EnablePeplumStyles(True)              '10-19-05
                    udtSetting.RaiseWaist = 0
            End Select

            Select Case udtStyleText.UStyle    'Disable when Facings and Hem width are NOT options dependent
                Case "Bustier", "Victorian", "Belissima Cape"
                    ' Facings and hem width are switched off for these three styles after
                    ' EnableUpperStyleSettings switched them on.
                    cmbFacings.Enabled = False
                    cmbHemWidth.Enabled = False
            End Select

            Select Case udtStyleText.UStyle  '12-10-05
                Case "Yoked"
                    EnableYokesByStyle()
            End Select

            Select Case udtStyleText.UStyle      '10-11-08- Disable Kick Pleat for Box, Jeans, Motorcycle, Capelet, Layered Capes.
                Case "Box", "Jeans", "Shrug", "Motorcycle", "Capelet", "Layered Cape", "Poncho", "Petal Capelet", "Evening Cloak", "Deco Cape", "Pleated Capelet", "Wench Cape", "Crossover Wrap", "Hoodie", "Hooded Wrap", "Belissima Cape"
                    ' Kick pleat is switched off for every style in this list. EnablePleatSettings
                    ' can turn it on again when a kick pleat flag is set, so the order of calls
                    ' decides the outcome.
                    cmbKickPleat.Enabled = False
            End Select


            Select Case udtStyleText.UStyle     '7-12-05
                '  7-15-08
                Case "Chemise"
                    ' For "Chemise" the length options are disabled. SheathLenOption 6 with
                    ' caption "Floor" is then stored and its button checked, even during loading,
                    ' and chest ease is switched off.
                    EnableLengthOptions(False) 'set sizes to floor
                    udtStyle.SheathLenOption = 6
                    udtStyleText.SheathLenOption = "Floor"
                    SheathLengthBtns.Item(udtStyle.SheathLenOption).Checked = True
                    cmbChestEase.Enabled = False              'disable chest ease 3-8-07
                Case "Kimono Robe"                            'disallow shoulder placket
                    ' The placket checkbox is disabled for "Kimono Robe".
                    ' EnableShoulderPlacketByStyle also disables it for this style, because the
                    ' name is not in its list.
                    chkShoulderPlacket.Enabled = False
                Case "Dress Shirt"
                    ' "Dress Shirt" takes a back yoke depth but not a front one. EnableYokes
                    ' enables the back depth again for this style after its own settings.
                    cmbBYokeDepth.Enabled = True                '9-14-06
                    cmbFYokeDepth.Enabled = False
                Case "Inset Yoke"
                    cmbYokeGathers.Enabled = True
            End Select

            If udtStyleText.UStyle = "Belted" Then
                ' Only this style sets gbFlareCf, which EnableUpperStyleSettings clears.
                gbFlareCf = True                                'flag to enable to choice of cf flare 6-23-06
            End If
            Exit Sub

        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name


            GeneralError(sCurrentProcedure, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Sets which waist-length buttons are usable and keeps ULength valid. When not loading,
    ''' buttons 0 to 4 follow bEnabled. Disabling moves type 3 to ULength 1 "Waist Length" and type
    ''' 5 to ULength 0 "No Waistline". "Strapless" with FNeckline 60 and "Yoked" styles then shut
    ''' off more buttons. The raise-waist and blousing step at the end runs even during loading.
    ''' </summary>
    Friend Sub EnableDressWaistLengths(ByVal bEnabled As Boolean)
        Try

            '4-03-2024
            If gbLoadStyle = False Then
                ULengthBtns.Item(0).Enabled = bEnabled
                ULengthBtns.Item(1).Enabled = bEnabled
                ULengthBtns.Item(2).Enabled = bEnabled
                ULengthBtns.Item(3).Enabled = bEnabled
                ULengthBtns.Item(4).Enabled = bEnabled

                Select Case giGarmentType
                    Case 3 'Dress
                        ' Type 3 falls back to length 1 only when the buttons are being disabled;
                        ' enabling leaves the current length alone.
                        If bEnabled = False And gbLoadStyle = False Then '3-2-06
                            If udtStyle.ULength <> 1 Then                   '4-14-05
                                udtStyle.ULength = 1
                                udtStyleText.ULength = "Waist Length"       '8-02-14
                                ULengthBtns.Item(udtStyle.ULength).Checked = True
                            End If
                        End If

                        Select Case udtStyleText.UStyle             '3-20-06
                            Case "Strapless"
                                ' "Strapless" with front neckline 60 loses lengths 2 and 3, and a
                                ' stored 2 or 3 moves to 1. For example, ULength 3 becomes 1
                                ' "Waist Length" with button 1 checked.
                                If udtStyle.FNeckline = 60 Then         '7-28-11
                                    ULengthBtns.Item(3).Enabled = False 'disable uped-neck-length option
                                    ULengthBtns.Item(2).Enabled = False 'disable midriff
                                    Select Case udtStyle.ULength
                                        Case 2, 3
                                            udtStyle.ULength = 1                '7-28-11
                                            udtStyleText.ULength = "Waist Length"       '8-02-14
                                            ULengthBtns.Item(udtStyle.ULength).Checked = True
                                    End Select
                                End If
                            Case "Yoked"    'midriff will not have yokes         '4-14-05
                                ' "Yoked" disables the midriff styles and length 2, and moves a
                                ' stored 2 back to 1.
                                EnableMidriffStyles(False)
                                ULengthBtns.Item(2).Enabled = False             '8-25-05 disable midriff
                                If udtStyle.ULength = 2 Then                    '8-25-05
                                    udtStyle.ULength = 1
                                    udtStyleText.ULength = "Waist Length"       '8-02-14
                                    ULengthBtns.Item(udtStyle.ULength).Checked = True
                                End If
                        End Select

                    Case 5 'Pants
                        ' Pants fall back to length 0 on disabling, but the style rules below
                        ' still use 1 as their fallback. So pants that had length 2 or 3 while
                        ' enabled end at 1, not 0.
                        If bEnabled = False And gbLoadStyle = False Then
                            If udtStyle.ULength <> 0 Then
                                udtStyle.ULength = 0
                                udtStyleText.ULength = "No Waistline"       '8-02-14
                                ULengthBtns.Item(udtStyle.ULength).Checked = True
                            End If
                        End If

                        Select Case udtStyleText.UStyle             '3-20-06
                            Case "Strapless"
                                If udtStyle.FNeckline = 60 Then         '7-28-11
                                    ULengthBtns.Item(3).Enabled = False 'disable uped-neck-length option
                                    ULengthBtns.Item(2).Enabled = False 'disable midriff
                                    Select Case udtStyle.ULength
                                        Case 2, 3
                                            udtStyle.ULength = 1            '7-28-11
                                            udtStyleText.ULength = "Waist Length"       '8-02-14
                                            ULengthBtns.Item(udtStyle.ULength).Checked = True
                                    End Select
                                End If
                            Case "Yoked"   'midriff will not have yokes    '4-14-05
                                EnableMidriffStyles(False)     '4-14-05  disable midriff styles
                                ULengthBtns.Item(2).Enabled = False       '8-25-05 disable midriff
                                If udtStyle.ULength = 2 Then               '8-25-05 check to see else change to waist
                                    udtStyle.ULength = 1
                                    udtStyleText.ULength = "Waist Length"       '8-02-14
                                    ULengthBtns.Item(udtStyle.ULength).Checked = True
                                End If
                        End Select
                End Select
            End If
            ' This runs even during loading. Length 1 enables blousing and disables raise waist.
            ' Any other length, 0 included, enables raise waist and disables blousing, with
            ' Blousing zeroed and the combo showing "0".
            Select Case udtStyle.ULength                                '12-06-05
                Case 1
                    cmbRaiseWaist.Enabled = False                       '12-05-2005
                    cmbBlousing.Enabled = True
                Case Else
                    cmbRaiseWaist.Enabled = True                        '12-05-2005
                    cmbBlousing.Enabled = False                         '12-06-05
                    udtSetting.Blousing = 0                             '12-06-05
                    cmbBlousing.Text = "0"
            End Select
            Exit Sub                                                    '8-25-05
        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name


            GeneralError(sCurrentProcedure, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Sets peplum buttons 1 to 10, both belt checkboxes and belt width from bEnabled. Disabling
    ''' also unchecks both belts and clears BeltedFront and BeltedBack without checking gbLoadStyle.
    ''' Errors go to GeneralErrorNoDialog rather than GeneralError.
    ''' </summary>
    Friend Sub EnablePeplumStyles(ByVal bEnabled As Boolean)
        Try
            PeplumBtns.Item(1).Enabled = bEnabled
            PeplumBtns.Item(2).Enabled = bEnabled
            PeplumBtns.Item(3).Enabled = bEnabled
            PeplumBtns.Item(4).Enabled = bEnabled
            PeplumBtns.Item(5).Enabled = bEnabled
            PeplumBtns.Item(6).Enabled = bEnabled
            PeplumBtns.Item(7).Enabled = bEnabled
            PeplumBtns.Item(8).Enabled = bEnabled
            PeplumBtns.Item(9).Enabled = bEnabled
            PeplumBtns.Item(10).Enabled = bEnabled
            chkBeltBack.Enabled = bEnabled      '7-8-05
            chkBeltFront.Enabled = bEnabled     '7-8-05
            cmbBeltWidth.Enabled = bEnabled
            If bEnabled = False Then    '6-13-05
                chkBeltFront.Enabled = False
                chkBeltFront.Checked = False
                udtStyle.BeltedFront = False      '1-3-06
                chkBeltBack.Enabled = False
                chkBeltBack.Checked = False
                udtStyle.BeltedBack = False      '1-3-06
            End If

        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralErrorNoDialog(sCurrentProcedure, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Enables the two centre-back shape buttons. When they are disabled outside loading, a back
    ''' found by its caption to be "Shaped" becomes style 1 "Straight"; any other caption is left as
    ''' it is. There is no error handler, so exceptions reach the caller.
    ''' </summary>
    Friend Sub EnableCbShape(ByVal bEnabled As Boolean)            '7-11-05

        CbStyleBtns.Item(1).Enabled = bEnabled
        CbStyleBtns.Item(2).Enabled = bEnabled
        If bEnabled = False And gbLoadStyle = False Then
            If udtStyleText.CbBackStyle = "Shaped" Then
                udtStyle.CbBackStyle = 1 'set to straight
                udtStyleText.CbBackStyle = "Straight"
                CbStyleBtns.Item(udtStyle.CbBackStyle).Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the hem shape buttons. For types 2, 4 and 7 the argument is forced to False when FDarts
    ''' is 3 or 16, unless the style is "Criss Cross". Type 5 returns at once without touching any
    ''' control. These checks sit before the Try, so an error in them is not caught here. Later
    ''' rules disable particular shapes for certain darts, necklines and lengths, and move a
    ''' disabled selection back to shape 1 "Straight".
    ''' </summary>
    Friend Sub EnableHemShape(ByVal bEnabled As Boolean)          '8-25-05 

        Select Case giGarmentType        '8-30-07
            Case 2, 4, 7
                If udtStyleText.UStyle <> "Criss Cross" Then '3-29-2006
                    If udtStyle.FDarts = 3 Or udtStyle.FDarts = 16 Then
                        bEnabled = False                        '5-28-2007
                    End If
                End If
            Case 5
                Exit Sub  '3-13-2020
        End Select

        Try
            Dim iCounter As Integer

            ' The loop starts at 1, so a button at index 0, if the collection has one, keeps its
            ' state. Nothing entries are skipped, and a collection with fewer than two items makes
            ' no pass.
            For iCounter = 1 To HemShapeBtns.Count - 1
                If Not HemShapeBtns.Item(iCounter) Is Nothing Then
                    HemShapeBtns.Item(iCounter).Enabled = bEnabled
                End If
            Next iCounter
            'Disables certain hemlines based on other component selections
            Select Case giGarmentType
                Case 3
                    ' Type 3 with ULength 4 loses shape 8, and a stored 8 becomes 1. These reverts
                    ' ignore gbLoadStyle, so they also alter a loaded style.
                    If udtStyle.ULength = 4 Then        '2-04-14
                        HemShapeBtns.Item(8).Enabled = False
                        Select Case udtStyle.HemShape
                            Case 8   'high-low
                                udtStyle.HemShape = 1
                                udtStyleText.HemShape = "Straight"
                                HemShapeBtns.Item(udtStyle.HemShape).Checked = True
                        End Select
                    End If
            End Select

            ' Front dart values 8, 9, 12 and 13 rule out shapes 8 and 9, and back dart values 5 to
            ' 8 below do the same. For example, FDarts 12 with HemShape 9 ends with HemShape 1 and
            ' button 1 checked.
            Select Case udtStyle.FDarts
                Case 8, 9, 12, 13                            'concave/barrel curve dart
                    HemShapeBtns.Item(9).Enabled = False    '7-30-11  flared
                    HemShapeBtns.Item(8).Enabled = False    '7-30-11 high-low
                    Select Case udtStyle.HemShape
                        Case 8, 9
                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns.Item(udtStyle.HemShape).Checked = True
                    End Select
            End Select

            Select Case udtStyle.BDarts
                Case 5, 6, 7, 8       ' All Cb darts  7-05
                    HemShapeBtns.Item(9).Enabled = False
                    HemShapeBtns.Item(8).Enabled = False         'high-low
                    Select Case udtStyle.HemShape
                        Case 8, 9
                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight"      '3-3-06
                            HemShapeBtns.Item(udtStyle.HemShape).Checked = True
                    End Select
            End Select

            ' Front necklines 13 and 14 rule out shape 6 only, while 21 and 40 rule out shapes 8
            ' and 9; any other neckline adds no limit.
            Select Case udtStyle.FNeckline
                Case 13, 14
                    HemShapeBtns.Item(6).Enabled = False         '12-07-05 AB6 flared
                    Select Case udtStyle.HemShape
                        Case 6  'high-low bib
                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight"      '1-18-06
                            HemShapeBtns.Item(udtStyle.HemShape).Checked = True
                    End Select

                Case 21, 40  'Cb cowl and Jill neckline
                    HemShapeBtns.Item(9).Enabled = False         '12-07-05 AB2.5 vee
                    HemShapeBtns.Item(8).Enabled = False         '12-07-05 AB2.1 pegged
                    Select Case udtStyle.HemShape
                        Case 8, 9
                            udtStyle.HemShape = 1
                            udtStyleText.HemShape = "Straight" '1-18-06
                            HemShapeBtns.Item(udtStyle.HemShape).Checked = True
                    End Select
            End Select

            ' The front hem depth combo is usable only for shapes 3, 4, 5, 7, 9 and 10; shape 1 or
            ' 8, for example, disables it.
            Select Case udtStyle.HemShape
                Case 3, 4, 5, 7, 9, 10                               '3 is round  '1-30-08
                    cmbFHemDepth.Enabled = True          '8-05-2005
                Case Else
                    cmbFHemDepth.Enabled = False         '8-05-2005
            End Select
            ' When the buttons are disabled outside loading, every style except "Weskit" moves to
            ' shape 1, so a "Weskit" keeps its shape on disabled buttons.
            If gbLoadStyle = False And bEnabled = False Then            '9-27-06
                If udtStyleText.UStyle <> "Weskit" Then             '3-5-2020
                    udtStyle.HemShape = 1                           'set to straight      
                    udtStyleText.HemShape = "Straight"              '8-17-05
                    HemShapeBtns.Item(udtStyle.HemShape).Checked = True
                End If
            End If

        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sCurrentProcedure, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Enables every hemline treatment button from index 0, resets the treatment to 0 "None" when
    ''' disabling outside loading, then rebuilds the godet and ruffle controls from the stored
    ''' treatment.
    ''' </summary>
    Friend Sub EnableHemTreatment(ByVal bEnabled As Boolean)        '8-30-05  

        Try
            Dim iCounter As Integer

            For iCounter = 0 To HemBtns.Count - 1        '5-15-08
                If Not HemBtns.Item(iCounter) Is Nothing Then
                    HemBtns.Item(iCounter).Enabled = bEnabled
                End If
            Next iCounter

            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"          '8-17-05
                ' The button keyed by 0, the one matching treatment 0 and caption "None", is the
                ' one checked.
                HemBtns.Item(udtStyle.HemlineTreatment).Checked = True
            End If

            '   Disable godet and ruffle hemline options  8-24-05
            GodetStyleBtns.Item(1).Enabled = False
            GodetStyleBtns.Item(2).Enabled = False
            GodetStyleBtns.Item(3).Enabled = False
            cmbGodetHeight.Enabled = False
            cmbGodetWidth.Enabled = False
            cmbRuffleWidth.Enabled = False
            cmbRuffleGathers.Enabled = False


            Select Case udtStyle.HemlineTreatment
                Case 6  'Godet style   
                    GodetStyleBtns.Item(1).Enabled = True               '8-03-2005
                    GodetStyleBtns.Item(2).Enabled = True
                    GodetStyleBtns.Item(3).Enabled = True
                    cmbGodetHeight.Enabled = True
                    cmbGodetWidth.Enabled = True

                Case 1  'Ruffle style
                    cmbRuffleWidth.Enabled = True
                    cmbRuffleGathers.Enabled = True

                Case 2, 3, 7, 8, 9, 10      'Ruffle settings only 8-06-2005
                    cmbRuffleWidth.Enabled = True           'Ruffle Width only

            End Select

        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sCurrentProcedure, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Sets waist-fit buttons 1 and 2 and waist ease from bEnabled; button 3 keeps its Enabled
    ''' state. Outside loading, iSelect 1, 2 or 3 becomes WaistFit, and any other value leaves
    ''' WaistFit as it was. The button for WaistFit is then checked even during loading. The caption
    ''' is copied from that button's Text rather than written as a literal, so it matches what the
    ''' form shows.
    ''' </summary>
    Friend Sub EnableWaistFit(ByVal bEnabled As Boolean, ByVal iSelect As Integer)    '7-14-05
        WaistFitBtns.Item(1).Enabled = bEnabled
        WaistFitBtns.Item(2).Enabled = bEnabled
        cmbWaistEase.Enabled = bEnabled
        If gbLoadStyle = False Then
            Select Case iSelect
                Case 1              'relaxed fit
                    udtStyle.WaistFit = 1
                Case 3              'fitted        '9-11-05
                    udtStyle.WaistFit = 3
                Case 2              'holiday fit
                    udtStyle.WaistFit = 2           '6-25-07
            End Select
        End If
        WaistFitBtns.Item(udtStyle.WaistFit).Checked = True
        udtStyleText.WaistFit = WaistFitBtns.Item(udtStyle.WaistFit).Text
    End Sub

    ''' <summary>
    ''' Type 5 is skipped entirely. Otherwise sweep buttons 1 to 3 follow bEnabled, and disabling
    ''' outside loading resets the sweep to 1 "Straight" and turns off the flare combos. Sweep 2
    ''' then turns both flare combos on whatever bEnabled is. For example, a style loaded with sweep
    ''' 2 and bEnabled False gets disabled sweep buttons but usable flare combos.
    ''' </summary>
    Friend Sub EnableHemlineSweep(ByVal bEnabled As Boolean)         '6-28-04 

        Try
            If giGarmentType <> 5 Then                              '5-25-2020
                '   Disables or enables sweep options
                HemSweepBtns.Item(1).Enabled = bEnabled
                HemSweepBtns.Item(2).Enabled = bEnabled
                HemSweepBtns.Item(3).Enabled = bEnabled
                If bEnabled = False And gbLoadStyle = False Then
                    udtStyle.HemlineSweep = 1           '7-03-2012
                    udtStyleText.HemlineSweep = "Straight"              '8-17-05
                    HemSweepBtns.Item(udtStyle.HemlineSweep).Checked = True
                    cmbFlare.Enabled = False                '4-4-07
                    cmbFlareDepth.Enabled = False               '7-28-04 flare depth
                End If
                '   Retained for flare depth button 7-5-06
                '7-4-12 allow flare for flared hemline
                If udtStyle.HemlineSweep = 2 Then
                    cmbFlare.Enabled = True             '4-4-07
                    cmbFlareDepth.Enabled = True               '7-28-04 flare depth
                End If
            End If

        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sCurrentProcedure, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Sets skirt yoke buttons 1 to 7, and disabling outside loading stores LYoke 1 "Straight". The
    ''' lower yoke depth combo follows the lower style caption, not the yoke buttons: it is on only
    ''' for "Yoked", "Tiered", "Chevron" and "Stretch Yoke". Errors go to GeneralErrorNoDialog.
    ''' </summary>
    Friend Sub EnableSkirtYokeStyles(ByVal bEnabled As Boolean)      '7-20-05 labelled Yoke instead of Inner Style:

        Try
            SkirtYokeBtns.Item(1).Enabled = bEnabled
            SkirtYokeBtns.Item(2).Enabled = bEnabled
            SkirtYokeBtns.Item(3).Enabled = bEnabled
            SkirtYokeBtns.Item(4).Enabled = bEnabled
            SkirtYokeBtns.Item(5).Enabled = bEnabled
            SkirtYokeBtns.Item(6).Enabled = bEnabled         '6-20-05 separate style from inner stype
            SkirtYokeBtns.Item(7).Enabled = bEnabled         '6-20-05 pleated yoke
            If gbLoadStyle = False And bEnabled = False Then
                udtStyle.LYoke = 1                      '11-1-2012
                udtStyleText.LYoke = "Straight"         '11-1-2012
                SkirtYokeBtns.Item(udtStyle.LYoke).Checked = True
            End If
            Select Case udtStyleText.LStyle
                Case "Yoked", "Tiered", "Chevron", "Stretch Yoke"   '7-26-05
                    cmbLYokeDepth.Enabled = True        '7-19-05
                Case Else
                    cmbLYokeDepth.Enabled = False       '7-19-05
            End Select
        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralErrorNoDialog(sCurrentProcedure, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Sets wrap shape buttons 1 to 6 from bEnabled, then sets button 6 again: a "Gored" lower
    ''' style turns it off, and any other style lets it follow bEnabled. Disabling outside loading
    ''' stores shape 1 "Straight". There is no error handler, so exceptions reach the caller.
    ''' </summary>
    Friend Sub EnableSkirtWrapShape(ByVal bEnabled As Boolean)   'wrap shapes on front of skirt 5-1-07
        WrapShapeBtns.Item(1).Enabled = bEnabled    '6-18-05 separate this from length

        WrapShapeBtns.Item(2).Enabled = bEnabled
        WrapShapeBtns.Item(3).Enabled = bEnabled
        WrapShapeBtns.Item(4).Enabled = bEnabled
        WrapShapeBtns.Item(5).Enabled = bEnabled
        WrapShapeBtns.Item(6).Enabled = bEnabled    '9-5-2007
        Select Case udtStyleText.LStyle
            Case "Gored"                            'may not have the closure option
                WrapShapeBtns.Item(6).Enabled = False
            Case Else
                WrapShapeBtns.Item(6).Enabled = bEnabled    '9-5-2007

        End Select
        If bEnabled = False And gbLoadStyle = False Then
            udtStyle.SkirtWrapShape = 1                             'set to straight
            udtStyleText.SkirtWrapShape = "Straight"               '8-17-05
            WrapShapeBtns.Item(udtStyle.SkirtWrapShape).Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Only types 3 and 7 are handled. For them, buttons 0 to 2, including 0 for no train, follow
    ''' bEnabled, and disabling outside loading stores TrainStyle 0 "No Train". Every other type
    ''' returns without change.
    ''' </summary>
    Friend Sub EnableTrainStyles(ByVal bEnabled As Boolean)
        Select Case giGarmentType                                    '8-30-07
            Case 3, 7
                TrainStyleBtns.Item(0).Enabled = bEnabled           '3-09-2005 no train
                TrainStyleBtns.Item(1).Enabled = bEnabled
                TrainStyleBtns.Item(2).Enabled = bEnabled
                If gbLoadStyle = False And bEnabled = False Then
                    udtStyle.TrainStyle = 0
                    udtStyleText.TrainStyle = "No Train"                '8-18-05
                    TrainStyleBtns.Item(udtStyle.TrainStyle).Checked = True          'set to no train
                End If
            Case Else
                Exit Sub
        End Select

    End Sub
    ''' <summary>
    ''' Arranges hem, closure, train and pleat controls for TrainStyle 0, 1 or 2; any other value
    ''' skips the first Select, and only the pleat step runs. Styles 0 and 2 re-derive hem treatment
    ''' and hem shape by style unless gbSetHemTreatment or gbSetHemShape is set, and re-derive
    ''' closures by style, with type 8 using the skirt closure routine. Style 0 then disables the
    ''' train controls, while style 2 enables train length and the train hem and waist buttons.
    ''' </summary>
    Friend Sub EnableTrainStyleSettings()

        Select Case udtStyle.TrainStyle
            Case 0   'No train enables original backs scheme...2-09-09,11-25-2020
                If gbSetHemTreatment = False Then EnableHemlineTreatmentByStyle()   '7-22-08
                If gbSetHemShape = False Then EnableHemShapeByStyle()   '7-22-08
                Select Case giGarmentType
                    Case 8
                        EnableSkirtClosuresByStyle() '2-09-09
                    Case Else
                        EnableBackClosuresByStyle() ' 7-09-09
                End Select
                cmbFlareDepth.Enabled = False        '7-03-2012
                cmbTrainLength.Enabled = False       '3-09-2005
                TrainHemBtns.Item(1).Enabled = False '3-09-2005
                TrainHemBtns.Item(2).Enabled = False '3-09-2005
                TrainHemBtns.Item(3).Enabled = False '3-09-2005
                TrainWaistBtns.Item(1).Enabled = False '3-09-2005
                TrainWaistBtns.Item(2).Enabled = False '3-09-2005
                TrainWaistBtns.Item(3).Enabled = False '3-09-2005

            Case 1  'dress and skirt
                ' TrainStyle 1 disables hem treatment and hem shape, which outside loading resets
                ' them to "None" and "Straight". It enables flare depth and train length, and
                ' keeps the train hem and waist buttons off.
                EnableHemTreatment(False)         'Disable hemline treatment '9-27-06
                EnableHemShape(False)             '9-27-06

                cmbFlareDepth.Enabled = True            '12-05-05
                cmbTrainLength.Enabled = True           '3-09-2005
                TrainHemBtns.Item(1).Enabled = False    '3-09-2005
                TrainHemBtns.Item(2).Enabled = False    '3-09-2005
                TrainHemBtns.Item(3).Enabled = False    '3-09-2005
                TrainWaistBtns.Item(1).Enabled = False  '3-09-2005
                TrainWaistBtns.Item(2).Enabled = False  '3-09-2005
                TrainWaistBtns.Item(3).Enabled = False  '3-09-2005
                Select Case giGarmentType
                    Case 3, 7
                        ' Back closure buttons are disabled except 0 and 1, and any closure other
                        ' than 1 becomes 0 "No Closure". For example, BClosure 3 changes to 0,
                        ' while 1 stays.
                        EnableBackClosures(False)
                        BClosureBtns.Item(0).Enabled = True     '12-09-05  8-07-14
                        BClosureBtns.Item(1).Enabled = True     '12-09-05  8-07-14
                        If udtStyle.BClosure <> 1 Then          '12-09-05
                            udtStyle.BClosure = 0               'no closure 12-09-05   8-07-14
                            udtStyleText.BClosure = "No Closure"
                            BClosureBtns.Item(udtStyle.BClosure).Checked = True         '12-09-05
                        End If

                    Case Else
                        ' Other types lose lower closure 4, and a stored 4 moves to 5 with the
                        ' caption "Side Zipper".
                        LClosureBtns.Item(4).Enabled = False
                        If udtStyle.LClosure = 4 Then          '8-07-14
                            udtStyle.LClosure = 5               'invisible zipper 8-07-14
                            udtStyleText.LClosure = "Side Zipper"
                            LClosureBtns.Item(udtStyle.LClosure).Checked = True             '8-07-14  TEMP CHANGE FOR BACK SWEEP
                        End If
                End Select
                ' Train waist and train hemline are set to 1 on every pass through this case, with
                ' no gbLoadStyle check, so loaded train details are replaced.
                udtStyle.TrainWaist = 1                     'default to fitted train
                udtStyleText.TrainWaist = "Fitted"          '8-02-14
                TrainWaistBtns.Item(udtStyle.TrainWaist).Checked = True
                udtStyle.TrainHemline = 1                   'default to straight
                udtStyleText.TrainHemline = "Straight"      '8-02-14
                TrainHemBtns.Item(udtStyle.TrainHemline).Checked = True

            Case 2  'Yes train
                If gbSetHemTreatment = False Then EnableHemlineTreatmentByStyle()  '9-27-06
                If gbSetHemShape = False Then EnableHemShapeByStyle()   '7-22-08
                Select Case giGarmentType
                    Case 8
                        EnableSkirtClosuresByStyle() '2-09-09
                    Case Else
                        EnableBackClosuresByStyle() '3-8-06
                End Select
                cmbTrainLength.Enabled = True           '3-09-2005
                TrainHemBtns.Item(1).Enabled = True     '3-09-2005
                TrainHemBtns.Item(2).Enabled = True     '3-09-2005
                TrainHemBtns.Item(3).Enabled = True     '3-09-2005
                TrainWaistBtns.Item(1).Enabled = True   '3-09-2005
                TrainWaistBtns.Item(2).Enabled = True   '3-09-2005
                TrainWaistBtns.Item(3).Enabled = True   '3-09-2005
        End Select
        ' Pleat options are rebuilt after the train step for types 3, 8 and 7, each with its own
        ' routine; other types skip this step.
        Select Case giGarmentType
            Case 3     '2-2-2006
                EnableDressSkirtPleatsByStyle() 'dress
            Case 8
                EnableSkirtPleatsByStyle()   'skirt
            Case 7
                EnablePleatsByStyle()        '9/16/2021 coat style
        End Select
    End Sub

    ''' <summary>
    ''' Sets midriff buttons 1 to 4, and resets the midriff to 1 "Straight" when disabling outside
    ''' loading. A "Gathered" peplum then rules out midriff style 2 and moves a "Gathered" midriff
    ''' to straight, even during loading; otherwise button 2 follows bEnabled. Both checks compare
    ''' captions, not numbers.
    ''' </summary>
    Friend Sub EnableMidriffStyles(ByVal bEnabled As Boolean)      '7-11-05
        MidriffBtns.Item(1).Enabled = bEnabled
        MidriffBtns.Item(2).Enabled = bEnabled
        MidriffBtns.Item(3).Enabled = bEnabled
        MidriffBtns.Item(4).Enabled = bEnabled
        If bEnabled = False And gbLoadStyle = False Then
            udtStyle.MidriffStyle = 1                 'set to straight


            udtStyleText.MidriffStyle = "Straight"               '8-17-05
            MidriffBtns.Item(udtStyle.MidriffStyle).Checked = True
        End If
        ' don't allow midriff gathered if peplum gathered
        If udtStyleText.PeplumStyle = "Gathered" Then
            MidriffBtns.Item(2).Enabled = False
            If udtStyleText.MidriffStyle = "Gathered" Then
                udtStyle.MidriffStyle = 1   'straight
                udtStyleText.MidriffStyle = "Straight"               '8-17-05
                MidriffBtns.Item(udtStyle.MidriffStyle).Checked = True
            End If
        Else
            MidriffBtns.Item(2).Enabled = bEnabled
        End If
    End Sub
    ''' <summary>
    ''' For type 3 only, sets front waist shape buttons 1 to 3 and the centre-front waist depth from
    ''' bEnabled, storing FWaistStyle 1 "Straight" when disabling outside loading. Other types are
    ''' left unchanged.
    ''' </summary>
    Friend Sub EnableFrontDressWaistStyles(ByVal bEnabled As Boolean) '7-11-05
        Try
            If giGarmentType = 3 Then
                FWaistShapeBtns.Item(1).Enabled = bEnabled
                FWaistShapeBtns.Item(2).Enabled = bEnabled
                FWaistShapeBtns.Item(3).Enabled = bEnabled
                cmbCfWaistDepth.Enabled = bEnabled      '7-19-05
                If bEnabled = False And gbLoadStyle = False Then
                    udtStyle.FWaistStyle = 1                              'set to straight
                    udtStyleText.FWaistStyle = "Straight"               '8-17-05
                    FWaistShapeBtns.Item(udtStyle.FWaistStyle).Checked = True
                End If
            End If

        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sCurrentProcedure, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of EnableFrontDressWaistStyles. For type 3 only, it sets back waist shape
    ''' buttons 1 to 3 and the centre-back depth, with BWaistStyle reset to 1 "Straight" when
    ''' disabling outside loading.
    ''' </summary>
    Friend Sub EnableBackDressWaistStyles(ByVal bEnabled As Boolean) '7-11-05
        Try
            If giGarmentType = 3 Then
                BWaistShapeBtns.Item(1).Enabled = bEnabled
                BWaistShapeBtns.Item(2).Enabled = bEnabled
                BWaistShapeBtns.Item(3).Enabled = bEnabled
                cmbCbWaistDepth.Enabled = bEnabled      '12-31-05
                If bEnabled = False And gbLoadStyle = False Then
                    udtStyle.BWaistStyle = 1                              'set to straight
                    udtStyleText.BWaistStyle = "Straight"               '8-17-05
                    BWaistShapeBtns.Item(udtStyle.BWaistStyle).Checked = True
                End If
            End If

        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sCurrentProcedure, ex)

        End Try

    End Sub

    ''' <summary>
    ''' bEnabled starts False, turns True for the listed styles, and is forced False again by any
    ''' listed front neckline, so the neckline wins. For example, "Tank" with FNeckline 7 disables
    ''' the placket and, outside loading, unchecks it; "Tank" with a neckline outside the list
    ''' enables it.
    ''' </summary>
    Friend Sub EnableShoulderPlacketByStyle()                     '6-21-05
        Dim bEnabled As Boolean
        Try
            Select Case udtStyleText.UStyle
                Case "Classic", "Sleeveless", "Tee Shirt", "Swing", "Tank", "Crop Top", "Criss Cross", "Dolman", "Waistband", "Peplum", "Side Placket", "Jumper"
                    bEnabled = True
            End Select
            Select Case udtStyle.FNeckline
                Case 7, 8, 12, 14, 15, 20, 21, 22, 23, 34, 35, 57
                    bEnabled = False
            End Select
            chkShoulderPlacket.Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then
                chkShoulderPlacket.Checked = False          '10-20-05
                udtStyle.ShoulderPlacket = False
            End If

        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sCurrentProcedure, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Sets the yoke depth combos, yoke checkboxes, yoke style buttons 1 to 3 and seam buttons 1 to
    ''' 5 from bEnabled. It also writes bEnabled into both FYoke and BYoke and their checkboxes, so
    ''' passing True turns both yokes on. None of this checks gbLoadStyle.
    ''' </summary>
    Friend Sub EnableYokes(ByVal bEnabled As Boolean)        '10-05-05
        'Enables Yoke Depth options
        Try
            cmbFYokeDepth.Enabled = bEnabled            '10-19-05
            cmbBYokeDepth.Enabled = bEnabled            '10-19-05
            chkFYoke.Enabled = bEnabled                 '10-19-05
            chkBYoke.Enabled = bEnabled                 '10-05-05
            udtStyle.FYoke = bEnabled                   '2-13-06
            udtStyle.BYoke = bEnabled                   '2-13-06
            chkFYoke.Checked = bEnabled                 '3-09-2020
            chkBYoke.Checked = bEnabled                 '3-09-2020
            'Enables Yoke Style, no styles for Tuxedo
            YokeStyleBtns.Item(1).Enabled = bEnabled    '6-20-05 6 styles switched to straight
            YokeStyleBtns.Item(2).Enabled = bEnabled    '6-20-05 narrowing
            YokeStyleBtns.Item(3).Enabled = bEnabled    '6-20-05
            'Enables Seam Yoke types 
            YokeSeamBtns.Item(1).Enabled = bEnabled     '4-14-08
            YokeSeamBtns.Item(2).Enabled = bEnabled     '4-14-08
            YokeSeamBtns.Item(3).Enabled = bEnabled     '8-02-14
            YokeSeamBtns.Item(4).Enabled = bEnabled     '8-02-14
            YokeSeamBtns.Item(5).Enabled = bEnabled     '3-23-2020   set to inseam for pants

            ' The yoke style is reset to 1 "Straight" for every style except "Yoked Swing", which
            ' keeps the 2 stored for it by EnableInitialStyleSettings. The seam is then reset to 1
            ' "Armscye" for all styles.
            Select Case udtStyleText.UStyle             '6-23-06
                Case "Yoked Swing"                          'default yokes to swing
                Case Else
                    udtStyle.YokeStyle = 1                  '6-20-05
                    udtStyleText.YokeStyle = "Straight"     '8-17-05
                    YokeStyleBtns.Item(udtStyle.YokeStyle).Checked = True

            End Select
            udtStyle.YokeSeam = 1                       'armscye
            udtStyleText.YokeSeam = "Armscye"
            YokeSeamBtns.Item(udtStyle.YokeSeam).Checked = True
            ' "Dress Shirt" re-enables the back depth combo after the settings above.
            Select Case udtStyleText.UStyle             '4-14-08 need this
                Case "Dress Shirt"
                    cmbBYokeDepth.Enabled = True        '4-14-08 need this
            End Select

        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sCurrentProcedure, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Applies the front yoke checkbox to the darts and yoke controls. The front neckline list is
    ''' reloaded first. For a "Yoked" style outside loading, the back yoke is switched on too, so
    ''' that style ends with both yoke flags set. With a front yoke, the front darts are disabled
    ''' except buttons 0, 1 and 8 and any added front darts are removed; without one, the darts are
    ''' set by style. The front neckline rules run last unless gbSetFrontNeck is set.
    ''' </summary>
    Friend Sub EnableFrontYokes()        '10-05-05
        Dim bEnabled As Boolean
        Try
            LoadFrontNecklinesListBox()
            If udtStyleText.UStyle = "Yoked" And udtStyle.BYoke = False And gbLoadStyle = False Then    '6-24-06
                udtStyle.BYoke = True           '6-24-06
                chkBYoke.Checked = True         '6-24-06
            End If
            If udtStyle.FYoke = True Then             '6-13-05 
                EnableFrontDarts(False)             'disable front darts 
                UFDartBtns.Item(0).Enabled = True   'to enable no darts
                UFDartBtns.Item(1).Enabled = True   '7-31-05
                UFDartBtns.Item(8).Enabled = True   '7-31-05
                ResetFrontDartOption()      'remove any darts added to the front bodice   6-26-06
            Else
                EnableFrontDartsByStyle()           ' disable dart via EnableFrontDarts 6-13-05 Step 11-21-14 V8
            End If

            'yoke styles
            If udtStyle.FYoke = True Or udtStyle.BYoke = True Then
                bEnabled = True
            End If
            YokeStyleBtns.Item(1).Enabled = bEnabled      'labelled changed to Yoke
            YokeStyleBtns.Item(2).Enabled = bEnabled
            YokeStyleBtns.Item(3).Enabled = bEnabled                    '8-02-14
            YokeSeamBtns.Item(3).Enabled = bEnabled                     '8-02-14
            YokeSeamBtns.Item(2).Enabled = bEnabled                     '8-02-14
            YokeSeamBtns.Item(1).Enabled = bEnabled                     '8-02-14
            YokeSeamBtns.Item(4).Enabled = bEnabled                     '8-02-14
            YokeSeamBtns.Item(5).Enabled = udtStyle.FYoke               '3-20-2020 in or out seam for pants

            If udtStyle.FYoke = False And udtStyle.YokeSeam = 5 Then      '3-20-2020 
                udtStyle.YokeSeam = 1
                udtStyleText.YokeSeam = "Armscye"
                YokeSeamBtns.Item(udtStyle.YokeSeam).Checked = True
            End If

            ' Yoke gathers are allowed when either side has no darts. For example, FDarts 2 with
            ' BDarts 0 enables them, while both non-zero disables them.
            If udtStyle.FDarts = 0 Or udtStyle.BDarts = 0 Then '6-22-06
                cmbYokeGathers.Enabled = True       '11-23-05
            Else
                cmbYokeGathers.Enabled = False      '11-23-05
            End If
            ' With the armscye seam (1) the front depth combo stays off; other seams let it follow
            ' whether any yoke is on.
            If udtStyle.YokeSeam = 1 Then                     '3-22-06
                cmbFYokeDepth.Enabled = False           'disable front yoke
            Else
                cmbFYokeDepth.Enabled = bEnabled      '3-2-06
            End If
            If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()  '3-09-2020
        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sCurrentProcedure, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of EnableFrontYokes. For a "Yoked" style outside loading, the front yoke is
    ''' switched on. A back yoke disables the back darts except buttons 0, 1 and 5 and removes added
    ''' back darts; with no back yoke, the darts are set by style. It also reopens the back
    ''' closures, and runs the back neckline rules last unless gbSetBackNeck is set.
    ''' </summary>
    Friend Sub EnableBackYokes()
        Dim bEnabled As Boolean
        Try
            If udtStyleText.UStyle = "Yoked" And udtStyle.FYoke = False And gbLoadStyle = False Then    '6-24-06
                udtStyle.FYoke = True       '6-24-06
                chkFYoke.Checked = True     '6-24-06
            End If
            If udtStyle.BYoke = True Then         '6-13-05 6-16-05 6-21-05

                EnableBackDarts(False)              'disable back darts
                UBDartBtns.Item(0).Enabled = True   'to enable no darts
                UBDartBtns.Item(1).Enabled = True   'no-vertical/diagonal darts 7-31-05
                UBDartBtns.Item(5).Enabled = True   '7-31-05
                ResetBackDartOption()      'remove any darts added to the back bodice   6-26-06
            Else
                EnableBackDartsByStyle()     ' 6-16-05
            End If

            'yoke styles
            If udtStyle.FYoke = True Or udtStyle.BYoke = True Then
                bEnabled = True
            End If
            YokeStyleBtns.Item(1).Enabled = bEnabled    'labelled changed to Yoke
            YokeStyleBtns.Item(2).Enabled = bEnabled
            YokeStyleBtns.Item(3).Enabled = bEnabled                    '8-02-14
            YokeSeamBtns.Item(3).Enabled = bEnabled                     '8-02-14
            YokeSeamBtns.Item(2).Enabled = bEnabled                     '8-02-14
            YokeSeamBtns.Item(1).Enabled = bEnabled                     '8-02-14
            YokeSeamBtns.Item(4).Enabled = bEnabled                     '8-02-14
            YokeSeamBtns.Item(5).Enabled = udtStyle.FYoke             '3-20-2020 in or out seam for pants

            ' All back closures are enabled first, then closure 4 is disabled when there is a back
            ' yoke, where a stored closure 4 falls back to 0.
            EnableBackClosures(True)        '8-9-05
            BClosureBtns.Item(4).Enabled = Not udtStyle.BYoke
            If udtStyle.BClosure = 4 And udtStyle.BYoke = True Then           '8-30-07
                udtStyle.BClosure = 0
                udtStyleText.BClosure = "No Closure"
                BClosureBtns(0).Checked = True      '8-9-05
            End If

            ' Unlike EnableFrontYokes, gathers here follow only whether any yoke is on, not the
            ' dart choices, so whichever of the two routines runs last decides cmbYokeGathers.
            cmbYokeGathers.Enabled = bEnabled   '3-9-2006
            If udtStyle.YokeSeam = 1 Then                    '3-22-06
                cmbBYokeDepth.Enabled = False           'disable Cb yoke
            Else
                cmbBYokeDepth.Enabled = bEnabled      '3-2-06
            End If
            If gbSetBackNeck = False Then EnableBackNecklinesByStyle()      '3-09-2020
        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sCurrentProcedure, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Applies the chosen yoke seam. bEnabled starts True, and only seam 4 sets it False; at the
    ''' end it decides whether the front neckline list is usable. Before the seam rules, the
    ''' neckline list is reloaded, darts are set by style unless gbSetFrontDarts or gbSetBackDarts
    ''' is set, and ChangeFrontYokeDepth runs.
    ''' </summary>
    Friend Sub EnableYokeSeams()
        Dim bEnabled As Boolean = True          'enable yoke styles
        Try
            LoadFrontNecklinesListBox()

            '   Enables/Disables darts depending  garment style
            If gbSetFrontDarts = False Then EnableFrontDartsByStyle()      '12-07-05  2-2-06
            If gbSetBackDarts = False Then EnableBackDartsByStyle()      '12-07-05  2-2-06

            ChangeFrontYokeDepth()                                  '7-10-07


            Select Case udtStyle.YokeSeam
                ' Seam 5: the depth combos follow each yoke flag, gathers are switched off and
                ' zeroed, and all three yoke styles are usable. The front yoke depth is then set
                ' from half of udtMeas.Cf.
                Case 5          '4-11-2012 Inseam default is straight
                    cmbFYokeDepth.Enabled = udtStyle.FYoke          '3-2-06
                    cmbBYokeDepth.Enabled = udtStyle.BYoke          '3-2-06
                    cmbYokeGathers.Enabled = False                  '3-09-2020
                    YokeStyleBtns.Item(1).Enabled = True            '4-14-08
                    YokeStyleBtns.Item(2).Enabled = True            '4-14-08
                    YokeStyleBtns.Item(3).Enabled = True            '4-14-08
                    If udtStyle.FYoke = True Then                   '6-20-06
                        ResetFrontDartOption()                      '6-26-06
                    End If
                    ' CInt rounds to the nearest whole number, with halves going to the even one.
                    ' So udtMeas.Cf 15 gives 7.5 and a depth of 8, while 13 gives 6.5 and a depth
                    ' of 6. The stored depth is unscaled; only the displayed text is multiplied by
                    ' udtGlobal.dUnits.
                    udtSetting.FYokeDepth = CInt(udtMeas.Cf / 2)                     '11-15-07
                    cmbFYokeDepth.Text = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString
                    udtSetting.YokeGathers = 0                      '11-02-05  12-06-95
                    cmbYokeGathers.Text = "0"                       '11-02-05  12-06-95
                    cmbShoulderDartPos.Enabled = True               '4-20-2020 

                    '8-3-2020 moved here
                    '2-2-2006
                    Select Case giGarmentType
                        ' Types 3 and 5 lose the midriff styles and lengths 2 and 3, and a stored
                        ' 2 or 3 becomes 1 "Waist Length"; seam 3 repeats this rule.
                        Case 3, 5   'Dress, Pants
                            EnableMidriffStyles(False)              '4-14-05
                            ULengthBtns.Item(3).Enabled = False         '12-29-05
                            ULengthBtns.Item(2).Enabled = False     '12-29-05
                            Select Case udtStyle.ULength            '12-05-2005
                                Case 2, 3   '8-3-2020
                                    udtStyle.ULength = 1            '4-14-05
                                    udtStyleText.ULength = "Waist Length"       '8-02-14
                                    ULengthBtns.Item(udtStyle.ULength).Checked = True
                            End Select
                    End Select

                ' Seam 4 switches off both depth combos and all yoke styles and stores style 1
                ' "Straight". Through bEnabled, it later disables the front neckline list.
                Case 4 '3-9-2020
                    bEnabled = False
                    cmbFYokeDepth.Enabled = False
                    cmbBYokeDepth.Enabled = False

                    YokeStyleBtns.Item(1).Enabled = False       '4-14-08
                    YokeStyleBtns.Item(3).Enabled = False       '4-14-08
                    YokeStyleBtns.Item(2).Enabled = False           '4-14-08
                    udtStyle.YokeStyle = 1                      '4-14-08 set to straight 3-9-2020
                    udtStyleText.YokeStyle = "Straight"               '8-17-05
                    YokeStyleBtns.Item(udtStyle.YokeStyle).Checked = True '4-14-08
                ' Seam 1 leaves both depth combos off, and allows gathers only when FDarts is 0.
                Case 1  'Armscye Yokes
                    YokeStyleBtns.Item(1).Enabled = True           '4-14-08
                    YokeStyleBtns.Item(3).Enabled = True           '4-14-08
                    YokeStyleBtns.Item(2).Enabled = True           '4-14-08
                    cmbFYokeDepth.Enabled = False           '4-14-08 don't need this
                    cmbBYokeDepth.Enabled = False           '4-14-08 don't need this
                    If udtStyle.FDarts = 0 Then    '10-05-05
                        cmbYokeGathers.Enabled = True       '11-23-05
                    Else
                        cmbYokeGathers.Enabled = False      '11-23-05
                    End If

                Case 3
                    YokeStyleBtns.Item(1).Enabled = True           '4-14-08
                    YokeStyleBtns.Item(3).Enabled = True           '4-14-08
                    YokeStyleBtns.Item(2).Enabled = True           '4-14-08


                    cmbFYokeDepth.Enabled = udtStyle.FYoke          '3-2-06
                    cmbBYokeDepth.Enabled = udtStyle.BYoke          '3-2-06
                    cmbYokeGathers.Enabled = True       '7-09-08

                    ' Depths outside 3 to 5 are replaced by 3 before display. For example, a
                    ' stored 6 becomes 3, while a stored 4 is kept. Seam 2 applies the same limit.
                    If udtSetting.FYokeDepth < 3 Or udtSetting.FYokeDepth > 5 Then 'changed from back
                        udtSetting.FYokeDepth = 3
                    End If
                    cmbFYokeDepth.Text = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString      '7-11-05
                    If udtSetting.BYokeDepth < 3 Or udtSetting.BYokeDepth > 5 Then
                        udtSetting.BYokeDepth = 3
                    End If
                    cmbBYokeDepth.Text = RoundNum(udtSetting.BYokeDepth * udtGlobal.dUnits).ToString      '7-11-05

                    ' A front yoke removes the front torso darts. A back yoke removes the back
                    ' torso darts and stores BDarts 0 "No Darts".
                    If udtStyle.FYoke = True Then        '4-14-05
                        EnableFrontTorsoDarts(False, 0)  '8-25-05 disable front  darts
                        ResetFrontDartOption()      'remove any darts added to the front bodice   6-26-06
                    End If

                    If udtStyle.BYoke = True Then        '8-25-05
                        EnableBackTorsoDarts(False, 0)           '8-25-05 disable back darts
                        udtStyle.BDarts = 0             '3-02-06
                        udtStyleText.BDarts = "No Darts"
                        UBDartBtns.Item(udtStyle.BDarts).Checked = True     '3-02-06
                    End If


                    '2-2-2006
                    Select Case giGarmentType                                       '12-29-05
                        Case 3, 5
                            EnableMidriffStyles(False)              '4-14-05
                            ULengthBtns.Item(2).Enabled = False     '12-29-05 
                            ULengthBtns.Item(3).Enabled = False     '12-29-05
                            Select Case udtStyle.ULength            '12-05-2005
                                Case 2, 3
                                    udtStyle.ULength = 1            '4-14-05
                                    udtStyleText.ULength = "Waist Length"       '8-02-14
                                    ULengthBtns.Item(udtStyle.ULength).Checked = True
                            End Select
                    End Select

                Case 2
                    cmbFYokeDepth.Enabled = udtStyle.FYoke          '3-2-06
                    cmbBYokeDepth.Enabled = udtStyle.BYoke          '3-2-06
                    cmbYokeGathers.Enabled = True                   '3-2-06
                    YokeStyleBtns.Item(1).Enabled = True           '4-14-08
                    YokeStyleBtns.Item(2).Enabled = True           '4-14-08
                    ' Seam 2 does not allow yoke style 3, so a stored 3 returns to 1 "Straight".
                    YokeStyleBtns.Item(3).Enabled = False           '4-14-08
                    If udtStyle.YokeStyle = 3 Then                  '5-21-08
                        udtStyle.YokeStyle = 1                      '4-14-08
                        udtStyleText.YokeStyle = "Straight"         '8-17-05/4-14-08 need this
                        YokeStyleBtns.Item(udtStyle.YokeStyle).Checked = True '4-14-08
                    End If
                    If udtSetting.FYokeDepth < 3 Or udtSetting.FYokeDepth > 5 Then
                        udtSetting.FYokeDepth = 3
                    End If
                    cmbFYokeDepth.Text = RoundNum(udtSetting.FYokeDepth * udtGlobal.dUnits).ToString      '7-11-05
                    If udtSetting.BYokeDepth < 3 Or udtSetting.BYokeDepth > 5 Then
                        udtSetting.BYokeDepth = 3
                    End If
                    cmbBYokeDepth.Text = RoundNum(udtSetting.BYokeDepth * udtGlobal.dUnits).ToString      '7-11-05

                    If udtStyle.FYoke = True Then             '6-13-05 
                        ResetFrontDartOption()      'remove any darts added to the front bodice   6-26-06
                    End If


                    If udtStyle.BYoke = True Then              '2-24-06
                        udtStyle.BDarts = 0
                        udtStyleText.BDarts = "No Darts"
                        UBDartBtns.Item(udtStyle.BDarts).Checked = True
                    End If
            End Select
            ' Only seam 4 leaves the neckline list disabled; ResetFrontNecklineOption runs
            ' whatever the seam value.
            lstFNeckStyles.Enabled = bEnabled               'disables necklines 2-24-06
            ResetFrontNecklineOption()                      '6-27-06
        Catch ex As Exception

            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(sCurrentProcedure, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Yoke styles 2 and 3 clear the darts on each side that has a yoke, storing 0 "No Darts" and
    ''' checking button 0; other yoke styles leave the darts alone. There is no gbLoadStyle check,
    ''' so this also changes a loaded style.
    ''' </summary>
    Friend Sub EnableYokeSeamStyles()      '6-26-06
        Select Case udtStyle.YokeStyle
            Case 2, 3  'narrowing and tapered
                If udtStyle.FYoke = True Then
                    udtStyle.FDarts = 0
                    udtStyleText.FDarts = "No Darts"                '8-17-05
                    UFDartBtns.Item(udtStyle.FDarts).Checked = True              'no darts

                End If
                If udtStyle.BYoke = True Then
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"                '8-17-05
                    UBDartBtns.Item(udtStyle.BDarts).Checked = True              'no darts

                End If
            Case Else
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Derives the pleat controls from the stored pleat flags. cmbPleatWidth is assigned twice, and
    ''' the box pleat test decides its final state. So a back kick pleat with no box pleat enables
    ''' cmbKickPleat but leaves pleat width off. Any box pleat disables hem treatment, which resets
    ''' it to "None" outside loading; with no box pleat, the treatment is re-derived by style.
    ''' </summary>
    Friend Sub EnablePleatSettings()             '11-15-07


        If udtStyle.FKickPleat = True Or udtStyle.BKickPleat = True Then
            cmbKickPleat.Enabled = True
            cmbPleatWidth.Enabled = True
        Else
            cmbKickPleat.Enabled = False
            cmbPleatWidth.Enabled = False
        End If
        If udtStyle.CbBoxPleat = True Or udtStyle.CFBoxPleat = True Or udtStyle.SsBoxPleat = True Then '12-28-2007
            cmbPleatWidth.Enabled = True
        Else
            cmbPleatWidth.Enabled = False
        End If
        If udtStyle.CbBoxPleat = True Or udtStyle.CFBoxPleat = True Or udtStyle.SsBoxPleat = True Then

            EnableHemTreatment(False)            '2-992-06
        Else
            EnableHemlineTreatmentByStyle()
        End If

        '1-16-2008 2-02-2020
        If giGarmentType = 4 Then
            If udtStyle.BKickPleat = False And udtStyle.BClosure = 0 Then chkCbBoxPleat.Enabled = True
            If udtStyle.CbBoxPleat = False Then chkBKickPleat.Enabled = True
            If udtStyle.BKickPleat = True Then
                chkCbBoxPleat.Enabled = False
                chkCbBoxPleat.Checked = False
                udtStyle.CbBoxPleat = False
            ElseIf udtStyle.CbBoxPleat = True Then
                chkBKickPleat.Enabled = False
                chkBKickPleat.Checked = False
                udtStyle.BKickPleat = False
            End If
        End If

    End Sub
    Friend Sub SetComboStretchType()
        GetStretchReduction()
    End Sub
    ''' <summary>
    ''' Sets the armhole reset buttons and the four arm spin edits from bEnabled. Disabling outside
    ''' loading returns the chest level and width to their defaults through ResetArmShape.
    ''' udtSumDetails.ArmShape records bEnabled even during loading.
    ''' </summary>
    Friend Sub EnableArmShape(ByVal bEnabled As Boolean)       '2-28-06
        btnFArmReset.Enabled = bEnabled                          '3-16-05
        btnBArmReset.Enabled = bEnabled                          '3-16-05
        seFArmLeftRight.Enabled = bEnabled                                    '8-17-05
        seBArmLeftRight.Enabled = bEnabled                                    '8-17-05
        seFArmUpDown.Enabled = bEnabled                                       '8-17-05
        seBArmUpDown.Enabled = bEnabled                                       '8-1707
        If bEnabled = False And gbLoadStyle = False Then
            ResetArmShape()
        End If
        udtSumDetails.ArmShape = bEnabled        '1-15-07
    End Sub

    ''' <summary>
    ''' Same pattern for the crotch controls, with ResetCrotchShape restoring the defaults; unlike
    ''' EnableArmShape, no summary flag is written.
    ''' </summary>
    Friend Sub EnableCrotchShape(ByVal bEnabled As Boolean)
        btnFPantReset.Enabled = bEnabled                          '3-16-05
        btnBPantReset.Enabled = bEnabled                          '3-16-05
        seFPantLeftRight.Enabled = bEnabled                       '12-07-05 8-17-05
        seBPantLeftRight.Enabled = bEnabled                       '12-07-05 8-17-05
        seFPantUpDown.Enabled = bEnabled                          '12-07-05 8-17-05
        seBPantUpDown.Enabled = bEnabled                          '12-07-05 8-17-05
        If bEnabled = False And gbLoadStyle = False Then
            ResetCrotchShape()
        End If

    End Sub

    'This subroutine checks vertical center size groupings  
    Friend Sub EnableNeckShape()                   '12-27-07 NEED THIS FOR LAYOUT
        ' bEnabled starts False and becomes True for the listed front necklines. The style caption
        ' can then force it False for three styles or True for "Wrap", and type 14 with collection
        ' "PMB04" forces it False. That value sets both the front and back neck controls. The
        ' listed back necklines then reopen the back controls and set bEnabled True, which also
        ' prevents the reset and sets the summary flag. For example, FNeckline 1 with BNeckline 4
        ' leaves the front controls off, the back controls on, and NeckShape True.
        Dim bEnabled As Boolean
        Select Case udtStyle.FNeckline
            Case 2, 5, 6, 16, 17, 19, 28, 35, 57, 58  '3-11-05
                bEnabled = True
        End Select

        Select Case udtStyleText.UStyle                '3-20-06
            Case "Kimono Yoke with Pleats", "Oversized Kimono", "Square Hemline Top" '7-5-07
                bEnabled = False
            Case "Wrap"       '7-23-05 
                bEnabled = True
        End Select
        If giGarmentType = 14 And udtStyle.CollectionName = "PMB04" Then bEnabled = False
        btnFNeckReset.Enabled = bEnabled                          '2-4-05
        seFNeckLeftRight.Enabled = bEnabled                       '12-07-05 8-17-05
        seFNeckUpDown.Enabled = bEnabled                          '12-07-05 8-17-05
        btnBNeckReset.Enabled = bEnabled                          '2-4-05
        seBNeckLeftRight.Enabled = bEnabled                       '12-07-05 8-17-05
        seBNeckUpDown.Enabled = bEnabled                          '12-07-05 8-17-05

        Select Case udtStyle.BNeckline         '12-07-05
            Case 4, 22, 23, 24, 25, 26, 27, 29, 31, 32, 34, 35, 36, 37, 38, 46   'no vertical center flare bateau' neckline
                bEnabled = True
                btnBNeckReset.Enabled = bEnabled                          '2-4-05
                seBNeckLeftRight.Enabled = bEnabled                       '12-07-05 8-17-05
                seBNeckUpDown.Enabled = bEnabled                          '12-07-05 8-17-05
            Case 39, 40 '2-28-06. 
            Case 28, 30, 33, 41, 42, 43, 44, 44, 45

        End Select
        If bEnabled = False And gbLoadStyle = False Then            '3-9-2016
            ResetNeckShape()             '12-7-99
        End If
        udtSumDetails.NeckShape = bEnabled        '1-15-07
    End Sub
    ''' <summary>
    ''' Copies the default front and back neck heights and widths into udtSetting and into the
    ''' spin-edit text. The gbLoadStyle check also covers direct calls, so loaded values are kept
    ''' while a style loads.
    ''' </summary>
    Friend Sub ResetNeckShape()
        If gbLoadStyle = False Then
            udtSetting.FNeckHeight = udtDefault.FNeckHeight
            udtSetting.FNeckWidth = udtDefault.FNeckWidth
            seFNeckUpDown.Text = udtDefault.FNeckHeight.ToString
            seFNeckLeftRight.Text = udtDefault.FNeckWidth.ToString
            udtSetting.BNeckHeight = udtDefault.BNeckHeight
            udtSetting.BNeckWidth = udtDefault.BNeckWidth
            seBNeckUpDown.Text = udtDefault.BNeckHeight.ToString
            seBNeckLeftRight.Text = udtDefault.BNeckWidth.ToString
        End If
    End Sub
    ''' <summary>
    ''' Restores the default chest levels and widths for both sides and clears gbArmholeFlag, but
    ''' only when no style is loading.
    ''' </summary>
    Friend Sub ResetArmShape()
        If gbLoadStyle = False Then
            udtSetting.FChestLevel = udtDefault.FChestLevel
            udtSetting.FChestWidth = udtDefault.FChestWidth
            seFArmUpDown.Text = udtDefault.FChestLevel.ToString
            seFArmLeftRight.Text = udtDefault.FChestWidth.ToString
            udtSetting.BChestLevel = udtDefault.BChestLevel
            udtSetting.BChestWidth = udtDefault.BChestWidth
            seBArmUpDown.Text = udtDefault.BChestLevel.ToString
            seBArmLeftRight.Text = udtDefault.BChestWidth.ToString
            gbArmholeFlag = False
        End If
    End Sub
    ''' <summary>
    ''' Restores the default crotch heights and widths for both sides and clears gbCrotchToolFlag,
    ''' but only when no style is loading.
    ''' </summary>
    Friend Sub ResetCrotchShape()
        If gbLoadStyle = False Then
            udtSetting.FCrotchHeight = udtDefault.FCrotchHeight
            udtSetting.FCrotchWidth = udtDefault.FCrotchWidth
            seFPantUpDown.Text = udtDefault.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtDefault.FCrotchWidth.ToString
            udtSetting.BCrotchHeight = udtDefault.BCrotchHeight
            udtSetting.BCrotchWidth = udtDefault.BCrotchWidth
            seBPantUpDown.Text = udtDefault.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtDefault.BCrotchWidth.ToString
            gbCrotchToolFlag = False                            '8-17-06
        End If
    End Sub
End Module
