' Reconciles the back dart option buttons (UBDartBtns) and the back dart length combos with the
' current style name, back neckline, garment type, length and yoke settings. Torso darts are
' handled first by EnableBackTorsoDartsByStyle. Each style branch then calls EnableBackDarts with
' True or False, switches individual buttons on or off by index, and calls ResetBackDartOption
' when the stored udtStyle.BDarts index is not one the branch allows. A second pass on
' udtStyle.BNeckline runs after every style branch and can disable more buttons. Any exception is
' passed to GeneralError with the method name.
Imports GarviNia.modErrorCodes
Imports GarviNia.modLIBGlobals

Partial Module modDartsNavigation
#Region "Enable Back Darts by Style"
    ''' <summary>If user selects a back dart that is not available for that design, automatically set to None.
    ''' If user selects a style that is unavailable, disable related control and revert to a valid selection</summary>
    ''' <remarks></remarks>
    Friend Sub EnableBackDartsByStyle()
        ' One Try covers every step, so an exception in any call skips all later steps and leaves
        ' the buttons part-way updated.
        Try
            ' Runs before the skirt dart Select; the Yoked branch below calls EnableBackTorsoDarts
            ' again, and those later calls decide the final torso dart state for that style.
            Call EnableBackTorsoDartsByStyle()
            'back skirt darts
            Select Case udtStyleText.UStyle
                Case "Classic", "Weskit", "Criss Cross", "Scarf Wrap"
                    ' For these four styles, back neckline 16 or 13 passes False; for example,
                    ' Classic with BNeckline 13 calls EnableBackDarts(False), and Classic with 20
                    ' calls EnableBackDarts(True).
                    Select Case udtStyle.BNeckline
                        Case 16, 13
                            Call EnableBackDarts(False)
                        Case Else
                            Call EnableBackDarts(True)
                    End Select
                Case "Princess"
                    Call EnableBackDarts(True)
                Case "Blazer"
                    Call EnableBackDarts(True)
                    ' Blazer keeps buttons 0 to 4 usable; a stored BDarts of 5 to 8 is reset and
                    ' any other value is kept.
                    UBDartBtns(5).Enabled = False
                    UBDartBtns(6).Enabled = False
                    UBDartBtns(7).Enabled = False
                    UBDartBtns(8).Enabled = False
                    Select Case udtStyle.BDarts
                        Case 5, 6, 7, 8
                            Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    End Select
                Case "Trench Coat", "Kimono Robe"
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption()
                Case "Tee Shirt"
                    ' With neckline 16 this branch never calls EnableBackDarts, so buttons other
                    ' than 1 to 4 keep their earlier state.
                    If udtStyle.BNeckline <> 16 Then Call EnableBackDarts(True)
                    UBDartBtns(1).Enabled = False
                    UBDartBtns(2).Enabled = False
                    UBDartBtns(3).Enabled = False
                    UBDartBtns(4).Enabled = False
                    Select Case udtStyle.BDarts
                        Case 1, 2, 3, 4
                            Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    End Select
                Case "Sleeveless"
                    ' Garment type 5 with ULength 0 or 3 also disables button 8, but BDarts 8 is
                    ' not in the reset list below, so a stored 8 is left as it is.
                    Select Case giGarmentType
                        Case 5
                            If udtStyle.BNeckline <> 16 Then Call EnableBackDarts(True)
                            Select Case udtStyle.ULength
                                Case 0, 3 'mini, long
                                    UBDartBtns(8).Enabled = False
                            End Select
                        Case Else
                            If udtStyle.BNeckline <> 16 Then Call EnableBackDarts(True)
                    End Select
                    UBDartBtns(1).Enabled = False
                    UBDartBtns(2).Enabled = False
                    UBDartBtns(3).Enabled = False
                    UBDartBtns(4).Enabled = False
                    UBDartBtns(9).Enabled = False
                    Select Case udtStyle.BDarts
                        Case 1, 2, 3, 4, 9
                            Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    End Select
                Case "Dress Shirt"
                    Call EnableBackDarts(False)
                    ' The group is switched off first, and then only 0, 5 and 6 are switched back
                    ' on. The empty Case at 73 keeps those three selections, and any other index
                    ' is reset.
                    UBDartBtns(0).Enabled = True
                    UBDartBtns(5).Enabled = True
                    UBDartBtns(6).Enabled = True
                    Select Case udtStyle.BDarts
                        Case 0, 5, 6
                        Case Else
                            Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    End Select
                Case "One Shoulder"
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    ' The model is forced to index 0 with the text None after the reset, and the
                    ' button at that same index is checked so that the stored value and the
                    ' checked button agree.
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "None"
                    UBDartBtns(udtStyle.BDarts).Checked = True
                Case "Tie Top", "Jumper", "Diamond Insets"
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                Case "Yoked"
                    ' BYoke False turns on both the back darts and the torso darts with the stored
                    ' count. BYoke True turns the back darts off, but the YokeSeam cases below
                    ' still turn the torso darts on for seams 4, 1, 2 and 5.
                    If Not udtStyle.BYoke Then
                        Call EnableBackDarts(True)
                        Call EnableBackTorsoDarts(True, udtStyle.NumBTorsoDarts)
                    Else
                        Call EnableBackDarts(False)
                    End If
                    Select Case udtStyle.YokeSeam
                        ' Seam 4 always resets the back dart option. Seam 1 re-enables only 0, 1
                        ' and 5 and keeps a stored index in that set. Seam 3 passes a count of 0
                        ' with False.
                        Case 4 'seam below dart.
                            Call EnableBackTorsoDarts(True, udtStyle.NumBTorsoDarts)
                            Call ResetBackDartOption()
                        Case 1 'waist
                            Call EnableBackTorsoDarts(True, udtStyle.NumBTorsoDarts)
                            UBDartBtns(0).Enabled = True
                            UBDartBtns(1).Enabled = True
                            UBDartBtns(5).Enabled = True
                            Select Case udtStyle.BDarts
                                Case 0, 1, 5
                                Case Else
                                    Call ResetBackDartOption()
                            End Select
                        Case 2 'empire
                            Call EnableBackTorsoDarts(True, udtStyle.NumBTorsoDarts)
                        Case 5 'seam above dart.
                            Call EnableBackTorsoDarts(True, udtStyle.NumBTorsoDarts)
                        Case 3 'none
                            Call EnableBackTorsoDarts(False, 0)
                    End Select
                    ' Or is evaluated on both indices; for example, FDarts 2 with BDarts 0 enables
                    ' the gathers combo, and FDarts 2 with BDarts 3 disables it.
                    If udtStyle.FDarts = 0 Or udtStyle.BDarts = 0 Then
                        cmbYokeGathers.Enabled = True
                    Else
                        cmbYokeGathers.Enabled = False
                    End If
                Case "Halter"
                    ' Halter allows only 0 and 5. For garment type 5 with ULength 3, button 5 is
                    ' disabled, but Case 0, 5 at 134 still keeps a stored 5.
                    Call EnableBackDarts(False)
                    UBDartBtns(0).Enabled = True
                    Select Case giGarmentType
                        Case 5
                            Select Case udtStyle.ULength
                                Case 3 'LONG
                                    UBDartBtns(5).Enabled = False
                                Case Else
                                    UBDartBtns(5).Enabled = True
                            End Select
                        Case Else
                            UBDartBtns(5).Enabled = True
                    End Select
                    Select Case udtStyle.BDarts
                        Case 0, 5
                        Case Else
                            Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    End Select
                Case "Sundress"
                    Call EnableBackDarts(False)
                    ' The reset happens before button 0 is re-enabled, so button 0 is the only one
                    ' this branch turns back on.
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    UBDartBtns(0).Enabled = True
                Case "Tank", "Casual", "Casual Shirt", "Straight Arm", "Bolero"
                    ' This branch and the ones down to 162 treat their styles alike: the flag is
                    ' False and the stored index is always reset.
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                Case "Tie Front", "Oversized Shirt"
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                Case "Caftan", "Bolero Vest"
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                Case "Peasant"
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                Case "Waistband", "Bustier", "Bib Top", "Yoked Swing"
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                Case "Cape", "Oversized", "Panel", "Jeans", "Shrug", "Overalls", "Coveralls", "Bias Cut Slip", "Hoodie", "Asymmetrical"
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                Case "Hooded Wrap", "Empire Sundress", "Camisole", "Empire Peasant", "Capelet", "Swing Cape", "Motorcycle", "Layered Cape", "Crossover Wrap", "Poncho", "Deco Cape", "Pleated Capelet", "Petal Capelet", "Wench Cape", "Evening Cloak", "Chemise"
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                Case "Box", "Slant Seam"
                    Call EnableBackDarts(True)
                    UBDartBtns(5).Enabled = False
                    UBDartBtns(6).Enabled = False
                    UBDartBtns(7).Enabled = False
                    UBDartBtns(8).Enabled = False
                    ' BDarts greater than 4 covers the disabled buttons 5 to 8 and anything
                    ' higher; for example, a stored 9 is also reset here even though button 9 is
                    ' not disabled.
                    If udtStyle.BDarts > 4 Then
                        Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    End If
                Case "Victorian"
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    ' Victorian additionally disables all three back dart length combos, not only
                    ' the option buttons.
                    cmbBShoulderDartLen.Enabled = False
                    cmbBLDartLength.Enabled = False
                    cmbBUDartLength.Enabled = False
                Case "Warm Up"
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                Case "Strapless"
                    Call EnableBackDarts(False)
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    cmbBShoulderDartLen.Enabled = False
                Case "Off Shoulder"
                    Call EnableBackDarts(False)
                    UBDartBtns(0).Enabled = True
                    UBDartBtns(6).Enabled = True
                    Select Case udtStyle.BDarts
                        Case 0, 6
                        Case Else
                            Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    End Select
                    cmbBShoulderDartLen.Enabled = False
                Case "Raglan"
                    ' Raglan calls EnableBackDarts(False) without a reset, so the stored BDarts
                    ' value is kept.
                    Call EnableBackDarts(False)
                Case "Classic Vest", "Pinafore Vest"
                    Call EnableBackDarts(False)
                    cmbBShoulderDartLen.Enabled = False
                    ' Both vest styles disable the front lower dart length combo as well as the
                    ' back ones.
                    cmbFLDartLength.Enabled = False
                    cmbBLDartLength.Enabled = False
                Case "Side Placket"
                    ' Side Placket, Swing and Tent apply the same rules as Box: darts go on unless
                    ' the neckline is 16, buttons 5 to 8 are disabled, and an index above 4 is
                    ' reset.
                    If udtStyle.BNeckline <> 16 Then Call EnableBackDarts(True)
                    UBDartBtns(5).Enabled = False
                    UBDartBtns(6).Enabled = False
                    UBDartBtns(7).Enabled = False
                    UBDartBtns(8).Enabled = False
                    If udtStyle.BDarts > 4 Then
                        Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    End If
                Case "Swing", "Tent"
                    If udtStyle.BNeckline <> 16 Then Call EnableBackDarts(True)
                    UBDartBtns(5).Enabled = False
                    UBDartBtns(6).Enabled = False
                    UBDartBtns(7).Enabled = False
                    UBDartBtns(8).Enabled = False
                    If udtStyle.BDarts > 4 Then
                        Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    End If
                Case "Dolman", "Kimono"
                    Call EnableBackDarts(False)
                    ' Dolman and Kimono allow only 0 and 5, the same pattern as Dolman at 224 to
                    ' 227: other indices are reset.
                    UBDartBtns(0).Enabled = True
                    UBDartBtns(5).Enabled = True
                    Select Case udtStyle.BDarts
                        Case 0, 5
                        Case Else
                            Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    End Select
                Case "Strapped"
                    Call EnableBackDarts(False)
                    UBDartBtns(0).Enabled = True
                    UBDartBtns(6).Enabled = True
                    ' The gbLoadStyle guard skips the reset while a saved design is being loaded,
                    ' so a loaded BDarts outside 0 and 6 survives until the next non-loading call.
                    If Not gbLoadStyle Then
                        'if we are loading a design, dart values should not be reset
                        'this is a problem for designs with multiple back darts
                        Select Case udtStyle.BDarts
                            Case 0, 6
                            Case Else
                                Call ResetBackDartOption()
                        End Select
                    End If
                    cmbBShoulderDartLen.Enabled = False
                Case "Asian"
                    ' Asian and Peplum apply no per-button limits; only neckline 16 withholds the
                    ' True call.
                    If udtStyle.BNeckline <> 16 Then Call EnableBackDarts(True)
                Case "Pleated", "Inset Yoke"
                    Call EnableBackDarts(True)
                Case "Belted"
                    Call EnableBackDarts(True)
                    ' Belted and Twist reset unconditionally, even when the stored index is 0 to 4
                    ' and those buttons remain enabled.
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    UBDartBtns(5).Enabled = False
                    UBDartBtns(6).Enabled = False
                    UBDartBtns(7).Enabled = False
                    UBDartBtns(8).Enabled = False
                Case "Twist"
                    Call EnableBackDarts(True)
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
                    UBDartBtns(5).Enabled = False
                    UBDartBtns(6).Enabled = False
                    UBDartBtns(7).Enabled = False
                    UBDartBtns(8).Enabled = False
                Case "Peplum"
                    If udtStyle.BNeckline <> 16 Then Call EnableBackDarts(True)
            End Select
            ' This pass runs for every style after the style Select, so it can override what a
            ' style branch enabled. For example, Princess with BNeckline 40 ends with buttons 5, 7
            ' and 8 disabled and the option reset.
            Select Case udtStyle.BNeckline
                Case 30, 40, 43 'jewel, band, boat
                    ' Necklines 30, 40 and 43 leave button 6 untouched, unlike the list below, and
                    ' always reset whatever index is stored.
                    UBDartBtns(5).Enabled = False
                    UBDartBtns(8).Enabled = False
                    UBDartBtns(7).Enabled = False '11/19/2019 moved from loadstyle.vb to here
                    Call ResetBackDartOption()
                Case 35, 37, 45, 46, 44, 26, 25, 28, 27
                    ' These necklines disable all of 5 to 8 and always reset, regardless of the
                    ' stored index.
                    UBDartBtns(5).Enabled = False
                    UBDartBtns(6).Enabled = False
                    UBDartBtns(7).Enabled = False
                    UBDartBtns(8).Enabled = False
                    Call ResetBackDartOption() '11/19/2019 moved from loadstyle.vb to here
            End Select
        Catch ex As Exception
            ' The running method's own name is passed to GeneralError as the context for the
            ' report.
            Dim sMsg As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMsg, ex)
        End Try
    End Sub
#End Region
End Module 'modDartsNavigation
