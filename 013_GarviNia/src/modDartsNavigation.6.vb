' Enables and disables the front and back dart controls on the style form and keeps the style
' record (udtStyle, udtStyleText) in step with them. The torso-dart methods take an enabled flag
' and a suggested dart count. Garment length, dart style, belting and a strapless upper style then
' override the buttons and the count in that order, so later rules win. Unless a saved style is
' loading (gbLoadStyle), the final count is stored and its radio button checked, and some garment
' types copy it to the waist-dart count. Pleat checkboxes and dart-length combos are then set from
' that count, and errors go to the module's error handlers with the method name.
Partial Module modDartsNavigation

#Region "Darts In Torso and Waist"
    ''' <summary>
    ''' Works out how many front torso darts are allowed and selected. Each rule below can override
    ''' the ones before it. For example, with ULength 2, FDarts 13 and a "Strapless" style, the
    ''' length rule sets 1, the dart-style rule sets 2 and the strapless rule sets 1 again, so only
    ''' buttons 1 and 2 stay enabled and one dart is stored.
    ''' </summary>
    Friend Sub EnableFrontTorsoDarts(ByVal bEnabled As Boolean, ByVal iSelected As Integer)
        Try
            FTorsoDartBtns(0).Enabled = bEnabled
            FTorsoDartBtns(1).Enabled = bEnabled
            FTorsoDartBtns(2).Enabled = bEnabled
            FTorsoDartBtns(3).Enabled = bEnabled
            FTorsoDartBtns(4).Enabled = bEnabled
            ' Length rules run only for interactive changes, so loading a saved style cannot
            ' disturb its stored selection.
            If gbLoadStyle = False Then
                Select Case udtStyle.ULength
                    Case 3 'Urom length = rom 3, Top
                        FTorsoDartBtns(0).Enabled = False
                        FTorsoDartBtns(1).Enabled = False
                        FTorsoDartBtns(2).Enabled = False
                        FTorsoDartBtns(3).Enabled = False
                        FTorsoDartBtns(4).Enabled = False
                    Case 2 'Wil - length = rom 2, Etage
                        FTorsoDartBtns(0).Enabled = False
                        FTorsoDartBtns(1).Enabled = False
                        FTorsoDartBtns(2).Enabled = False
                        FTorsoDartBtns(3).Enabled = False
                        FTorsoDartBtns(4).Enabled = False
                        ' Etage length locks the buttons but still forces one dart; Top length
                        ' (case 3) locks them and keeps the caller's count.
                        iSelected = 1
                End Select
            End If
            Select Case udtStyle.FDarts
                Case 11 'no darts 1
                    iSelected = 0
                Case 10 'one dart
                    FTorsoDartBtns(0).Enabled = True
                    FTorsoDartBtns(1).Enabled = True
                    iSelected = 1
                ' Dart style 13 locks every button and fixes the count at 1 for a Top length,
                ' otherwise 2.
                Case 13 'French cut was an option get rid of it
                    FTorsoDartBtns(0).Enabled = False
                    FTorsoDartBtns(1).Enabled = False
                    FTorsoDartBtns(2).Enabled = False
                    FTorsoDartBtns(3).Enabled = False
                    FTorsoDartBtns(4).Enabled = False
                    If udtStyle.ULength = 3 Then 'urom length = rom 3, Top
                        iSelected = 1
                    Else
                        iSelected = 2
                    End If
            End Select
            ' A belted front limits the choice to buttons 0 and 1 and selects one dart, even after
            ' a dart-style rule has set the count to 2.
            If udtStyle.BeltedFront = True Then
                FTorsoDartBtns(2).Enabled = False
                FTorsoDartBtns(3).Enabled = False
                FTorsoDartBtns(4).Enabled = False
                iSelected = 1
            End If
            ' A strapless upper style overrides all earlier rules: only buttons 1 and 2 are
            ' enabled, and one dart is selected.
            Select Case udtStyleText.UStyle
                Case "Strapless"
                    FTorsoDartBtns(0).Enabled = False
                    FTorsoDartBtns(1).Enabled = True
                    FTorsoDartBtns(2).Enabled = True
                    FTorsoDartBtns(3).Enabled = False
                    FTorsoDartBtns(4).Enabled = False
                    iSelected = 1
            End Select
            ' iSelected is used as an index into the five buttons, so it must end up between 0 and
            ' 4. Any other value raises an exception that the Catch handles, and the waist and
            ' pleat steps below are then skipped. While loading, the stored count is kept instead.
            If gbLoadStyle = False Then
                udtStyle.NumFTorsoDarts = iSelected
                FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            End If
            ' For garment types 2, 4 and 7, and for types 3 and 5 at lengths 0, 3 or 4, the
            ' waist-dart count follows the torso count. Other combinations keep their own waist
            ' count.
            Select Case giGarmentType
                Case 2, 4, 7 'Dress, Gown, Liningd
                    udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                Case 3, 5 'Skirt, Pant
                    Select Case udtStyle.ULength
                        Case 0, 3, 4 'Skirt, Top
                            udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                    End Select
            End Select

            Dim i As Integer = 0
            i = udtStyle.FDarts
            ' For dart styles 8, 9 and 12 to 15, the dart-length combos stay enabled whatever
            ' bEnabled is. For any other style, they follow bEnabled.
            Select Case i
                Case 8, 9, 12, 13, 14, 15
                    i = udtStyle.NumFTorsoDarts
                    Select Case i
                        ' Pleats need at least two darts, so with zero or one dart the option is
                        ' cleared in both the record and the checkbox.
                        Case 0, 1
                            udtStyle.FWaistPleats = False
                            chkFWaistPleats.Enabled = False
                            chkFWaistPleats.Checked = False
                        Case Else 'Case 2, 3, 4, 5
                            chkFWaistPleats.Enabled = bEnabled
                    End Select
                    cmbFLDartLength.Enabled = True
                    cmbFUDartLength.Enabled = True
                ' These are the same pleat rules as above; only the handling of the length combos
                ' differs.
                Case Else 'Case 10, 11
                    cmbFLDartLength.Enabled = bEnabled
                    cmbFUDartLength.Enabled = bEnabled
                    i = udtStyle.NumFTorsoDarts
                    Select Case i
                        Case 0, 1
                            udtStyle.FWaistpleats = False
                            chkFWaistPleats.Enabled = False
                            chkFWaistPleats.Checked = False
                        Case Else 'Case 2, 3, 4, 5
                            chkFWaistPleats.Enabled = bEnabled
                    End Select
            End Select
        Catch ex As Exception
            Dim st As String = CStr(System.Reflection.MethodBase.GetCurrentMethod().Name)
            GeneralError(st, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of EnableFrontTorsoDarts, with the same override order. The no-dart and
    ''' one-dart cases are still decided by the front dart style (FDarts), and the locked case comes
    ''' from BDarts 8.
    ''' </summary>
    Friend Sub EnableBackTorsoDarts(ByVal bEnabled As Boolean, ByVal iSelected As Integer)
        Try
            BTorsoDartBtns(0).Enabled = bEnabled
            BTorsoDartBtns(1).Enabled = bEnabled
            BTorsoDartBtns(2).Enabled = bEnabled
            BTorsoDartBtns(3).Enabled = bEnabled
            BTorsoDartBtns(4).Enabled = bEnabled
            chkBWaistPleats.Enabled = bEnabled
            ' Disabling the back darts interactively also clears back waist pleats. While a style
            ' is loading, the saved pleat setting is left alone.
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.BWaistpleats = False
                chkBWaistPleats.Checked = False
            End If
            If gbLoadStyle = False Then
                Select Case udtStyle.ULength
                    Case 3 'Urom length = 4, Top
                        BTorsoDartBtns(0).Enabled = False
                        BTorsoDartBtns(1).Enabled = False
                        BTorsoDartBtns(2).Enabled = False
                        BTorsoDartBtns(3).Enabled = False
                        BTorsoDartBtns(4).Enabled = False
                    Case 2 'Wil - length = rom 2, Etage
                        BTorsoDartBtns(0).Enabled = False
                        BTorsoDartBtns(1).Enabled = False
                        BTorsoDartBtns(2).Enabled = False
                        BTorsoDartBtns(3).Enabled = False
                        BTorsoDartBtns(4).Enabled = False
                        iSelected = 1
                End Select
            End If
            ' The front dart style field drives these cases here as well, so a front "no darts"
            ' choice sets the back count to 0 too.
            Select Case udtStyle.FDarts
                Case 11 'no darts
                    iSelected = 0
                Case 10 'one dart
                    BTorsoDartBtns(0).Enabled = True
                    BTorsoDartBtns(1).Enabled = True
                    iSelected = 1
            End Select
            ' Back dart style 8 locks every button and fixes the count at 1 for a Top length,
            ' otherwise 2.
            Select Case udtStyle.BDarts
                Case 8
                    BTorsoDartBtns(0).Enabled = False
                    BTorsoDartBtns(1).Enabled = False
                    BTorsoDartBtns(2).Enabled = False
                    BTorsoDartBtns(3).Enabled = False
                    BTorsoDartBtns(4).Enabled = False
                    If udtStyle.ULength = 3 Then 'urom length = rom 3, Top
                        iSelected = 1
                    Else
                        iSelected = 2
                    End If
            End Select
            If udtStyle.BeltedBack = True Then
                BTorsoDartBtns(2).Enabled = False
                BTorsoDartBtns(3).Enabled = False
                BTorsoDartBtns(4).Enabled = False
                iSelected = 1
            End If
            Select Case udtStyleText.UStyle
                Case "Strapless"
                    BTorsoDartBtns(0).Enabled = False
                    BTorsoDartBtns(1).Enabled = True
                    BTorsoDartBtns(2).Enabled = True
                    BTorsoDartBtns(3).Enabled = False
                    BTorsoDartBtns(4).Enabled = False
                    iSelected = 1
            End Select
            If gbLoadStyle = False Then
                udtStyle.NumBTorsoDarts = iSelected
                ' Same 0 to 4 index rule as on the front: an out-of-range count raises an
                ' exception and the Catch skips the remaining steps.
                BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
            End If
            Select Case giGarmentType
                Case 2, 4, 7 'Dress, Gown, Liningd
                    udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts
                Case 3, 5 'Skirt, Pant
                    Select Case udtStyle.ULength
                        Case 0, 3, 4 'Skirt, Top
                            udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts
                    End Select
            End Select

            Dim i As Integer = 0
            i = udtStyle.BDarts
            ' For back dart styles 5 to 8, the dart-length combos are always enabled. For any
            ' other style, they follow bEnabled.
            Select Case i
                Case 5, 6, 7, 8
                    i = udtStyle.NumBTorsoDarts
                    Select Case i
                        Case 0, 1
                            udtStyle.BWaistpleats = False
                            chkBWaistPleats.Enabled = False
                            chkBWaistPleats.Checked = False
                        Case Else 'Case 2, 3, 4, 5
                            chkBWaistPleats.Enabled = bEnabled
                    End Select
                    cmbBLDartLength.Enabled = True
                    cmbBUDartLength.Enabled = True
                Case Else 'Case 4, 9
                    cmbBLDartLength.Enabled = bEnabled
                    cmbBUDartLength.Enabled = bEnabled
                    i = udtStyle.NumBTorsoDarts
                    Select Case i
                        Case 0, 1
                            udtStyle.BWaistpleats = False
                            chkBWaistPleats.Enabled = False
                            chkBWaistPleats.Checked = False
                        Case Else 'Case 2, 3, 4, 5
                            chkBWaistPleats.Enabled = bEnabled
                    End Select
            End Select
        Catch ex As Exception
            Dim st As String = CStr(System.Reflection.MethodBase.GetCurrentMethod().Name)
            GeneralError(st, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Toggles the front waist-dart count buttons, the lower dart-length combo and the
    ''' dart-position combo. Each control is checked for Nothing first, so the method can run before
    ''' all controls exist. Errors go to GeneralErrorNoDialog instead of GeneralError.
    ''' </summary>
    Friend Sub EnableUpperFrontWaistDarts(ByVal bEnabled As Boolean)
        Try 'Dart Styles and Placement settings for Waist Darts
            If FWaistDartBtns(0) IsNot Nothing Then FWaistDartBtns(0).Enabled = bEnabled
            If FWaistDartBtns(1) IsNot Nothing Then FWaistDartBtns(1).Enabled = bEnabled
            If FWaistDartBtns(2) IsNot Nothing Then FWaistDartBtns(2).Enabled = bEnabled
            If FWaistDartBtns(3) IsNot Nothing Then FWaistDartBtns(3).Enabled = bEnabled
            If FWaistDartBtns(4) IsNot Nothing Then FWaistDartBtns(4).Enabled = bEnabled
            If cmbFLDartLength IsNot Nothing Then cmbFLDartLength.Enabled = bEnabled
            If cmbFDartPosition IsNot Nothing Then cmbFDartPosition.Enabled = bEnabled
            ' When disabling for a Top length (ULength 3), the front waist-dart count is forced to
            ' one and button 1 is checked. This runs even while a style is loading.
            If bEnabled = False And udtStyle.ULength = 3 Then
                udtStyle.NumFWaistDarts = 1
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
            End If
        Catch ex As Exception
            Dim st As String = CStr(System.Reflection.MethodBase.GetCurrentMethod().Name)
            GeneralErrorNoDialog(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back counterpart of EnableUpperFrontWaistDarts, with the same Nothing checks and Top-length
    ''' reset.
    ''' </summary>
    Friend Sub EnableUpperBackWaistDarts(ByVal bEnabled As Boolean)
        Try 'Dart Styles and Placement settings for Waist Darts
            If BWaistDartBtns(0) IsNot Nothing Then BWaistDartBtns(0).Enabled = bEnabled
            If BWaistDartBtns(1) IsNot Nothing Then BWaistDartBtns(1).Enabled = bEnabled
            If BWaistDartBtns(2) IsNot Nothing Then BWaistDartBtns(2).Enabled = bEnabled
            If BWaistDartBtns(3) IsNot Nothing Then BWaistDartBtns(3).Enabled = bEnabled
            If BWaistDartBtns(4) IsNot Nothing Then BWaistDartBtns(4).Enabled = bEnabled
            If cmbBLDartLength IsNot Nothing Then cmbBLDartLength.Enabled = bEnabled
            If cmbBDartPosition IsNot Nothing Then cmbBDartPosition.Enabled = bEnabled
            If bEnabled = False And udtStyle.ULength = 3 Then
                udtStyle.NumBWaistDarts = 1
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            End If
        Catch ex As Exception
            Dim st As String = CStr(System.Reflection.MethodBase.GetCurrentMethod().Name)
            GeneralErrorNoDialog(st, ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Toggles the three front dart-shape buttons. On an interactive disable, the shape is reset to
    ''' the first option, code 0 with the text "Straight", so the numeric and text records stay in
    ''' agreement.
    ''' </summary>
    Friend Sub EnableFrontDartShapes(ByVal bEnabled As Boolean)
        Try
            FDartStyleBtns(0).Enabled = bEnabled
            FDartStyleBtns(1).Enabled = bEnabled
            FDartStyleBtns(2).Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then
                FDartStyleBtns(0).Checked = True
                udtStyle.FDartShape = 0
                udtStyleText.FDartShape = "Straight"
            End If
        Catch ex As Exception
            Dim st As String = CStr(System.Reflection.MethodBase.GetCurrentMethod().Name)
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back counterpart of EnableFrontDartShapes; on an interactive disable it resets the back
    ''' shape to 0 and "Straight".
    ''' </summary>
    Friend Sub EnableBackDartShapes(ByVal bEnabled As Boolean)
        Try
            BDartStyleBtns(0).Enabled = bEnabled
            BDartStyleBtns(1).Enabled = bEnabled
            BDartStyleBtns(2).Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then
                BDartStyleBtns(0).Checked = True
                udtStyle.BDartShape = 0
                udtStyleText.BDartShape = "Straight"
            End If
        Catch ex As Exception
            Dim st As String = CStr(System.Reflection.MethodBase.GetCurrentMethod().Name)
            GeneralError(st, ex)
        End Try
    End Sub

End Module
