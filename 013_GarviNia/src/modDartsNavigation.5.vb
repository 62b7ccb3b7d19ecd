' Adjusts which front and back dart buttons and related combo boxes the user may click. It starts
' from a caller-supplied enable flag, then narrows it by the collection, necklines, garment type,
' upper length and style text held in the shared udtStyle and udtStyleText records. Each method
' first applies a broad enable or disable, then later blocks switch individual buttons off (and in
' a few branches back on), so the last assignment to a button wins and the order of the blocks
' matters. When a restriction removes the button for the dart option currently stored in the
' style, the matching reset routine is called so the style does not keep an option the user can no
' longer pick. Both methods do nothing for the "PMB05" collection, and any exception is handed to
' GeneralError with the method name.
Partial Module modDartsNavigation
    ''' <summary> 
    ''' Enables/disables the front dart buttons along with the dart frame
    ''' based on the state of the Front Neckline.
    ''' </summary> 
    Friend Sub EnableFrontDarts(ByVal bEnabled As Boolean)
        ' Returns before any control is touched, so for the "PMB05" collection every front button
        ' keeps whatever state it already had.
        If udtStyle.CollectionName = "PMB05" Then Exit Sub
        Try
            ' Start by giving every front dart button the caller's state; the rules below only
            ' override individual entries. Index 17 is never set by this method, so it keeps its
            ' current state.
            UFDartBtns(0).Enabled = bEnabled
            UFDartBtns(1).Enabled = bEnabled
            UFDartBtns(16).Enabled = bEnabled
            UFDartBtns(2).Enabled = bEnabled
            UFDartBtns(3).Enabled = bEnabled
            UFDartBtns(4).Enabled = bEnabled
            UFDartBtns(5).Enabled = bEnabled
            UFDartBtns(6).Enabled = bEnabled
            UFDartBtns(7).Enabled = bEnabled
            UFDartBtns(8).Enabled = bEnabled
            UFDartBtns(9).Enabled = bEnabled
            UFDartBtns(12).Enabled = bEnabled
            UFDartBtns(13).Enabled = bEnabled
            UFDartBtns(10).Enabled = bEnabled
            UFDartBtns(11).Enabled = bEnabled
            UFDartBtns(14).Enabled = bEnabled
            UFDartBtns(15).Enabled = bEnabled
            UFDartBtns(18).Enabled = bEnabled
            ' Skipped while gbLoadStyle is set, so a style being loaded keeps its stored dart
            ' choice here. FDarts 3 is always reset; FDarts 6 is reset only when gbSetFrontNeck is
            ' set and FNeckline is neither 1 nor 2 (e.g. FNeckline 5 resets it, FNeckline 2 keeps
            ' it).
            If Not gbLoadStyle Then
                Select Case udtStyle.FDarts
                    Case 6
                        If gbSetFrontNeck Then
                            If Not (udtStyle.FNeckline = 1) And Not (udtStyle.FNeckline = 2) Then
                                Call ResetFrontDartOption()
                            End If
                        End If
                    Case 3
                        Call ResetFrontDartOption()
                End Select
            End If
            ' The five dart adjustment combo boxes follow FDarts alone, not bEnabled: FDarts 0
            ' disables them all, and any other value enables them even when the caller passed
            ' False.
            Select Case udtStyle.FDarts
                Case 0
                    cmbDartOverride.Enabled = False
                    cmbBustCupAdj.Enabled = False
                    cmbDartPtHorz.Enabled = False
                    cmbDartPtVert.Enabled = False
                    cmbShoulderDartPos.Enabled = False
                Case Else
                    cmbDartOverride.Enabled = True
                    cmbBustCupAdj.Enabled = True
                    cmbDartPtHorz.Enabled = True
                    cmbDartPtVert.Enabled = True
                    cmbShoulderDartPos.Enabled = True
            End Select
            ' FDarts 8 through 13 force the dart shapes off regardless of the flag; e.g. FDarts 9
            ' with bEnabled True still calls EnableFrontDartShapes(False). This call uses the
            ' caller's bEnabled, before the neckline block below may overwrite it.
            Select Case udtStyle.FDarts
                Case 8 To 13
                    Call EnableFrontDartShapes(False)
                Case Else
                    Call EnableFrontDartShapes(bEnabled)
            End Select
            ' Runs after the blanket enable, so button 10 stays off for the "Sleeveless" style
            ' whatever bEnabled was.
            If udtStyleText.UStyle = "Sleeveless" Then
                UFDartBtns(10).Enabled = False
            End If
            ' Only garment types 3 and 5 restrict buttons by upper length, and ULength values
            ' other than 0 to 3 leave the buttons as set above. In each length branch the FDarts
            ' values checked mirror most of the indices just disabled, so a stored selection whose
            ' button was removed is reset.
            Select Case giGarmentType
                Case 3, 5
                    Select Case udtStyle.ULength
                        Case 0
                            UFDartBtns(10).Enabled = False
                            UFDartBtns(14).Enabled = False
                            UFDartBtns(15).Enabled = False
                            UFDartBtns(18).Enabled = False
                            UFDartBtns(11).Enabled = False
                            UFDartBtns(13).Enabled = False
                            UFDartBtns(16).Enabled = False
                            ' Example: garment type 3, ULength 0, FDarts 14 disables button 14
                            ' above and, since 14 is listed, resets the option.
                            Select Case udtStyle.FDarts
                                Case 10, 11, 13,
                                    14, 15, _
                                    18
                                    Call ResetFrontDartOption()
                            End Select
                        Case 1
                            UFDartBtns(16).Enabled = False
                        ' Example: ULength 2 with FDarts 3 disables button 3 and, since 3 is
                        ' listed, resets the option; buttons 1, 4 to 9 and 11 to 13 keep their
                        ' earlier state.
                        Case 2
                            UFDartBtns(0).Enabled = False
                            UFDartBtns(3).Enabled = False
                            UFDartBtns(2).Enabled = False
                            UFDartBtns(10).Enabled = False
                            UFDartBtns(14).Enabled = False
                            UFDartBtns(15).Enabled = False
                            UFDartBtns(18).Enabled = False
                            UFDartBtns(16).Enabled = False
                            Select Case udtStyle.FDarts
                                Case 0, 2, 3,
                                    10, 14,
                                    15, 18
                                    Call ResetFrontDartOption()
                            End Select
                        Case 3
                            UFDartBtns(0).Enabled = False
                            UFDartBtns(2).Enabled = False
                            UFDartBtns(10).Enabled = False
                            UFDartBtns(14).Enabled = False
                            UFDartBtns(15).Enabled = False
                            UFDartBtns(18).Enabled = False
                            UFDartBtns(16).Enabled = False
                            Select Case udtStyle.FDarts
                                Case 0, 2, 10,
                                    14, 15, 18
                                    Call ResetFrontDartOption()
                            End Select
                    End Select
            End Select
            ' The neckline rules come last, so they override both the blanket enable and the
            ' length rules. Setting bEnabled in a branch changes only the assignments that follow
            ' inside that branch, since the shape call above has already used the caller's value.
            Select Case udtStyle.FNeckline
                Case 23
                    bEnabled = False
                    UFDartBtns(4).Enabled = False
                    UFDartBtns(6).Enabled = False
                    UFDartBtns(8).Enabled = False
                    UFDartBtns(9).Enabled = False
                    UFDartBtns(12).Enabled = False
                    UFDartBtns(13).Enabled = False
                    UFDartBtns(10).Enabled = False
                    Select Case udtStyle.FDarts
                        Case 4
                            Call ResetFrontDartOption()
                        Case 6
                            Call ResetFrontDartOption()
                        Case 8
                            Call ResetFrontDartOption()
                        Case 9
                            Call ResetFrontDartOption()
                        Case 10
                            Call ResetFrontDartOption()
                        Case 12
                            Call ResetFrontDartOption()
                        Case 13
                            Call ResetFrontDartOption()
                    End Select
                ' Like neckline 23, except button 9 is switched back on for every style other than
                ' "Sundress" and "Strapless", which re-enables it even if an earlier rule turned
                ' it off.
                Case 22
                    bEnabled = False
                    UFDartBtns(4).Enabled = False
                    UFDartBtns(6).Enabled = False
                    UFDartBtns(8).Enabled = False
                    Select Case udtStyleText.UStyle
                        Case "Sundress", "Strapless"
                        Case Else
                            UFDartBtns(9).Enabled = True
                    End Select
                    UFDartBtns(12).Enabled = False
                    UFDartBtns(13).Enabled = False
                    UFDartBtns(10).Enabled = False
                    Select Case udtStyle.FDarts
                        Case 4
                            Call ResetFrontDartOption()
                        Case 6
                            Call ResetFrontDartOption()
                        Case 8
                            Call ResetFrontDartOption()
                        Case 9
                            Call ResetFrontDartOption()
                        Case 10
                            Call ResetFrontDartOption()
                        Case 12
                            Call ResetFrontDartOption()
                        Case 13
                            Call ResetFrontDartOption()
                    End Select
                ' bEnabled is forced to False so the assignments below disable buttons 6, 7 and 12
                ' whatever the caller passed.
                Case 13, 14
                    bEnabled = False
                    UFDartBtns(6).Enabled = bEnabled
                    UFDartBtns(7).Enabled = bEnabled
                    UFDartBtns(12).Enabled = bEnabled
                    Select Case udtStyle.FDarts
                        Case 6
                            Call ResetFrontDartOption()
                        Case 7
                            Call ResetFrontDartOption()
                        Case 12
                            Call ResetFrontDartOption()
                    End Select
                ' Disables every front button except 0, 1, 2 and 5, which keep their earlier
                ' state, and resets the dart option unconditionally rather than only for the
                ' removed indices.
                Case 8
                    bEnabled = False
                    UFDartBtns(16).Enabled = bEnabled
                    UFDartBtns(3).Enabled = bEnabled
                    UFDartBtns(4).Enabled = bEnabled
                    UFDartBtns(6).Enabled = bEnabled
                    UFDartBtns(7).Enabled = bEnabled
                    UFDartBtns(8).Enabled = bEnabled
                    UFDartBtns(9).Enabled = bEnabled
                    UFDartBtns(12).Enabled = bEnabled
                    UFDartBtns(13).Enabled = bEnabled
                    UFDartBtns(10).Enabled = bEnabled
                    UFDartBtns(11).Enabled = bEnabled
                    UFDartBtns(14).Enabled = bEnabled
                    UFDartBtns(15).Enabled = bEnabled
                    UFDartBtns(18).Enabled = bEnabled
                    Call ResetFrontDartOption()
                ' Disables every button set by the blanket enable and resets the option
                ' unconditionally.
                Case 20, 21
                    bEnabled = False
                    UFDartBtns(0).Enabled = bEnabled
                    UFDartBtns(1).Enabled = bEnabled
                    UFDartBtns(16).Enabled = bEnabled
                    UFDartBtns(2).Enabled = bEnabled
                    UFDartBtns(3).Enabled = bEnabled
                    UFDartBtns(4).Enabled = bEnabled
                    UFDartBtns(5).Enabled = bEnabled
                    UFDartBtns(6).Enabled = bEnabled
                    UFDartBtns(7).Enabled = bEnabled
                    UFDartBtns(8).Enabled = bEnabled
                    UFDartBtns(9).Enabled = bEnabled
                    UFDartBtns(12).Enabled = bEnabled
                    UFDartBtns(13).Enabled = bEnabled
                    UFDartBtns(10).Enabled = bEnabled
                    UFDartBtns(11).Enabled = bEnabled
                    UFDartBtns(14).Enabled = bEnabled
                    UFDartBtns(15).Enabled = bEnabled
                    UFDartBtns(18).Enabled = bEnabled
                    Call ResetFrontDartOption()
                ' Same result as necklines 20 and 21, except the option is reset before the
                ' buttons are disabled.
                Case 24, 25
                    Call ResetFrontDartOption()
                    bEnabled = False
                    UFDartBtns(0).Enabled = bEnabled
                    UFDartBtns(1).Enabled = bEnabled
                    UFDartBtns(16).Enabled = bEnabled
                    UFDartBtns(2).Enabled = bEnabled
                    UFDartBtns(3).Enabled = bEnabled
                    UFDartBtns(4).Enabled = bEnabled
                    UFDartBtns(5).Enabled = bEnabled
                    UFDartBtns(6).Enabled = bEnabled
                    UFDartBtns(7).Enabled = bEnabled
                    UFDartBtns(8).Enabled = bEnabled
                    UFDartBtns(9).Enabled = bEnabled
                    UFDartBtns(12).Enabled = bEnabled
                    UFDartBtns(13).Enabled = bEnabled
                    UFDartBtns(10).Enabled = bEnabled
                    UFDartBtns(11).Enabled = bEnabled
                    UFDartBtns(14).Enabled = bEnabled
                    UFDartBtns(15).Enabled = bEnabled
                    UFDartBtns(18).Enabled = bEnabled
                ' Button 3 is disabled only for garment types 2, 4 and 7; the other disabled
                ' buttons and the reset list apply to every garment type.
                Case 29
                    Select Case giGarmentType
                        Case 2, 4, 7
                            UFDartBtns(3).Enabled = False
                    End Select
                    UFDartBtns(7).Enabled = False
                    UFDartBtns(6).Enabled = False
                    UFDartBtns(12).Enabled = False
                    UFDartBtns(10).Enabled = False
                    UFDartBtns(11).Enabled = False
                    UFDartBtns(13).Enabled = False
                    Select Case udtStyle.FDarts
                        Case 3, 6, 7,
                            10, 11, 12,
                            13
                            Call ResetFrontDartOption()
                    End Select
                ' Only buttons 6, 7 and 12 are removed, and the option is reset only when FDarts
                ' is one of those same values.
                Case 7, 15, 30
                    UFDartBtns(7).Enabled = False
                    UFDartBtns(6).Enabled = False
                    UFDartBtns(12).Enabled = False
                    Select Case udtStyle.FDarts
                        Case 6, 7, 12
                            Call ResetFrontDartOption()
                    End Select
            End Select
        Catch ex As Exception
            ' The exception aborts the remaining assignments, so buttons after the failing line
            ' keep their previous state.
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary> 
    ''' Enables/disables the back dart buttons along with the dart frame
    ''' based on the state of the Front Neckline.
    ''' </summary> 
    Friend Sub EnableBackDarts(ByVal bEnabled As Boolean)
        ' Same early exit as the front method, leaving all back controls unchanged for "PMB05".
        If udtStyle.CollectionName = "PMB05" Then Exit Sub
        Try
            ' The back buttons are chosen by the front neckline first; only the Case Else branch
            ' applies the caller's flag to all ten back buttons and the two back combo boxes.
            Select Case udtStyle.FNeckline
                ' Neckline 22 enables button 0 (and 6 unless the style is "Sundress") even when
                ' the caller passed False. The reset decision here reads BNeckline, not BDarts:
                ' back necklines 0 and 6 keep the option, any other value resets it.
                Case 22
                    UBDartBtns(1).Enabled = False
                    UBDartBtns(2).Enabled = False
                    UBDartBtns(3).Enabled = False
                    UBDartBtns(4).Enabled = False
                    UBDartBtns(9).Enabled = False
                    UBDartBtns(5).Enabled = False
                    UBDartBtns(7).Enabled = False
                    UBDartBtns(8).Enabled = False
                    UBDartBtns(0).Enabled = True
                    Select Case udtStyleText.UStyle
                        Case "Sundress"
                        Case Else
                            UBDartBtns(6).Enabled = True
                    End Select
                    Select Case udtStyle.BNeckline
                        Case 0, 6
                        Case Else
                            Call ResetBackDartOption()
                    End Select
                ' bEnabled ends this branch as True, so EnableBackDartShapes below gets True
                ' unless BDarts is 5 to 8. Buttons 1 to 4 and 9 go off, and the option is reset
                ' when BDarts names one of them.
                Case 4, 17, 19, _
                33
                    bEnabled = False
                    UBDartBtns(1).Enabled = False
                    UBDartBtns(2).Enabled = False
                    UBDartBtns(3).Enabled = False
                    UBDartBtns(4).Enabled = False
                    UBDartBtns(9).Enabled = False
                    bEnabled = True
                    UBDartBtns(0).Enabled = bEnabled
                    UBDartBtns(5).Enabled = bEnabled
                    UBDartBtns(6).Enabled = bEnabled
                    UBDartBtns(7).Enabled = bEnabled
                    UBDartBtns(8).Enabled = bEnabled
                    Select Case udtStyle.BDarts
                        Case 1, 2, 3, 4, 9
                            Call ResetBackDartOption()
                    End Select
                ' bEnabled is likewise left True here; buttons 1 to 4 and 7 are off, and a BDarts
                ' of 1 to 4 or 7 is reset.
                Case 7, 15, 20, 21
                    UBDartBtns(1).Enabled = False
                    UBDartBtns(2).Enabled = False
                    UBDartBtns(3).Enabled = False
                    UBDartBtns(4).Enabled = False
                    UBDartBtns(7).Enabled = False
                    bEnabled = True
                    UBDartBtns(0).Enabled = bEnabled
                    UBDartBtns(5).Enabled = bEnabled
                    UBDartBtns(6).Enabled = bEnabled
                    UBDartBtns(7).Enabled = False
                    UBDartBtns(8).Enabled = bEnabled
                    Select Case udtStyle.BDarts
                        Case 1, 2, 3, 4, 7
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
                    UBDartBtns(8).Enabled = bEnabled
                    UBDartBtns(9).Enabled = bEnabled
                    ' The combo boxes are disabled only when the flag is False outside style
                    ' loading; during a load they stay enabled even if bEnabled is False.
                    If bEnabled = False And gbLoadStyle = False Then
                        cmbBShoulderDartLen.Enabled = False
                        cmbBTorsoDartPosition.Enabled = False
                    Else
                        cmbBShoulderDartLen.Enabled = True
                        cmbBTorsoDartPosition.Enabled = True
                    End If
            End Select

            ' Unlike the front method, this runs after the neckline block, so it sees any bEnabled
            ' value a branch set; BDarts 5 to 8 forces the shapes off.
            Select Case udtStyle.BDarts
                Case 5 To 8
                    Call EnableBackDartShapes(False)
                Case Else
                    Call EnableBackDartShapes(bEnabled)
            End Select
            ' Applies after every front neckline branch above: unless the back neckline is 1,
            ' buttons 2, 4 and 7 are turned off. Example: BNeckline 3 with BDarts 4 disables
            ' button 4 and resets the option.
            If Not (udtStyle.BNeckline = 1) Then
                UBDartBtns(2).Enabled = False
                UBDartBtns(4).Enabled = False
                UBDartBtns(7).Enabled = False
                Select Case udtStyle.BDarts
                    Case 2, 4, 7
                        Call ResetBackDartOption()
                End Select
            End If
            ' Only garment type 5 with ULength 0 removes button 8, resetting the option if BDarts
            ' 8 was selected.
            Select Case giGarmentType
                Case 5
                    Select Case udtStyle.ULength
                        Case 0
                            UBDartBtns(8).Enabled = False
                            Select Case udtStyle.BDarts
                                Case 8
                                    Call ResetBackDartOption()
                            End Select
                    End Select
            End Select

        Catch ex As Exception
            ' Same handling as the front method; assignments after the failing line are skipped.
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

End Module
