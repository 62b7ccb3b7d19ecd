' Keeps the style screen's dart controls in step with the chosen garment style, dart options and
' front neckline. Each routine enables or disables option buttons and combo boxes. When the
' current choice has just become unavailable, it calls a reset routine or writes a fallback into
' udtStyle and checks the matching button. The ByStyle routines branch on the style name in
' udtStyleText.UStyle and pass a Boolean to the EnableFront/Back helpers. SetFrontDartStyles and
' SetBackDartStyles raise gbSetFrontDarts or gbSetBackDarts while they run. Most resets are
' skipped while gbLoadStyle is True, so a style being loaded keeps its saved values.
Imports DevExpress.XtraEditors

Module modDartsNavigation
    ''' <summary>
    ''' Applies the limits tied to the front dart option udtStyle.FDarts. Neckline, closure and
    ''' torso-dart enabling runs first, and the dart-specific disables come after it, so the
    ''' disables are not undone within this call. bEnableNeckline decides whether lstFNeckStyles is
    ''' enabled; it becomes False only for dart options 3 and 4.
    ''' </summary>
    Friend Sub SetFrontDartStyles()
        Dim bEnableNeckline As Boolean = True
        Try
            gbSetFrontDarts = True
            If gbSetFrontNeck = False Then Call EnableFrontNecklinesByStyle()
            If gbSetFrontClosure = False Then Call EnableFrontClosuresByStyle()
            Call EnableFrontTorsoDartsByStyle()
            ' The third torso dart button starts off for every dart style, and only dart style 0
            ' turns it back on below. A saved count of 2 is dropped to 1 before the Select for
            ' every dart style except 0.
            FTorsoDartBtns(2).Enabled = False
            If udtStyle.NumFTorsoDarts = 2 And udtStyle.FDarts <> 0 Then
                udtStyle.NumFTorsoDarts = 1
                ' The torso dart button index equals the dart count, so checking FTorsoDartBtns(1)
                ' keeps the radio group matching the lowered count.
                FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            End If
            Select Case udtStyle.FDarts
                Case 0
                    FTorsoDartBtns(2).Enabled = True
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    ''following case statement added on 5/21/2013 reset front neckline to jewel
                    ''if waist darts exist or are allowed
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                Case 1
                    ' Dart option 1 with neckline 7 or 8 sends the neckline back through
                    ' ResetFrontNecklineOption. The back shoulder dart length combo is enabled
                    ' here as well.
                    Select Case udtStyle.FNeckline
                        Case 7, 8
                            Call ResetFrontNecklineOption()
                    End Select
                    cmbBShoulderDartLen.Enabled = True
                Case 3
                    bEnableNeckline = False
                    ''''''''''''''''''''''''''''''''''''''''''''''''
                    ''following 3 lines added on 4/10/2013
                    ''tapering front reset neckline to jewel
                    ''''''''''''''''''''''''''''''''''''''''''''''''
                    udtStyle.FNeckline = 1
                    ' The numeric code, the display text and the list selection are all set
                    ' together, and the list is matched by its text, so all three agree on Jewel.
                    udtStyleText.FNeckline = "Jewel"
                    lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                    If udtStyle.BeltedFront = False Then
                        Call EnableFrontTorsoDartsByStyle()
                    End If
                ' Dart option 4 removes closure buttons 0, 4 and 5. If the current closure is one
                ' of these, for example UClosure = 4, ResetFrontClosureOption replaces it so the
                ' selection is never a disabled button.
                Case 4
                    bEnableNeckline = False
                    UClosureBtns(0).Enabled = False
                    UClosureBtns(4).Enabled = False
                    UClosureBtns(5).Enabled = False
                    If udtStyle.UClosure = 5 Or _
                       udtStyle.UClosure = 4 Or _
                       udtStyle.UClosure = 0 Then
                        Call ResetFrontClosureOption()
                    End If
            End Select
            lstFNeckStyles.Enabled = bEnableNeckline
            LoadFrontNecklinesByDartStyles()
            ' The flag is cleared only after the neckline list has been reloaded.
            gbSetFrontDarts = False
        Catch excep As Exception
            Dim strMsg As String
            strMsg = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strMsg, excep)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the limits tied to the back dart option udtStyle.BDarts. Yoke and casing enabling
    ''' run only for garment type 2. All general enabling runs before the Select so that the
    ''' dart-specific disables below win.
    ''' </summary>
    Friend Sub SetBackDartStyles()
        Try
            gbSetBackDarts = True
            Call EnableBackTorsoDartsByStyle()
            If giGarmentType = 2 Then
                Call EnableYokesByStyle()
            End If
            If giGarmentType = 2 Then
                Call EnableCasingByStyle()
            End If
            Call EnableShoulderPlacketByStyle()
            ' Across the cases, the third back torso dart button stays enabled for options 0
            ' through 4 and 7 and is disabled for 5 and 6. The shoulder dart length combo is
            ' enabled only for options 1 through 4.
            Select Case udtStyle.BDarts
                Case 0, 7
                    BTorsoDartBtns(2).Enabled = True
                    cmbBShoulderDartLen.Enabled = False
                ' most back style are one dart on pattern
                ' but display can have two darts depending on style
                Case 1, 2, 3
                    cmbBShoulderDartLen.Enabled = True
                    BTorsoDartBtns(2).Enabled = True
                Case 4
                    cmbBShoulderDartLen.Enabled = True
                    BTorsoDartBtns(2).Enabled = True
                    BClosureBtns(3).Enabled = False
                    BClosureBtns(4).Enabled = False
                    Select Case udtStyle.BClosure
                        Case 3, 4
                            Call ResetBackClosureOption()
                    End Select
                Case 5, 6
                    cmbBShoulderDartLen.Enabled = False
                    BTorsoDartBtns(2).Enabled = False
                    ' The back drops a count of 2 to 0, while the front drops it to 1. For
                    ' example, NumBTorsoDarts = 2 with BDarts = 5 becomes 0, and BTorsoDartBtns(0)
                    ' is checked.
                    If udtStyle.NumBTorsoDarts = 2 Then
                        udtStyle.NumBTorsoDarts = 0
                        BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                    End If
                ' this case is for a 0 dart jean style
                ' the front of a jean style can have 0, 1, or 2 darts
                ' 0 dart style has also been called Slim Leg
                Case 9
                    ' This dart style clears yoke, casing (none on the jumpsuit screen, type 5) and shoulder placket in both the control
                    ' and udtStyle, so the two cannot disagree.
                    cmbBShoulderDartLen.Enabled = False
                    chkBYoke.Enabled = False
                    chkBYoke.Checked = False
                    udtStyle.BYoke = False
                    If giGarmentType <> 5 Then
                        chkCasing.Enabled = False
                        chkCasing.Checked = False
                        udtStyle.Casing = False
                    End If
                    BClosureBtns(4).Enabled = False
                    chkShoulderPlacket.Enabled = False
                    chkShoulderPlacket.Checked = False
                    udtStyle.ShoulderPlacket = False
                    ' BClosureBtns(4) was just disabled, so a saved closure 4 falls back to 0 "No
                    ' Closure" and its button is checked.
                    Select Case udtStyle.BClosure
                        Case 4
                            udtStyle.BClosure = 0
                            udtStyleText.BClosure = "No Closure"
                            BClosureBtns(udtStyle.BClosure).Checked = True
                    End Select
                ' Clears the same yoke, casing and placket settings as option 9. It turns off
                ' every back closure button through EnableBackClosures but leaves
                ' udtStyle.BClosure unchanged.
                Case 8
                    cmbBShoulderDartLen.Enabled = False
                    chkBYoke.Enabled = False
                    chkBYoke.Checked = False
                    udtStyle.BYoke = False
                    If giGarmentType <> 5 Then
                        chkCasing.Enabled = False
                        chkCasing.Checked = False
                        udtStyle.Casing = False
                    End If
                    Call EnableBackClosures(False)
                    chkShoulderPlacket.Enabled = False
                    chkShoulderPlacket.Checked = False
                    udtStyle.ShoulderPlacket = False
                ' Other options only disable the shoulder dart length combo; the third torso dart
                ' button keeps whatever state it already had.
                Case Else
                    cmbBShoulderDartLen.Enabled = False
            End Select
            gbSetBackDarts = False
        Catch excep As Exception
            Dim strMsg As String
            strMsg = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strMsg, excep)
        End Try
    End Sub
    ''' <summary>
    ''' Sets which front dart option buttons (UFDartBtns) the current style name allows. The
    ''' neckline check runs after the style Select, so it can disable options the style allowed.
    ''' Example: a Tee Shirt with neckline 2 and FDarts 3 first has buttons 0, 1, 3 and 4 enabled.
    ''' Buttons 3 and 4 are then disabled and the option is reset.
    ''' </summary>
    Friend Sub EnableFrontDartsByStyle()
        Dim strStyle As String
        Try
            Call EnableFrontTorsoDartsByStyle()
            Call EnableWaistFitByStyle()
            strStyle = udtStyleText.UStyle
            Select Case strStyle
                ' Tee Shirt allows every front dart option except 2; a saved option 2 is reset.
                Case "Tee Shirt"
                    Call EnableFrontDarts(True)
                    UFDartBtns(2).Enabled = False
                    If udtStyle.FDarts = 2 Then Call ResetFrontDartOption()
                    cmbDartWidth.Enabled = True
                ' following style do not allow darts but don't block front tank darts
                ' in flow(lines 8172-8223) of ug_prdcadgui form code so don't enable
                ' front tank darts
                Case "Trench Coat", "Casual Shirt", "Casual", "Oversized Shirt", _
                     "Caftan", "Bolero Vest", "Wrap Shirt", "Bib Top", "Box", _
                     "Cape", "Oversized", "Panel", "Panel Shirt", "Jeans", "Bolero", _
                     "Overalls", "Coveralls", "Side Placket", "Dress Shirt", "Raglan", _
                     "Warm Up", "Classic Vest", "Sweatshirt", "Formal Vest", "Tank", _
                     "Cardigan", "Blazer", "Poncho", "Hooded Wrap", "Leotard", "Bodysuit", _
                     "Bike Shirt", "Banded Tank"
                    Call EnableFrontDarts(False)
                    cmbDartWidth.Enabled = False
                ' Only options 0 and 1 stay available; any other saved option is reset.
                Case "Dolman", "Kimono"
                    ' this added here to reset front dart option in front neck settings
                    ' form when front darts are disabled
                    Call EnableFrontDarts(False)
                    UFDartBtns(0).Enabled = True
                    UFDartBtns(1).Enabled = True
                    Select Case udtStyle.FDarts
                        Case 0, 1
                        Case Else
                            Call ResetFrontDartOption()
                    End Select
                ' Option 4 is removed for these styles. cmbDartWidth is not touched here, so it
                ' keeps its earlier state.
                Case "Peplum", "Tail Coat"
                    Call EnableFrontDarts(True)
                    UFDartBtns(4).Enabled = False
                    If udtStyle.FDarts = 4 Then Call ResetFrontDartOption()
                Case Else
                    Call EnableFrontDarts(True)
                    cmbDartWidth.Enabled = True
            End Select
            ' neckline restrictions on darts
            ' waist darts are only allowed with the jewel neckline
            If udtStyle.FNeckline <> 1 Then
                ' Options 3 and 4 are the ones blocked away from neckline 1.
                UFDartBtns(4).Enabled = False
                UFDartBtns(3).Enabled = False
                Select Case udtStyle.FDarts
                    Case 3, 4
                        Call ResetFrontDartOption()
                End Select
            End If
        Catch excep As Exception
            Dim strMsg As String
            strMsg = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strMsg, excep)
        End Try
    End Sub
    ''' <summary>
    ''' Sets which back dart option buttons the current style name allows. EnableBackDarts applies
    ''' its own neckline rule first, and the style cases then disable more buttons. Example: a Tee
    ''' Shirt with front neckline 3 gets buttons 0, 5 and 6 from EnableBackDarts, and this routine
    ''' then disables 6, leaving 0 and 5.
    ''' </summary>
    Friend Sub EnableBackDartsByStyle()
        Dim strStyle As String
        Try
            Call EnableBackTorsoDartsByStyle()
            strStyle = udtStyleText.UStyle
            Select Case strStyle
                Case "Tee Shirt"
                    Call EnableBackDarts(True)
                    UBDartBtns(1).Enabled = False
                    UBDartBtns(2).Enabled = False
                    UBDartBtns(3).Enabled = False
                    UBDartBtns(4).Enabled = False
                    UBDartBtns(6).Enabled = False
                    Select Case udtStyle.BDarts
                        Case 1, 2, _
                             3, 4, _
                             6
                            Call ResetBackDartOption()
                    End Select
                ' These styles drop back options 5, 6, 8 and 9, and a saved choice among them is
                ' reset.
                Case "Side Placket", "Box", "Blazer"
                    Call EnableBackDarts(True)
                    UBDartBtns(5).Enabled = False
                    UBDartBtns(6).Enabled = False
                    UBDartBtns(8).Enabled = False
                    UBDartBtns(9).Enabled = False
                    Select Case udtStyle.BDarts
                        Case 5, 6, _
                             8, 9
                            Call ResetBackDartOption()
                    End Select
                    '''''''''''''''''''''''''''''
                    ''following lines of code added on 7/28/2014
                    ''to disable back darts and reset all back darts
                    ''for styles that do not allow back darts
                    '''''''''''''''''''''''''''''
                Case "Trench Coat", _
                 "Dress Shirt", "Raglan", "Casual Shirt", "Oversized Shirt", _
                 "Tank", "Caftan", "Bolero Vest", "Wrap Shirt", "Warm Up", "Cape", _
                 "Oversized", "Panel", "Panel Shirt", "Jeans", "Bolero", "Overalls", _
                 "Coveralls", "Sweatshirt", "Cardigan", "Poncho", "Hooded Wrap", _
                 "Leotard", "Bodysuit", "Bike Shirt", "Formal Vest", "Banded Tank", _
                 "Casual"
                    ' EnableBackDarts resets the option only outside a style load; the extra call
                    ' here resets it during a load as well. Among these styles, Dress Shirt and
                    ' Raglan lose back dart options but keep back torso darts, because they are
                    ' absent from the list in EnableBackTorsoDartsByStyle.
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption()
                ' The reset is unconditional, and then options 0 and 5 are re-enabled. With front
                ' neckline 3, 7 or 8, EnableBackDarts has already enabled 6, and 6 stays enabled.
                Case "Dolman", "Kimono"
                    ' this added here to reset back dart option in back shoulder darts
                    ' form when back darts are disabled
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption()
                    UBDartBtns(0).Enabled = True
                    UBDartBtns(5).Enabled = True
                Case Else
                    Call EnableBackDarts(True)
            End Select
        Catch excep As Exception
            Dim strMsg As String
            strMsg = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strMsg, excep)
        End Try
    End Sub
    ''' <summary>
    ''' Gives front dart options 0 through 4 and the torso dart position combo one shared state. It
    ''' does not change the selected option; callers reset it when needed.
    ''' </summary>
    Friend Sub EnableFrontDarts(ByVal bEnabled As Boolean)
        Try
            UFDartBtns(0).Enabled = bEnabled
            UFDartBtns(1).Enabled = bEnabled
            UFDartBtns(2).Enabled = bEnabled
            UFDartBtns(3).Enabled = bEnabled
            UFDartBtns(4).Enabled = bEnabled
            cmbFTorsoDartPosition.Enabled = bEnabled
        Catch excep As Exception
            Dim strMsg As String
            strMsg = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strMsg, excep)
        End Try
    End Sub
    ''' <summary>
    ''' Front necklines 3, 7 and 8 override bEnabled: only back options 0, 5 and 6 are enabled, and
    ''' the length and position combos are left alone. Under any other neckline, every option
    ''' follows bEnabled.
    ''' </summary>
    Friend Sub EnableBackDarts(ByVal bEnabled As Boolean)
        Try
            ' neckline restrictions on darts
            ' cannot have neckline design dart with some necklines
            Select Case udtStyle.FNeckline
                Case 3, 7, 8
                    UBDartBtns(1).Enabled = False
                    UBDartBtns(2).Enabled = False
                    UBDartBtns(3).Enabled = False
                    UBDartBtns(4).Enabled = False
                    UBDartBtns(7).Enabled = False
                    UBDartBtns(9).Enabled = False
                    UBDartBtns(8).Enabled = False
                    UBDartBtns(0).Enabled = True
                    UBDartBtns(5).Enabled = True
                    UBDartBtns(6).Enabled = True
                    Select Case udtStyle.BDarts
                        Case 1, 2, _
                             3, 4, _
                             7
                            Call ResetBackDartOption()
                    End Select
                Case Else
                    UBDartBtns(0).Enabled = bEnabled
                    UBDartBtns(1).Enabled = bEnabled
                    UBDartBtns(2).Enabled = bEnabled
                    UBDartBtns(3).Enabled = bEnabled
                    UBDartBtns(4).Enabled = bEnabled
                    UBDartBtns(5).Enabled = bEnabled
                    UBDartBtns(6).Enabled = bEnabled
                    UBDartBtns(7).Enabled = bEnabled
                    UBDartBtns(9).Enabled = bEnabled
                    UBDartBtns(8).Enabled = bEnabled
                    ' During a style load (gbLoadStyle True), the combos are enabled even when
                    ' bEnabled is False.
                    If bEnabled = False And gbLoadStyle = False Then
                        cmbBShoulderDartLen.Enabled = False
                        cmbBTorsoDartPosition.Enabled = False
                    Else
                        cmbBShoulderDartLen.Enabled = True
                        cmbBTorsoDartPosition.Enabled = True
                    End If
            End Select
            ' This reset applies under both neckline branches, whenever darts are being disabled
            ' outside a style load.
            If bEnabled = False And gbLoadStyle = False Then
                Call ResetBackDartOption()
            End If
        Catch excep As Exception
            Dim strMsg As String
            strMsg = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strMsg, excep)
        End Try
    End Sub
    ''' <summary>
    ''' Dress Shirt, Raglan and Side Placket are absent from this list, so they keep front torso
    ''' darts even though EnableFrontDartsByStyle disables their front dart options.
    ''' </summary>
    Friend Sub EnableFrontTorsoDartsByStyle()
        Dim strStyle As String
        strStyle = udtStyleText.UStyle
        Select Case strStyle
            Case "Warm Up", "Trench Coat", "Tank", "Cardigan", "Blazer", "Poncho", _
                 "Hooded Wrap", "Leotard", "Bodysuit", "Bike Shirt", "Banded Tank", _
                 "Casual Shirt", "Casual", "Oversized Shirt", "Caftan", _
                 "Bolero Vest", "Wrap Shirt", "Bib Top", "Box", "Cape", "Oversized", _
                 "Panel", "Panel Shirt", "Jeans", "Bolero", "Overalls", "Coveralls", _
                 "Classic Vest", "Sweatshirt", "Formal Vest"
                Call EnableFrontTorsoDarts(False)
            Case Else
                Call EnableFrontTorsoDarts(True)
        End Select
    End Sub

    ''' <summary>
    ''' Box and Classic Vest lose back torso darts here, yet they keep some back dart options in
    ''' EnableBackDartsByStyle. Dress Shirt and Raglan keep back torso darts here.
    ''' </summary>
    Friend Sub EnableBackTorsoDartsByStyle()
        Dim strStyle As String
        strStyle = udtStyleText.UStyle
        Select Case strStyle
            Case "Trench Coat", "Classic Vest", "Box", _
                 "Casual Shirt", "Oversized Shirt", "Tank", "Caftan", _
                 "Bolero Vest", "Wrap Shirt", "Warm Up", "Cape", _
                 "Oversized", "Panel", "Panel Shirt", "Jeans", "Bolero", _
                 "Overalls", "Coveralls", "Sweatshirt", "Cardigan", "Poncho", _
                 "Hooded Wrap", "Leotard", "Bodysuit", "Bike Shirt", "Formal Vest", _
                 "Banded Tank", "Casual"
                Call EnableBackTorsoDarts(False)
            Case Else
                Call EnableBackTorsoDarts(True)
        End Select
    End Sub
    ''' <summary>
    ''' Enables or disables the three front torso dart count buttons. The upper and lower dart
    ''' length combos stay off for FDarts 1, 2 and 3 whatever bEnabled is. For other options they
    ''' follow bEnabled.
    ''' </summary>
    Friend Sub EnableFrontTorsoDarts(ByVal bEnabled As Boolean)
        Try
            FTorsoDartBtns(0).Enabled = bEnabled
            FTorsoDartBtns(1).Enabled = bEnabled
            FTorsoDartBtns(2).Enabled = bEnabled
            Select Case udtStyle.FDarts
                Case 1, 2, 3
                    cmbFLDartLength.Enabled = False
                    cmbFUDartLength.Enabled = False
                Case Else
                    cmbFLDartLength.Enabled = bEnabled
                    cmbFUDartLength.Enabled = bEnabled
            End Select
            ''''''''''''''''''''''''''''''''''''
            ''following lines of code added on 8/19/2014
            ''to reset front torso darts when allowed to be disabled for this style
            ''''''''''''''''''''''''''''''''''''
            If bEnabled = False And gbLoadStyle = False Then
                If udtStyle.NumFTorsoDarts <> 0 Then
                    FTorsoDartBtns(0).Checked = True
                    udtStyle.NumFTorsoDarts = 0
                End If
            End If
        Catch excep As Exception
            Dim strMsg As String
            strMsg = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strMsg, excep)
        End Try
    End Sub
    ''' <summary>
    ''' The back version keeps the length combos off for BDarts 5, 6 and 8, and uses the same
    ''' reset-to-0 rule as the front.
    ''' </summary>
    Friend Sub EnableBackTorsoDarts(ByVal bEnabled As Boolean)
        Try
            BTorsoDartBtns(0).Enabled = bEnabled
            BTorsoDartBtns(1).Enabled = bEnabled
            BTorsoDartBtns(2).Enabled = bEnabled
            Select Case udtStyle.BDarts
                Case 5, 6, 8
                    cmbBLDartLength.Enabled = False
                    cmbBUDartLength.Enabled = False
                Case Else
                    cmbBLDartLength.Enabled = bEnabled
                    cmbBUDartLength.Enabled = bEnabled
            End Select
            ''''''''''''''''''''''''''''''''''''
            ''following lines of code added on 8/19/2014
            ''to reset back torso darts when allowed to be disabled for this style
            ''''''''''''''''''''''''''''''''''''
            If bEnabled = False And gbLoadStyle = False Then
                If udtStyle.NumBTorsoDarts <> 0 Then
                    BTorsoDartBtns(0).Checked = True
                    udtStyle.NumBTorsoDarts = 0
                End If
            End If
        Catch excep As Exception
            Dim strMsg As String
            strMsg = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strMsg, excep)
        End Try
    End Sub
    ''' <summary>
    ''' When waist plus ease is greater than hip plus ease, front waist darts are forced off
    ''' whatever the caller passed, and the count drops to 0. Example: waist 34 + ease 2 = 36
    ''' against hip 33 + ease 2 = 35 triggers this. Equal totals do not trigger it, because the test
    ''' is strict. Every control is checked for Nothing first, so the routine can run when these
    ''' controls have not been created.
    ''' </summary>
    Friend Sub EnableFrontWaistDarts(ByVal bEnabled As Boolean)
        Try
            If udtMeas.WaistCir + udtSetting.WaistEase > udtMeas.HipCir + udtSetting.HipEase Then
                bEnabled = False
                udtStyle.NumFWaistDarts = 0
                If FWaistDartBtns(udtStyle.NumFWaistDarts) IsNot Nothing Then FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
            End If
            If FWaistDartBtns(0) IsNot Nothing Then FWaistDartBtns(0).Enabled = bEnabled
            If FWaistDartBtns(1) IsNot Nothing Then FWaistDartBtns(1).Enabled = bEnabled
            If FWaistDartBtns(2) IsNot Nothing Then FWaistDartBtns(2).Enabled = bEnabled
            If FWaistDartBtns(3) IsNot Nothing Then FWaistDartBtns(3).Enabled = bEnabled
            If cmbFLDartLength IsNot Nothing Then cmbFLDartLength.Enabled = bEnabled
            If cmbFDartPosition IsNot Nothing Then cmbFDartPosition.Enabled = bEnabled
        Catch excep As Exception
            Dim strMsg As String
            strMsg = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strMsg, excep)
        End Try
    End Sub
    ''' <summary>
    ''' The same waist-over-hip test as the front. Here it also sets WaistFit to 3 and checks
    ''' WaistFitBtns(3). It zeroes NumBWaistDarts but checks no back waist dart button.
    ''' </summary>
    Friend Sub EnableBackWaistDarts(ByVal bEnabled As Boolean)
        Try
            If udtMeas.WaistCir + udtSetting.WaistEase > udtMeas.HipCir + udtSetting.HipEase Then
                bEnabled = False
                udtStyle.NumBWaistDarts = 0
                udtStyle.WaistFit = 3
                If WaistFitBtns(3) IsNot Nothing Then WaistFitBtns(3).Checked = True
            End If
            If BWaistDartBtns(0) IsNot Nothing Then BWaistDartBtns(0).Enabled = bEnabled
            If BWaistDartBtns(1) IsNot Nothing Then BWaistDartBtns(1).Enabled = bEnabled
            If BWaistDartBtns(2) IsNot Nothing Then BWaistDartBtns(2).Enabled = bEnabled
            If BWaistDartBtns(3) IsNot Nothing Then BWaistDartBtns(3).Enabled = bEnabled
            If cmbBLDartLength IsNot Nothing Then cmbBLDartLength.Enabled = bEnabled
            If cmbBDartPosition IsNot Nothing Then cmbBDartPosition.Enabled = bEnabled
        Catch excep As Exception
            Dim strMsg As String
            strMsg = Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strMsg, excep)
        End Try
    End Sub
End Module
