Module modCollectionsNecklineNavigation

    '****************************************************************
    'Module used by Dresses, Tunic and Leggings Collections
    'Some Subs used by Shirt, Pants and Shorts
    'Garment Type 1-20
    '****************************************************************

    Friend Sub SetCollectionsFrontNeckStyles()

        ' Order matters here: back-neckline codes are normalized first, then the front neckline
        ' assigns its own back neckline, closures and collar, then closures tied to another
        ' neckline are reset, and only then do the width, depth and combo refreshers run, so that
        ' they read the final codes.
        Try
            'Changes the Front Neck Depth Combo Box
            gbSetFrontNeck = True

            'When the Neckline is Jewel for one of the following Necklines, 
            'they are converted here back to Jewel, but can be the previous style when removed.
            'This is set when a Style is loaded.
            Select Case udtStyle.BNeckline
                ' Back necklines 4, 13, 16, 33 and 47 are folded to Jewel (1) on every call. A
                ' front neckline case further down can set its own back code again: FNeckline 22
                ' turns BNeckline back to 16, and FNeckline 17 or 4 turns it back to 4.
                Case 4, 13, 16, 33, 47
                    udtStyle.BNeckline = 1
                    udtStyleText.BNeckline = "Jewel"
                    lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
            End Select

            ''Code used to fix old VCDX Styles
            If gbLoadStyle = False And udtStyle.FNeckline = 22 Then
                udtStyle.BNeckline = 16
            End If
            If gbLoadStyle = False And udtStyle.FNeckline = 23 Then
                udtStyle.BNeckline = 13
            End If

            'Removes a Front Collar that Can be on Unlined Style and that may not be allowed now
            udtStyle.CollarStyle = 0
            ' The collar is cleared before the neckline Select, so only necklines 11 and 12 below
            ' can leave this routine with a collar code set.
            udtStyleText.CollarStyle = "No Collar"
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

            ' Enables Front Closure Controls
            Select Case giGarmentType
                ' Shirts have their front closures enabled at this point, before the neckline
                ' cases below may disable them again.
                Case 16  'Shirts
                    EnablePMB05FrontClosuresByStyle()
            End Select

            ' Each listed front neckline code imposes its companion values: a back neckline code,
            ' the upper and lower closure codes with their texts, or a collar. Codes not listed
            ' keep whatever was set above.
            Select Case udtStyle.FNeckline
                Case 33  'Portrait

                    udtStyle.BNeckline = 17
                    udtStyleText.BNeckline = "Crew"
                ' Grecian ties both closures to code 11, then disables the front closure and
                ' hemline sweep controls. The hem depth combo is enabled for every garment type
                ' except 5.
                Case 29  'Grecian
                    udtStyle.UClosure = 11
                    udtStyle.LClosure = 11
                    udtStyleText.UClosure = "Vee Front"
                    udtStyleText.LClosure = "Vee Front"
                    If giGarmentType <> 5 Then cmbFHemDepth.Enabled = True 'Dresses/Tunics/Blouse/Leggings
                    EnableCollectionsFrontClosures(False)
                    EnableCollectionsHemlineSweep(False)
                Case 30, 59  'Halter
                    udtStyle.UClosure = 12
                    udtStyle.LClosure = 12
                    udtStyleText.UClosure = "Diagonal"
                    udtStyleText.LClosure = "Diagonal"
                Case 17, 4  'Cowl, Cowl Wide
                    udtStyle.BNeckline = 4
                Case 15  'Sweetheart
                    udtStyle.BNeckline = 11                             'Back neck depth - 0 to 1:5/8 set to sweetheart when style loads
                Case 7  'Monroe
                    udtStyle.BNeckline = 10
                Case 11  'Vee
                    ' Collar code 28 is left in place; any other collar value becomes Notched
                    ' (26).
                    If udtStyle.CollarStyle <> 28 Then
                        udtStyle.CollarStyle = 26
                        udtStyleText.CollarStyle = "Notched"
                    End If
                Case 12  'Mandarin Collar
                    udtStyle.CollarStyle = 27
                    udtStyleText.CollarStyle = "Shawl"
                Case 34, 35, 57  ' Sweetheart/Halter
                    ' Codes 34, 35 and 57 only enable the collar width combo and change no codes.
                    cmbCollar.Enabled = True

                Case 13  'Surplice
                    udtStyle.UClosure = 13
                    udtStyleText.UClosure = "Surplice"
                    udtStyle.LClosure = 13
                    udtStyleText.LClosure = "Surplice"
                Case 14  'Straight Band Neckline
                    udtStyle.UClosure = 14
                    udtStyleText.UClosure = "Band"
                    udtStyle.LClosure = 14
                    udtStyleText.LClosure = "Band"
                ' Kurta is the only case here that calls ChangeBackNeckDepth directly after
                ' changing the back code.
                Case 22 'Kurta
                    udtStyle.BNeckline = 16
                    ChangeBackNeckDepth()
                Case 23 'Uplift
                    udtStyle.BNeckline = 13
                Case 56  'Bold Tunic
                    udtStyle.BNeckline = 47
                    udtStyleText.BNeckline = "Tunic"
            End Select

            'Sets correct Closure Options based on the Neckline selected
            Select Case udtStyle.UClosure
                ' Closure codes 11 to 14 belong to particular front necklines, and Diagonal (12)
                ' belongs to both 30 and 59. When the current neckline is not the owner, the
                ' option is reset. Example: switching from Surplice (13) to Vee (11) leaves
                ' UClosure at 13; FNeckline 11 is not 13, so ResetFrontClosureOption runs.
                Case 13  ' Surplice
                    If udtStyle.FNeckline <> 13 Then
                        ResetFrontClosureOption()
                    End If
                Case 12  'Diagonal
                    If udtStyle.FNeckline <> 30 And udtStyle.FNeckline <> 59 Then
                        ResetFrontClosureOption()
                    End If
                Case 11  'Grecian
                    If udtStyle.FNeckline <> 29 Then
                        ResetFrontClosureOption()
                    End If
                Case 14  'Band
                    If udtStyle.FNeckline <> 14 Then
                        ResetFrontClosureOption()
                    End If
            End Select

            ' Neckline 56 has its front closures disabled and reset, while 59 only has them
            ' disabled. Every other neckline re-enables closures by style for garment types 16, 19
            ' and 20, and other garment types are left as they are.
            Select Case udtStyle.FNeckline
                Case 56  'Always Tied
                    EnableCollectionsFrontClosures(False)
                    ResetFrontClosureOption()
                Case 59  'Asymmetry Halter 1
                    EnableCollectionsFrontClosures(False)
                Case Else
                    Select Case giGarmentType
                        Case 16, 19  'Shirts and Tunic
                            EnablePMB05FrontClosuresByStyle()
                        Case 20  'Leggings
                            EnablePMB08FrontClosuresByStyle()
                    End Select
            End Select

            ' These refreshers read the codes settled above, so they must stay after the Selects.
            CollectionsChangeCollarWidth()
            CollectionsChangeFrontNeckDepth()
            EnableNeckShape()
            CollectionsEnableNecklineCombos()
            Select Case giGarmentType
                Case 16  'Shirts
                    ' The back-neckline list is reloaded only while gbSetBackNeck is False;
                    ' SetCollectionsBackNeckStyles holds that flag True while it runs.
                    If gbSetBackNeck = False Then EnablePMB05BackNecklinesByStyle()
                Case 19  'Tunic
                    If gbSetBackNeck = False Then EnablePMB07BackNecklinesByStyle()
                Case 20  'Leggings
                    If gbSetBackNeck = False Then EnablePMB08BackNecklinesByStyle()
            End Select

            ' The flag is lowered only on normal completion. On an exception, the Catch path hands
            ' the error to GeneralError instead.
            gbSetFrontNeck = False
        Catch ex As Exception
            ' GetCurrentMethod supplies the name of the running Sub, so GeneralError can report
            ' where the failure happened.
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(methodName, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Reacts to a change of the back neckline. It enables back closures for shirts and leggings,
    ''' decides whether the back darts list may be used, adjusts the back closure and torso dart
    ''' count, then refreshes back depth, combos, the darts list and neck shape.
    ''' </summary>
    Friend Sub SetCollectionsBackNeckStyles()
        ' Starts False, and only the ShoulderLength checks below can set it True. At the end it
        ' becomes the Enabled state of lstBackDarts.
        Dim bCollarSearch As Boolean

        Try

            'Called from the Back Neckline Lists
            gbSetBackNeck = True

            ' Back closures are enabled by style only for shirts (16) and leggings (20), before
            ' the back-code checks below may disable them again.
            Select Case giGarmentType
                Case 16  'Shirts
                    EnablePMB05BackClosuresByStyle()
                Case 20  'Leggings
                    EnablePMB08BackClosuresByStyle()
            End Select

            'Add back original collar after changing from sweetheart or pin tuck neckline
            Select Case udtStyle.BNeckline
                ' Back codes 1 to 6 allow the darts list only when udtSetting.ShoulderLength is 0;
                ' with any other shoulder length the list stays disabled.
                Case 1, 2, 3, 4, 5, 6  'Jewel, Square, Princess, Cowl-W, Button Neck, Wide Strap
                    If udtSetting.ShoulderLength = 0 Then
                        bCollarSearch = True
                    End If

                    'Cummerbund Necklines   1=Jewel or Crew.
                'Cut off Necklines. 8=Boat, 13=Jewel, 14=Oval, 16=Square, 25=Scoop, 26=Sweetheart,  
                '28=Surplice, 30=U, 33=Crew, 37=One Shoulder, 37=Sweetheart
                Case 8, 13, 16, 25, 26, 27, 28, 30, 33, 37, 39, 40, 42, 43, 44, 45
                    ' For these back codes the list stays disabled and the dart choice is cleared
                    ' to 0 / No Darts, so a style that held darts loses them. For example, back
                    ' code 25 always ends with BDarts 0.
                    bCollarSearch = False
                    'Removes the possibility of a collar being included for the old Necklines that convert back
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"

                'Short Sleeve, Asymmetry 1, 2, Cable Neck Midi
                Case 22, 23, 24
                    If udtSetting.ShoulderLength = 0 Then
                        bCollarSearch = True
                    End If
                ' Code 18 follows the same ShoulderLength rule as codes 1 to 6 and 22 to 24.
                Case 18
                    If udtSetting.ShoulderLength = 0 Then 'No Sleeve length on Princess Neckline 18
                        bCollarSearch = True
                    End If
            End Select

            Select Case udtStyle.BNeckline
                Case 45  'M Back
                    ' Back closure 3 is not offered with code 45. A style already on 3 is moved to
                    ' 1 / Back Zipper. BClosureBtns is indexed by the closure code, so the button
                    ' for the new code is the one checked.
                    BClosureBtns(3).Enabled = False
                    If udtStyle.BClosure = 3 Then  'If TSCLOSEBACK IS A CLOSURE and selected, then convert to another closure
                        udtStyle.BClosure = 1
                        udtStyleText.BClosure = "Back Zipper"
                        BClosureBtns(udtStyle.BClosure).Checked = True
                    End If
                ' These back codes disable the back closure controls, but the closure code itself
                ' is not changed here.
                Case 22, 23, 24, 30, 44  'Kurta, Uplift, Asymmetry, Halter, Sanka
                    EnableCollectionsBackClosures(False)
            End Select

            'Removes stand up collar (available with this neckline)
            ResetCollarOption()

            ' The back depth list and the combo states are refreshed before the garment's darts
            ' list is reloaded and neck shape is enabled.
            CollectionsChangeBackNeckDepth()
            CollectionsEnableNecklineCombos()

            ' Garment types 16, 19 and 20 reload their own back darts list; other types keep the
            ' current list.
            Select Case giGarmentType
                Case 16 'Shirts
                    LoadPMB05BackDartsListBox()
                Case 19  'Tunic
                    LoadPMB07BackDartsListBox()
                Case 20  'Leggings
                    LoadPMB08BackDartsListBox()
            End Select

            EnableNeckShape()
            ' Decides NumBTorsoDarts, whose value is then used directly as the index into
            ' BTorsoDartBtns. During a load the loaded count is kept, except where a fixed 0 is
            ' set. Example: One Shoulder (37) with ULength 1 gets 0 even while loading; with
            ' ULength 2 it gets udtDefault.NumBTorsoDarts only when not loading.
            Select Case udtStyle.BNeckline
                Case 37  ' One Shoulder 
                    Select Case udtStyle.ULength
                        Case 2, 3  'Short and Midi
                            If gbLoadStyle = False Then
                                udtStyle.NumBTorsoDarts = udtDefault.NumBTorsoDarts
                            End If
                        Case Else  'Normal or Long
                            udtStyle.NumBTorsoDarts = 0
                    End Select
                Case 26, 28, 35, 36, 46 'Sweetheart, Surplice, Sweetheart_Pin Tuck, Surplice_Pin Tuck
                    udtStyle.NumBTorsoDarts = 0  'Turns off Number of Darts and Dart Selection menu
                Case Else
                    If gbLoadStyle = False Then
                        udtStyle.NumBTorsoDarts = udtDefault.NumBTorsoDarts   'Default number
                    End If
            End Select

            'Sets button for back darts combo box
            BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            ' Always Tied (56) forces No Closure on the back. This runs after the M Back
            ' conversion above, so it decides the final back closure for that front code.
            Select Case udtStyle.FNeckline
                Case 56 'Always Tied
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
            End Select

            'Set and clear Back Dart List
            lstBackDarts.SelectedItem = udtStyleText.BDarts
            ' The list is given the BDarts text as its selection before its Enabled state is set,
            ' so a cleared No Darts stays visible in a disabled list.
            lstBackDarts.Enabled = bCollarSearch

            gbSetBackNeck = False

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(methodName, ex)
        End Try

    End Sub
    '******** Collection DRESS starts here


    Friend Sub SetCollectionsCollarStyles()

        Try
            ' gbSetCollars is True only while this routine runs; EnableCollectionsCollarsTab
            ' checks it before reloading collar lists.
            gbSetCollars = True
            'Reinitialize Collar Band to False
            udtStyle.CollarBand = False
            'Sets Collar Combo Boxes
            cmbCollar.Enabled = False
            ' All three collar combos start disabled on each call. The style Select below
            ' re-enables only the ones that collar uses, so a combo left out of a case stays off.
            cmbCollarPoints.Enabled = False
            cmbCollarSpread.Enabled = False

            'Change Collar Width
            CollectionsChangeCollarWidth()

            'Sets Collar Settings
            Select Case udtStyle.CollarStyle
                ' Codes 1 and 55 use all three combos and set CollarStyleLine to 2; no other case
                ' in this routine sets CollarStyleLine.
                Case 1, 55   'Normal. Open Stand 2 1/4
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    cmbCollarSpread.Enabled = True
                    udtStyle.CollarStyleLine = 2
                Case 2  'Open Stand
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                Case 30, 39  'Mandarin, Open Stand Mandarian
                    cmbCollar.Enabled = True  ' Collar Knotch Placket 1/4
                    cmbCollarSpread.Enabled = True
                Case 10, 32  'Sleep Shirt, Smocked Mandarin
                    EnableCollectionsBackClosures(False)
                    cmbCollar.Enabled = True
                ' These collars cannot use upper closure 2. Its button is disabled, and a style
                ' already on 2 has its front closure reset.
                Case 18, 21, 22, 24, 29, 43  ' Bishop, Henley Mandarin, Asymmetry 1, Kurta, Button On, Sanka
                    cmbCollar.Enabled = True
                    UClosureBtns(2).Enabled = False
                    If udtStyle.UClosure = 2 Then  'If VERTICAL  IS A CLOSURE and selected, then convert to another closure
                        ResetFrontClosureOption()
                    End If
                Case Else
                    ' Any other collar code enables only the width combo; code 0 leaves all three
                    ' combos off.
                    If udtStyle.CollarStyle > 0 Then cmbCollar.Enabled = True
            End Select

            ' With any collar, the back neckline is forced to Jewel (1), its list is locked, and
            ' the back depth list is rebuilt for that code. With no collar, the list is unlocked
            ' but the back code is left as it was.
            If udtStyle.CollarStyle > 0 Then
                'Back Neckline is Jewel when a Collar is selected
                lstBNeckStyles.Enabled = False
                udtStyle.BNeckline = 1
                udtStyleText.BNeckline = "Jewel"
                CollectionsChangeBackNeckDepth()
            Else
                lstBNeckStyles.Enabled = True
            End If

            gbSetCollars = False

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(methodName, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Sets the Enabled state of the neck depth, width, point and split combos in three passes: the
    ''' front neckline code, then the back neckline code for the back depth combo, then the style
    ''' name. Later passes overwrite earlier ones, so the style name has the final say. For example,
    ''' Sari Blouse Sundress disables cmbNeckWidth even when the front code's Case Else enabled it.
    ''' </summary>
    Friend Sub CollectionsEnableNecklineCombos()
        'Enables Neckline Combos based on Neckline selected

        'Enable Necklines
        Select Case udtStyle.FNeckline
            ' Kurta also zeroes udtSetting.NeckWidth and shows 0 in the width combo; codes 20 and
            ' 21 do the same.
            Case 22  'Kurta
                ResetCollectionsNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbNeckPoint.Enabled = False  'Had to be at the end of this Sub
                cmbNeckWidth.Enabled = False
                cmbNeckSplit.Enabled = False
                udtSetting.NeckWidth = 0
                cmbNeckWidth.Text = "0"
            Case 20, 21  'Uplift, Asymmetry 3
                ResetCollectionsNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False  'Had to be at the end of this Sub
                cmbNeckSplit.Enabled = False
                udtSetting.NeckWidth = 0
                cmbNeckWidth.Text = "0"
            ' These four front codes also disable the back depth combo, but the back-code pass
            ' below enables it again for back codes 1, 2, 3, 5, 6, 7 and 14.
            Case 4, 7, 15, 23  'CowlW, Monroe, Sweetheart, Short Sleeve
                ResetCollectionsNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False
            ' This case leaves cmbBNeckDepth untouched, so its state comes from the back-code pass
            ' or from the previous call.
            Case Else
                ResetCollectionsNeckPoint(True)
                cmbFNeckDepth.Enabled = True  'Has to be at the end of this Sub, Front Depth
                cmbNeckWidth.Enabled = True  'and Width
                cmbNeckPoint.Enabled = True
                cmbNeckSplit.Enabled = True
        End Select

        'Back Neck
        Select Case udtStyle.BNeckline
            ' Back codes not listed in this Select keep whatever back depth state the front pass
            ' or an earlier call left.
            Case 16  'Kurta Style
                cmbBNeckDepth.Enabled = False 'Has to be at the end of this Sub
            Case 1, 2, 3, 5, 6, 7, 14  'Square, Princess, CowlW, Button, Wide Strap, Monroe, Crescent
                cmbBNeckDepth.Enabled = True
        End Select

        Select Case udtStyleText.UStyle
            'Styles with Deeper Front Necklines
            Case "Camisole"  'Camisole
                ' For Camisole, only back code 2 disables the back depth; other back codes keep
                ' the states set by the passes above.
                If udtStyle.BNeckline = 2 Then cmbBNeckDepth.Enabled = False  'Square has lowest back neck depth available
            ' These three names keep depth and width editable but disable neck point and split.
            Case "Kaftan 1", "Kaftan 2", "Kameez Tunic"
                ResetCollectionsNeckPoint(False)
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False
            Case "Sari Blouse Pinafore", "Sari Blouse Strapless", "Kaftan One Shoulder"
                ResetCollectionsNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False
            Case "Sari Blouse Sundress"
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False
            Case "Sari Blouse Off Shoulder"
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False
            ' Lower-body style names disable all five neck combos, whatever the neckline passes
            ' set.
            Case "Lehenga Skirt", "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings",
                 "Patiala Pants", "Patiyala Salwaar Pants", "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants",
                 "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                ResetCollectionsNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False

            Case "Asymmetry 3", "Square Hemline Top"
                ResetCollectionsNeckPoint(False)
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False
            Case "Diamond Insets"
                ResetCollectionsNeckPoint(False)
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False
            Case "Yoked with Placket", "Kimono Yoke with Pleats", "Oversized Kimono", "Princess Pleats"
                ResetCollectionsNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False
        End Select
    End Sub

    'New Collections Code
    Friend Sub EnableCollectionsCollarsTab()
        ' Starts False, so any garment type other than 16, 19 and 20 ends with the collar cleared
        ' and the collar list disabled.
        Dim bCollar As Boolean = False

        ' The collar combos and back neckline are set first. SetCollectionsCollarStyles lowers
        ' gbSetCollars before it returns, so the flag checks below see the caller's state.
        SetCollectionsCollarStyles()
        Select Case giGarmentType
            Case 16  'Shirts
                Select Case udtStyleText.UStyle
                    ' Shirts allow a collar only for these style names combined with front code 1,
                    ' 3, 9, 10, 16, 18 or 28; all other shirts get none.
                    Case "Flapper", "Chevron", "Curved Yokes", "Pie Wedge Top", "Princess with Inset Panel",
                        "X Yoke", "Yoked with Shirring"
                        Select Case udtStyle.FNeckline
                            Case 1, 3, 9, 10, 16, 18, 28
                                bCollar = True
                        End Select
                End Select
                LoadPMB05CollarStylesListBox()
            Case 19  'Tunic
                Select Case udtStyleText.UStyle
                    ' Asymmetry 3 never gets a collar; all other tunic styles need front code 1,
                    ' 3, 16 or 28.
                    Case "Asymmetry 3"
                    Case Else
                        Select Case udtStyle.FNeckline
                            Case 1, 3, 16, 28
                                bCollar = True
                        End Select
                End Select
                LoadPMB07CollarStylesListBox()
            Case 20  'Leggings
                ' Type 20 starts with the collar allowed and then narrows it. Cut-off front codes
                ' remove the collar; otherwise the back neckline decides. Example: front 1 with
                ' open back 2 keeps the collar and loads the open-back list, front 9 with back 2
                ' removes it, and any back code outside both lists removes it.
                bCollar = True  'For Leggings
                Select Case udtStyle.FNeckline
                    Case 5, 7, 8, 13, 14, 15, 17, 26, 27, 29, 34, 35
                        'Scuba Dress 34, 35, Sweetheart Pin Tuck 26, 27, Surplice Pin Tuck 28, 29
                        bCollar = False
                    Case 38, 40, 41, 44, 45, 48, 49, 50, 51, 53, 54    'Cut-offs need a Jewel or Crew Neck1 Back Neckline
                        bCollar = False
                    Case Else 'Neck Info is Not Cut Off
                        Select Case udtStyle.BNeckline
                            Case 2, 3, 5, 6, 18, 28, 31, 33, 34, 37, 38, 41, 42, 43  'Open Back Necklines
                                If udtStyle.FNeckline <> 1 Then  'Only Jewel Neckline is available with Collars
                                    bCollar = False
                                Else
                                    ' Collar lists are reloaded only when gbSetCollars is False,
                                    ' that is, not while SetCollectionsCollarStyles is running.
                                    If gbSetCollars = False Then
                                        LoadCollarsListBoxForOpenBackNecklines()
                                    End If
                                End If
                            Case 1, 7, 14, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36, 40, 45, 46  'Closed Back Necklines
                                If gbSetCollars = False Then
                                    LoadCollarsListBoxByNeckline()
                                End If
                            Case Else 'Back Neckline Is Closed
                                bCollar = False
                        End Select
                End Select

                ' Style names without a neckline override everything above and remove the collar,
                ' whatever the necklines allowed.
                Select Case udtStyleText.UStyle
                    Case "Lehenga Skirt", "Sari Blouse Pinafore", "Sari Blouse Off Shoulder", "Sari Blouse Overlapped",
                        "Sari Blouse Strapless", "Sari Blouse Halter", "Sari Blouse Sundress", "Afghan Pants",
                        "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Patiyala Salwaar Pants",
                        "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants",
                        "Yoked Harem Pants"
                        bCollar = False
                End Select
                LoadPMB08CollarStylesListBox()
        End Select
        'Clear Collar Style if not available

        If bCollar = False Then
            udtStyle.CollarStyle = 0
            udtStyleText.CollarStyle = "No Collar"
        End If
        ' The selection is set after the Enabled state, so the list shows No Collar whenever the
        ' collar was cleared.
        lstCollarStyles.Enabled = bCollar
        lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

    End Sub

    ''' <summary>
    ''' Rebuilds the front neck depth list for the current style name or front neckline and unit
    ''' system, pulls udtSetting.FNeckDepth into range, and shows it scaled by udtGlobal.dUnits. A
    ''' Do...Loop Until list always adds its first value, while a Do Until list adds nothing when
    ''' its limit is below the start.
    ''' </summary>
    Friend Sub CollectionsChangeFrontNeckDepth()
        ' dFNDepth holds the upper limit of the list in the branches that derive one from
        ' measurements.
        Dim dFNDepth, dNDepth, dCollarExtra As Double

        Try

            ' ResetNeckShape runs for every front code except 5, 6 and 35.
            Select Case udtStyle.FNeckline
                Case 5, 6, 35  'Square, Scuba Dress
                Case Else
                    ResetNeckShape()
            End Select
            Select Case udtStyleText.UStyle
                ' The English list runs 5 to 8 by 0.25 (13 entries) and the metric list 10 to 50
                ' by 0.5 (81 entries). Outside a load, a depth under 5 is raised to 5, the first
                ' English entry. This branch writes the text itself and leaves with Exit Sub,
                ' skipping the shared text line at the end.
                Case "Diamond Insets"
                    cmbFNeckDepth.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case 0  'English
                            dNDepth = 5
                            Do
                                cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                dNDepth = dNDepth + 0.25
                            Loop Until dNDepth > 8
                        Case 1  'Metric
                            dNDepth = 10
                            Do
                                cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                dNDepth = dNDepth + 0.5
                            Loop Until dNDepth > 50
                    End Select
                    If gbLoadStyle = False And udtSetting.FNeckDepth < 5 Then
                        udtSetting.FNeckDepth = 5  'Front Neck Depth - 0 to 1 3/4 or larger
                    End If
                    cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    Exit Sub
                ' The lists run 0 to 3 by 0.25 (13 entries) or 0 to 7.5 by 0.5 (16 entries), and
                ' outside a load the depth is always set to 0.
                Case "Sari Blouse Sundress"
                    cmbFNeckDepth.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case 0  'English
                            dNDepth = 0
                            Do
                                cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                dNDepth = dNDepth + 0.25
                            Loop Until dNDepth > 3
                        Case 1  'Metric
                            dNDepth = 0
                            Do
                                cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                dNDepth = dNDepth + 0.5
                            Loop Until dNDepth > 7.5
                    End Select
                    If gbLoadStyle = False Then udtSetting.FNeckDepth = 0
                    cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    Exit Sub

                ' The lists run 0 to 4 by 0.25 (17 entries) or 0 to 10 by 0.5 (21 entries);
                ' outside a load the depth is always set to 3.
                Case "Sari Blouse Off Shoulder"

                    cmbFNeckDepth.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case 0  'English
                            dNDepth = 0
                            Do
                                cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                dNDepth = dNDepth + 0.25
                            Loop Until dNDepth > 4
                        Case 1  'Metric
                            dNDepth = 0
                            Do
                                cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                dNDepth = dNDepth + 0.5
                            Loop Until dNDepth > 10
                    End Select
                    If gbLoadStyle = False Then udtSetting.FNeckDepth = 3
                    cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                    Exit Sub
                Case Else
                    Select Case udtStyle.FNeckline
                        ' The English list runs -0.5 to 2 by 0.125 (21 entries) and the metric
                        ' list -1.5 to 5 by 0.25 (27 entries). Outside a load, any depth over 1 is
                        ' replaced by udtDefault.FNeckDepth, so a listed 1.5 is still replaced.
                        Case 1, 30, 32, 33  'Jewel, Halter, Sleep
                            cmbFNeckDepth.Properties.Items.Clear()
                            Select Case udtGlobal.iUnits
                                Case 0  'English
                                    dNDepth = -0.5
                                    Do
                                        cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 0.125
                                    Loop Until dNDepth > 2
                                Case 1  'Metric
                                    dNDepth = -1.5
                                    Do
                                        cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 0.25
                                    Loop Until dNDepth > 5
                            End Select
                            If gbLoadStyle = False And udtSetting.FNeckDepth > 1 Then
                                udtSetting.FNeckDepth = udtDefault.FNeckDepth  'Sets to default from Loaded Styles
                            End If

                        ' The lists run 1 to 4 by 0.125 (25 entries) or 2.5 to 10 by 0.5 (16
                        ' entries); outside a load, a depth above 4 drops to 1.
                        Case 24, 25
                            cmbFNeckDepth.Properties.Items.Clear()
                            Select Case udtGlobal.iUnits
                                Case 0  'English
                                    dNDepth = 1
                                    Do
                                        cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 0.125
                                    Loop Until dNDepth > 4
                                Case 1  'Metric
                                    dNDepth = 2.5
                                    Do
                                        cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 0.5
                                    Loop Until dNDepth > 10
                            End Select
                            If gbLoadStyle = False And udtSetting.FNeckDepth > 4 Then
                                udtSetting.FNeckDepth = 1
                            End If

                        ' The list goes in whole steps up to CInt(udtMeas.Cf), which rounds halves
                        ' to even. Example: Cf 15.5 gives 16, so the English entries are 6 to 16
                        ' (11 values); if that limit is under 6, no entry is added. A depth
                        ' strictly between 6 and the limit is kept (rounded) even during a load;
                        ' otherwise, outside a load, it becomes the limit.
                        Case 38  'High Neck Style
                            cmbFNeckDepth.Properties.Items.Clear()
                            Select Case udtGlobal.iUnits
                                Case 0  'English
                                    dFNDepth = CInt(udtMeas.Cf)
                                    dNDepth = 6
                                    Do Until dNDepth > dFNDepth
                                        cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 1
                                    Loop
                                Case 1  'Metric
                                    dFNDepth = CInt(udtMeas.Cf * udtGlobal.dUnits)
                                    dNDepth = 15
                                    Do Until dNDepth > dFNDepth
                                        cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 3
                                    Loop
                            End Select
                            If udtSetting.FNeckDepth > 6 And udtSetting.FNeckDepth < CInt(udtMeas.Cf) Then
                                udtSetting.FNeckDepth = RoundNum(udtSetting.FNeckDepth)
                            ElseIf gbLoadStyle = False Then
                                udtSetting.FNeckDepth = CInt(udtMeas.Cf)
                            End If
                        ' The lists run 0 to 2 by 0.125 (17 entries) or 0 to 5 by 0.25 (21
                        ' entries); outside a load, a depth above 2 is capped at 2.
                        Case 22 'Short Sleeve
                            cmbFNeckDepth.Properties.Items.Clear()
                            Select Case udtGlobal.iUnits
                                Case 0  'English
                                    dNDepth = 0
                                    Do
                                        cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 0.125
                                    Loop Until dNDepth > 2
                                Case 1  'Metric
                                    dNDepth = 0
                                    Do
                                        cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 0.25
                                    Loop Until dNDepth > 5
                            End Select
                            If gbLoadStyle = False And udtSetting.FNeckDepth > 2 Then
                                udtSetting.FNeckDepth = 2
                            End If
                        ' The limit dFNDepth comes from udtMeas.Cf and the garment length. A depth
                        ' under half of Cf or above the limit is replaced, even during a load.
                        ' Example with ULength 1 and Cf 16: the limit is 15, depths 8 to 15 stay,
                        ' and 5 becomes 14.
                        Case 11, 12  'V-neck, Mandarin Collar
                            cmbFNeckDepth.Properties.Items.Clear()
                            Select Case udtStyle.ULength
                                Case 1  'Normal
                                    dFNDepth = udtMeas.Cf - 1
                                    If udtSetting.FNeckDepth < udtMeas.Cf / 2 Or udtSetting.FNeckDepth > dFNDepth Then
                                        udtSetting.FNeckDepth = dFNDepth - 1
                                    End If
                                Case 2, 3  'Short and Midi
                                    ' Short and Midi subtract udtSetting.RaiseWaist instead of 1
                                    ' to get the limit.
                                    dFNDepth = udtMeas.Cf - udtSetting.RaiseWaist
                                    If udtSetting.FNeckDepth < udtMeas.Cf / 2 Or udtSetting.FNeckDepth > dFNDepth Then
                                        udtSetting.FNeckDepth = dFNDepth - 1
                                    End If
                                Case Else
                                    Select Case udtStyleText.UStyle
                                        Case "Peplum", "Cropped", "Crop Top" 'New Cropped Styles
                                            dFNDepth = udtMeas.Cf - 1
                                            If udtSetting.FNeckDepth < udtMeas.Cf / 2 Or udtSetting.FNeckDepth > dFNDepth Then
                                                udtSetting.FNeckDepth = dFNDepth - 1
                                            End If
                                        Case Else 'Long or Extra Long
                                            ' For longer garments the limit reaches past Cf by
                                            ' half of HipDepth, and an out-of-range depth becomes
                                            ' Cf itself. Example: Cf 16 and HipDepth 8 give a
                                            ' limit of 20, so a depth of 22 becomes 16.
                                            dFNDepth = udtMeas.Cf + udtSetting.HipDepth / 2
                                            If udtSetting.FNeckDepth < udtMeas.Cf / 2 Or udtSetting.FNeckDepth > dFNDepth Then
                                                udtSetting.FNeckDepth = udtMeas.Cf
                                            End If
                                    End Select
                            End Select

                            Select Case udtGlobal.iUnits
                                Case 0  'English
                                    ' English entries run from 4 by 0.5 up to the limit; for
                                    ' ULength 1 with Cf 16 that is 4 to 15, 23 entries. Metric
                                    ' entries run from 10 by 1.5 up to CInt of the scaled limit.
                                    dCollarExtra = dFNDepth
                                    dNDepth = 4
                                    Do Until dNDepth > dCollarExtra
                                        cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 0.5
                                    Loop
                                Case 1  'Metric
                                    dCollarExtra = CInt(dFNDepth * udtGlobal.dUnits)
                                    dNDepth = 10
                                    Do Until dNDepth > dCollarExtra
                                        cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 1.5
                                    Loop
                            End Select

                        ' Codes 4 and 7 keep their current list; only the displayed text is
                        ' refreshed at the end.
                        Case 4, 7 'CowlW and Monroe
                            'No action required

                        Case Else
                            cmbFNeckDepth.Properties.Items.Clear()
                            Select Case udtGlobal.iUnits
                                Case 0  'English
                                    ' The limit is CInt(Cf + HipDepth / 2). English entries run
                                    ' from 1 up to it by 1, and metric entries from 3 up to the
                                    ' scaled limit by 3. Example: Cf 16 and HipDepth 8 give 20
                                    ' English entries.
                                    dFNDepth = CInt(udtMeas.Cf + udtSetting.HipDepth / 2)
                                    dNDepth = 1
                                    Do Until dNDepth > dFNDepth
                                        cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 1
                                    Loop
                                Case 1  'Metric
                                    dFNDepth = CInt((udtMeas.Cf + udtSetting.HipDepth / 2) * udtGlobal.dUnits)
                                    dNDepth = 3
                                    Do Until dNDepth > dFNDepth
                                        cmbFNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 3
                                    Loop
                            End Select
                            ' A depth strictly between 2 and half of Cf is kept and passed through
                            ' RoundNum; otherwise, outside a load, it is set to 5. Example with Cf
                            ' 16: 6.3 is kept, while 9 becomes 5.
                            If udtSetting.FNeckDepth > 2 And udtSetting.FNeckDepth < (udtMeas.Cf / 2) Then
                                udtSetting.FNeckDepth = RoundNum(udtSetting.FNeckDepth)
                            ElseIf gbLoadStyle = False Then
                                udtSetting.FNeckDepth = 5
                            End If
                    End Select
            End Select

            ' Every branch without its own Exit Sub ends here: the stored depth is multiplied by
            ' udtGlobal.dUnits and rounded for display.
            cmbFNeckDepth.Text = RoundNum(udtSetting.FNeckDepth * udtGlobal.dUnits).ToString

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(methodName, ex)
        End Try

    End Sub

    '******** Collection DRESS starts here
    Friend Sub CollectionsChangeBackNeckDepth()
        ' dCollarExtra and dCollarDepth hold the list's upper limit in the branches that compute
        ' one.
        Dim dNDepth, dCollarDepth, dCollarExtra As Double

        Try

            Select Case udtStyleText.UStyle
                ' One list serves both unit systems: 1 up to CInt(4 * udtGlobal.dUnits) by 1.
                ' Outside a load the depth is always set to 3. The text is written here, and Exit
                ' Sub skips the common text line.
                Case "Sari Blouse Off Shoulder"
                    cmbBNeckDepth.Properties.Items.Clear()
                    dCollarExtra = CInt(4 * udtGlobal.dUnits)
                    dNDepth = 1
                    Do Until dNDepth > dCollarExtra
                        cmbBNeckDepth.Properties.Items.Add(dNDepth)
                        dNDepth = dNDepth + 1
                    Loop
                    If gbLoadStyle = False Then
                        udtSetting.BNeckDepth = 3  'Back Neck Depth - 0 to depth less than ULength
                    End If
                    cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    Exit Sub
                Case Else
                    Select Case udtStyle.BNeckline
                        ' The English list runs -0.5 to 1.5 by 0.125 (17 entries) and the metric
                        ' list -1.5 to 4 by 0.25 (23 entries). Outside a load, a depth over 1.5
                        ' returns to udtDefault.BNeckDepth.
                        Case 1, 10, 11, 17, 47  '(Jewel, ScoopNeck, ScoopBack)
                            cmbBNeckDepth.Properties.Items.Clear()
                            Select Case udtGlobal.iUnits
                                Case 0  'English
                                    dNDepth = -0.5
                                    Do
                                        cmbBNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 0.125
                                    Loop Until dNDepth > 1.5
                                Case 1  'Metric
                                    dNDepth = -1.5
                                    Do
                                        cmbBNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 0.25
                                    Loop Until dNDepth > 4
                            End Select
                            If gbLoadStyle = False And udtSetting.BNeckDepth > 1.5 Then
                                'Set to Default Values
                                udtSetting.BNeckDepth = udtDefault.BNeckDepth  'Back Neck Depth - 0 to 1 3/4 or larger
                            End If

                        ' The lists run 0 to 1 by 0.125 (9 entries) or 0 to 2.5 by 0.25 (11
                        ' entries); outside a load, a depth above 1 becomes 0.
                        Case 16  'Kurta
                            cmbBNeckDepth.Properties.Items.Clear()
                            Select Case udtGlobal.iUnits
                                Case 0  'English
                                    dNDepth = 0
                                    Do
                                        cmbBNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 0.125
                                    Loop Until dNDepth > 1
                                Case 1  'Metric
                                    dNDepth = 0
                                    Do
                                        cmbBNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 0.25
                                    Loop Until dNDepth > 2.5
                            End Select
                            If gbLoadStyle = False And udtSetting.BNeckDepth > 1 Then
                                udtSetting.BNeckDepth = 0
                            End If

                        ' Uses the same scheme as the front High Neck list: whole steps from 6
                        ' (metric 15 by 3) up to CInt of udtMeas.Cf. The depth is kept only when
                        ' strictly between 6 and that limit; otherwise, outside a load, it becomes
                        ' the limit.
                        Case 18  'Princess

                            cmbBNeckDepth.Properties.Items.Clear()
                            Select Case udtGlobal.iUnits
                                Case 0  'English
                                    dCollarExtra = CInt(udtMeas.Cf)
                                    dNDepth = 6
                                    Do Until dNDepth > dCollarExtra
                                        cmbBNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 1
                                    Loop
                                Case 1  'Metric
                                    dCollarExtra = CInt(udtMeas.Cf * udtGlobal.dUnits)
                                    dNDepth = 15
                                    Do Until dNDepth > dCollarExtra
                                        cmbBNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 3
                                    Loop
                            End Select
                            If udtSetting.BNeckDepth > 6 And udtSetting.BNeckDepth < CInt(udtMeas.Cf) Then
                                udtSetting.BNeckDepth = RoundNum(udtSetting.BNeckDepth)
                            ElseIf gbLoadStyle = False Then
                                udtSetting.BNeckDepth = CInt(udtMeas.Cf)
                            End If

                        ' CowlW leaves the list untouched; the text is still refreshed below.
                        Case 4  'CowlW

                        Case Else
                            cmbBNeckDepth.Properties.Items.Clear()
                            Select Case udtGlobal.iUnits
                                Case 0  'English
                                    ' The English limit is Cf + HipDepth / 2 without rounding,
                                    ' with entries from 1 by 0.5; a limit of 20 gives 39 entries.
                                    ' Outside a load the depth is always reset to 5, whether it
                                    ' was in range or not.
                                    dCollarDepth = udtMeas.Cf + udtSetting.HipDepth / 2
                                    dNDepth = 1
                                    Do Until dNDepth > dCollarDepth
                                        cmbBNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 0.5
                                    Loop
                                Case 1  'Metric
                                    dCollarDepth = CInt((udtMeas.Cf + udtSetting.HipDepth / 2) * udtGlobal.dUnits)
                                    dNDepth = 2.5
                                    Do Until dNDepth > dCollarDepth
                                        cmbBNeckDepth.Properties.Items.Add(dNDepth)
                                        dNDepth = dNDepth + 1.5
                                    Loop
                            End Select

                            If gbLoadStyle = False Then
                                udtSetting.BNeckDepth = 5  'Back Neck Depth - 0 to depth less than ULength
                            End If

                    End Select
            End Select

            ' The stored back depth is multiplied by udtGlobal.dUnits and rounded for display.
            cmbBNeckDepth.Text = RoundNum(udtSetting.BNeckDepth * udtGlobal.dUnits).ToString

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(methodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the collar width list from the front neckline and collar code, pulls
    ''' udtSetting.CollarWidth into that collar's range, and shows it scaled by udtGlobal.dUnits.
    ''' Both SetCollectionsFrontNeckStyles and SetCollectionsCollarStyles call it.
    ''' </summary>
    Friend Sub CollectionsChangeCollarWidth()

        'This sub is required because of the Changing Width between:
        '    Mandarin and Open Stand
        '    HP1   Vertical Collar Button Flap Optimum 

        Try
            ' The list is always emptied first, so each branch below supplies all the entries.
            cmbCollar.Properties.Items.Clear()

            Select Case udtStyle.FNeckline
                ' Portrait lists three widths, 1, 1.5 and 2 (metric 2.5, 4 and 5.5). It sets the
                ' width to 1 on every call, loads included, whatever collar code is chosen.
                Case 33 'Portrait
                    Select Case udtGlobal.iUnits
                        Case 0  'English
                            For x As Double = 1 To 2 Step 0.5
                                cmbCollar.Properties.Items.Add(x)
                            Next x
                        Case 1  'Metric
                            For x As Double = 2.5 To 5.5 Step 1.5
                                cmbCollar.Properties.Items.Add(x)
                            Next x
                    End Select

                    udtSetting.CollarWidth = 1  'This is a new Style so this width is hard set

                Case Else
                    Select Case udtStyle.CollarStyle
                        Case 19, 20 'Collar Mandarin and Open Stand

                            ' Codes 19 and 20 accept widths from 4 to 12, and a width outside that
                            ' range, for example 2, becomes 6. The English list runs 4 to 12 by
                            ' 0.5 (17 entries); the metric list runs from 10 by 1.5 to 29.5 (14
                            ' entries).
                            If udtSetting.CollarWidth < 4 Or udtSetting.CollarWidth > 12 Then
                                udtSetting.CollarWidth = 6  'Collar Width - Mandarin - 4 to 12 
                            End If
                            Select Case udtGlobal.iUnits
                                Case 0  'English
                                    For x As Double = 4 To 12 Step 0.5
                                        cmbCollar.Properties.Items.Add(x)
                                    Next x
                                Case 1  'Metric
                                    For x As Double = 10 To 30 Step 1.5
                                        cmbCollar.Properties.Items.Add(x)
                                    Next x
                            End Select
                        Case Else

                            ' Every other collar caps the width: anything above 5 becomes 2, so an
                            ' earlier Mandarin width of 6 drops to 2. The English list runs 0.5 to
                            ' 6 by 0.125 (45 entries) and the metric list 1.5 to 15 by 1.5 (10
                            ' entries).
                            If udtSetting.CollarWidth > 5 Then
                                udtSetting.CollarWidth = 2
                            End If
                            Select Case udtGlobal.iUnits
                                Case 0  'English
                                    For x As Double = 0.5 To 6 Step 0.125
                                        cmbCollar.Properties.Items.Add(x)
                                    Next x
                                Case 1  'Metric
                                    For x As Double = 1.5 To 15 Step 1.5
                                        cmbCollar.Properties.Items.Add(x)
                                    Next x
                            End Select
                    End Select
            End Select

            ' The stored width is multiplied by udtGlobal.dUnits and rounded for display.
            cmbCollar.Text = RoundNum(udtSetting.CollarWidth * udtGlobal.dUnits).ToString

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(methodName, ex)
        End Try


    End Sub
End Module
