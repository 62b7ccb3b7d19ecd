' Keeps the global style records (udtStyle codes paired with udtStyleText labels, udtSetting,
' udtAccess) consistent with the controls for dress skirts, fitting garments and accessories.
' EnableDressSkirtStyles resets skirt styles that do not fit the chosen length, waist fit or
' closure back to code 1 "Classic". EnableSloperControls switches fitting controls on or off by
' fitting style, and ResetSloperStyles gives those styles their default fields. For accessories,
' AccessoriesFactorySettings writes default dimensions and EnableAccessories shows the dimensions
' that apply and records them in udtAccess flags; EnableAccessoriesForSummary records the same
' flags without touching the controls. ResetStructures returns almost every style field to its
' default and then applies settings for each garment type. gbLoadStyle keeps loaded values from
' being overwritten.
Imports DevExpress.XtraEditors

Partial Module modEnableGarmentTypes
    ''' <summary>
    ''' Branches on ULength (1 or 2, 3, 4). Any ULength outside these values skips directly to the
    ''' wrap dress rule. In each branch, LStyle is set to 1 with the label "Classic" when the
    ''' current skirt style appears in the excluded list for that combination; for example, ULength
    ''' 3 with LStyle 8 ends as 1 "Classic". Code 1 appears in none of the lists, so a later check
    ''' never changes a style that an earlier check has already reset.
    ''' </summary>
    Friend Sub EnableDressSkirtStyles()
        Select Case udtStyle.ULength
            Case 1, 2
                ' Closure 2 turns on the skirt wrap shape options. No other closure value touches
                ' them here.
                Select Case udtStyle.UClosure
                    Case 2
                        EnableSkirtWrapShape(True)
                End Select

                Select Case udtStyle.WaistFit
                    Case 2
                        SetDressWaistSkirtDarts()

                        ' Skirt style 23 rules out hem sweep 2. A sweep already at 2 moves to 1
                        ' "Straight", and the matching radio button is checked so the code, the
                        ' label and the button stay in step.
                        If udtStyle.LStyle = 23 Then
                            HemSweepBtns(2).Enabled = False

                            If udtStyle.HemlineSweep = 2 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                ' HemSweepBtns is indexed by the sweep code itself, so the index
                                ' equals the code.
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If
                        End If

                        ' This list runs after the style 23 check and does not contain 23, so that
                        ' style survives waist fit 2.
                        Select Case udtStyle.LStyle
                            Case 6, 8, 9, 10, 12, 13, 14, 16, 19, 20
                                udtStyle.LStyle = 1
                                udtStyleText.LStyle = "Classic"
                        End Select
                    Case Else
                        SetDressWaistSkirtDarts()

                        Select Case udtStyle.LStyle
                            Case 23
                                HemSweepBtns(2).Enabled = False

                                If udtStyle.HemlineSweep = 2 Then
                                    udtStyle.HemlineSweep = 1
                                    udtStyleText.HemlineSweep = "Straight"
                                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                                End If
                        End Select

                        ' Closures 0 and 5 allow every skirt style. Closure 3 excludes 14, 16, 17
                        ' and 18. Every other closure excludes 7, 8 and 12 through 18. For
                        ' example, LStyle 15 becomes Classic under closure 1 but is kept under
                        ' closure 3.
                        Select Case udtStyle.UClosure
                            Case 0, 5
                            Case 3
                                Select Case udtStyle.LStyle
                                    Case 14, 16, 17, 18
                                        udtStyle.LStyle = 1
                                        udtStyleText.LStyle = "Classic"
                                End Select
                            Case Else
                                Select Case udtStyle.LStyle
                                    Case 7, 8, 12, 13, 14, 15, 16, 17, 18
                                        udtStyle.LStyle = 1
                                        udtStyleText.LStyle = "Classic"
                                End Select
                        End Select
                End Select
            ' Length 3 applies three filters in order: its own excluded list, then a second list
            ' when either waist style is above 1, then the same closure rules used for lengths 1
            ' and 2.
            Case 3
                Select Case udtStyle.LStyle
                    Case 8, 9, 10, 12, 13, 14, 19
                        udtStyle.LStyle = 1
                        udtStyleText.LStyle = "Classic"
                End Select

                If udtStyle.FWaistStyle > 1 Or udtStyle.BWaistStyle > 1 Then
                    Select Case udtStyle.LStyle
                        Case 3, 7, 11, 15, 16, 17
                            udtStyle.LStyle = 1
                            udtStyleText.LStyle = "Classic"
                    End Select
                End If

                Select Case udtStyle.UClosure
                    Case 0, 5
                    Case 3
                        Select Case udtStyle.LStyle
                            Case 14, 16, 17, 18
                                udtStyle.LStyle = 1
                                udtStyleText.LStyle = "Classic"
                        End Select
                    Case Else
                        Select Case udtStyle.LStyle
                            Case 7, 8, 12, 13, 14, 15, 16, 17, 18
                                udtStyle.LStyle = 1
                                udtStyleText.LStyle = "Classic"
                        End Select
                End Select

                ' Upper waist darts are disabled for lengths 3 and 4 only. Lengths 1 and 2 leave
                ' them as they are.
                EnableUpperFrontWaistDarts(False)
                EnableUpperBackWaistDarts(False)
            ' Length 4 has no closure rules. It updates the list selection as soon as a style is
            ' reset, instead of waiting for the final selection at the end of the method.
            Case 4
                Select Case udtStyle.LStyle
                    Case 6, 8, 9, 10, 12, 13, 14, 15, 16, 20, 23
                        udtStyle.LStyle = 1
                        udtStyleText.LStyle = "Classic"
                        lstSkirtStyles.SelectedItem = udtStyleText.LStyle
                End Select

                EnableUpperFrontWaistDarts(False)
                EnableUpperBackWaistDarts(False)

                ' Waist dart counts are copied from the torso dart counts, so at this length both
                ' counts match.
                udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts

                If udtStyle.FWaistStyle > 1 Or udtStyle.BWaistStyle > 1 Then
                    Select Case udtStyle.LStyle
                        Case 3, 7, 11, 17, 18
                            udtStyle.LStyle = 1
                            udtStyleText.LStyle = "Classic"
                            lstSkirtStyles.SelectedItem = udtStyleText.LStyle
                    End Select
                End If
        End Select

        ' A wrap dress rules out hem sweep 3 and leaves only hem shapes 1 and 6 enabled, by
        ' disabling all shapes and then re-enabling those two. Any other shape becomes 1
        ' "Straight"; for example, HemShape 4 becomes 1.
        If udtStyleText.UStyle = "Wrap Dress" Then
            HemSweepBtns(3).Enabled = False

            If udtStyle.HemlineSweep = 3 Then
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
            End If

            EnableHemShape(False)

            HemShapeBtns(1).Enabled = True
            HemShapeBtns(6).Enabled = True

            If udtStyle.HemShape <> 1 And udtStyle.HemShape <> 6 Then
                udtStyle.HemShape = 1
                udtStyleText.HemShape = "Straight"
                HemShapeBtns(udtStyle.HemShape).Checked = True
            End If
        End If

        ' The list is reloaded after every change above, and the selection is set from the label,
        ' so the list shows any style that was reset.
        LoadDressSkirtsListBox()
        lstSkirtStyles.SelectedItem = udtStyleText.LStyle
    End Sub

    ''' <summary>
    ''' Sets the Enabled state of each fitting control by the fitting style name. Style names other
    ''' than the four listed change nothing, and a control not assigned in a branch keeps its
    ''' earlier state; for example, the strapless branch leaves cmbLowWaist, cmbDartPtVert and
    ''' cmbDartPtHorz as they were.
    ''' </summary>
    Friend Sub EnableSloperControls()

        Select Case udtStyleText.UStyle
            Case "Fitting Dress"
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = True
                cmbNeckSplit.Enabled = True
                cmbFUDartLength.Enabled = True
                cmbBUDartLength.Enabled = True

                cmbFDartPosition.Enabled = False

                cmbBDartPosition.Enabled = False
                cmbDartPtVert.Enabled = True
                cmbDartPtHorz.Enabled = True

                cmbBTorsoDartPosition.Enabled = True
                cmbShoulderHeight.Enabled = True
                cmbShoulderLength.Enabled = True
                cmbShoulderPoint.Enabled = True
                cmbSideArmPoint.Enabled = True
                cmbSideWaistPoint.Enabled = True
                cmbSideHipPoint.Enabled = True
                cmbDartOverride.Enabled = True

                cmbArmhole.Enabled = True
                ' The dress fittings allow only 1 or 2 waist darts per side. A count of 3 drops to
                ' 1 and radio button 1 is checked.
                FWaistDartBtns(1).Enabled = True
                FWaistDartBtns(2).Enabled = True
                FWaistDartBtns(3).Enabled = False
                BWaistDartBtns(1).Enabled = True
                BWaistDartBtns(2).Enabled = True
                BWaistDartBtns(3).Enabled = False
                If udtStyle.NumFTorsoDarts = 3 Then
                    udtStyle.NumFTorsoDarts = 1
                    FWaistDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                End If

                If udtStyle.NumBTorsoDarts = 3 Then
                    udtStyle.NumBTorsoDarts = 1
                    BWaistDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                End If

                cmbChestEase.Enabled = True
                cmbPantHemMove.Enabled = False
                cmbCrotchEase.Enabled = False
                chkWildCut.Enabled = False
                cmbSsMove.Enabled = False
                cmbPantHemMove.Enabled = False

                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipShape.Enabled = False
                cmbLowWaist.Enabled = False

                ' The back shoulder dart options follow gbBackShoulderDart. The button for the
                ' current BDarts is checked either way, so BDarts has to be a valid index into
                ' UBDartBtns.
                UBDartBtns(0).Enabled = gbBackShoulderDart
                UBDartBtns(1).Enabled = gbBackShoulderDart
                UBDartBtns(2).Enabled = gbBackShoulderDart
                UBDartBtns(3).Enabled = gbBackShoulderDart
                UBDartBtns(4).Enabled = gbBackShoulderDart
                cmbBShoulderDartLen.Enabled = gbBackShoulderDart

                UBDartBtns(udtStyle.BDarts).Checked = True

                EnableArmShape(True)
                EnableCrotchShape(False)
            ' The strapless fitting turns off the neck, shoulder, armhole and upper dart length
            ' controls and turns on the lower dart lengths.
            Case "Strapless Fitting Dress"
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False
                cmbFUDartLength.Enabled = False
                cmbBUDartLength.Enabled = False
                cmbFLDartLength.Enabled = True
                cmbBLDartLength.Enabled = True

                cmbFDartPosition.Enabled = False

                cmbBDartPosition.Enabled = False

                cmbBTorsoDartPosition.Enabled = True
                cmbBShoulderDartLen.Enabled = False
                cmbShoulderHeight.Enabled = False
                cmbShoulderLength.Enabled = False
                cmbShoulderPoint.Enabled = False
                cmbArmhole.Enabled = False
                cmbSideArmPoint.Enabled = True
                cmbSideWaistPoint.Enabled = False
                cmbSideHipPoint.Enabled = True
                cmbDartOverride.Enabled = False

                ' A nonzero dart override is set to zero and written back to the combo, because
                ' that combo is disabled for this style and could not be cleared there.
                If udtSetting.DartOverride <> 0 Then
                    udtSetting.DartOverride = 0D
                    cmbDartOverride.Text = udtSetting.DartOverride.ToString
                End If

                FWaistDartBtns(1).Enabled = True
                FWaistDartBtns(2).Enabled = True
                FWaistDartBtns(3).Enabled = False
                BWaistDartBtns(1).Enabled = True
                BWaistDartBtns(2).Enabled = True
                BWaistDartBtns(3).Enabled = False
                If udtStyle.NumFTorsoDarts = 3 Then
                    udtStyle.NumFTorsoDarts = 1
                    FWaistDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                End If

                If udtStyle.NumBTorsoDarts = 3 Then
                    udtStyle.NumBTorsoDarts = 1
                    BWaistDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                End If

                cmbChestEase.Enabled = True

                cmbCrotchEase.Enabled = False
                chkWildCut.Enabled = False
                cmbSsMove.Enabled = False
                cmbPantHemMove.Enabled = False

                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipShape.Enabled = False

                ' The strapless fitting checks button 0 and disables buttons 1 through 4, but
                ' udtStyle.BDarts is not changed here.
                UBDartBtns(0).Checked = True
                UBDartBtns(1).Enabled = False
                UBDartBtns(2).Enabled = False
                UBDartBtns(3).Enabled = False
                UBDartBtns(4).Enabled = False

                EnableArmShape(False)
                EnableCrotchShape(False)

            ' The skirt fitting turns off the bodice, neck, shoulder and crotch controls. It turns
            ' on the front and back dart positions, the drop controls, the side seam move and the
            ' low waist, and allows up to 3 waist darts.
            Case "Fitting Skirt"
                cmbCrotchEase.Enabled = False
                chkWildCut.Enabled = False

                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False
                cmbFUDartLength.Enabled = False
                cmbBUDartLength.Enabled = False

                cmbFDartPosition.Enabled = True
                cmbBDartPosition.Enabled = True
                cmbDartPtVert.Enabled = False
                cmbDartPtHorz.Enabled = False
                cmbBShoulderDartLen.Enabled = False
                cmbBTorsoDartPosition.Enabled = False
                cmbShoulderHeight.Enabled = False
                cmbShoulderLength.Enabled = False
                cmbShoulderPoint.Enabled = False
                cmbSideArmPoint.Enabled = False
                cmbSideWaistPoint.Enabled = False
                cmbSideHipPoint.Enabled = False
                cmbDartOverride.Enabled = False
                cmbArmhole.Enabled = False
                cmbDartPtVert.Enabled = False
                cmbDartPtHorz.Enabled = False
                FWaistDartBtns(1).Enabled = True
                FWaistDartBtns(2).Enabled = True
                FWaistDartBtns(3).Enabled = True
                BWaistDartBtns(1).Enabled = True
                BWaistDartBtns(2).Enabled = True
                BWaistDartBtns(3).Enabled = True
                cmbChestEase.Enabled = False
                cmbSsMove.Enabled = True
                cmbPantHemMove.Enabled = False

                cmbCfDrop.Enabled = True
                cmbCbDrop.Enabled = True
                cmbSsDrop.Enabled = True
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipShape.Enabled = False
                cmbLowWaist.Enabled = True

                UBDartBtns(0).Enabled = False
                UBDartBtns(1).Enabled = False
                UBDartBtns(2).Enabled = False
                UBDartBtns(3).Enabled = False
                UBDartBtns(4).Enabled = False
                EnableArmShape(False)
                EnableCrotchShape(False)

            ' The pants fitting is the only style here that turns on the crotch ease, wild cut,
            ' crotch extensions, hip shape, pant hem move and crotch shape.
            Case "Fitting Pants"
                cmbCrotchEase.Enabled = True
                chkWildCut.Enabled = True

                cmbSsMove.Enabled = True
                cmbPantHemMove.Enabled = True

                cmbCfDrop.Enabled = True
                cmbCbDrop.Enabled = True
                cmbSsDrop.Enabled = True
                cmbFCrotchExt.Enabled = True
                cmbBCrotchExt.Enabled = True
                cmbHipShape.Enabled = True
                cmbLowWaist.Enabled = True

                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False
                cmbFUDartLength.Enabled = False
                cmbBUDartLength.Enabled = False

                cmbFDartPosition.Enabled = True

                cmbBDartPosition.Enabled = False
                cmbBDartPosition.Enabled = True

                cmbDartPtHorz.Enabled = False
                cmbBShoulderDartLen.Enabled = False
                cmbBTorsoDartPosition.Enabled = False
                cmbShoulderHeight.Enabled = False
                cmbShoulderLength.Enabled = False
                cmbShoulderPoint.Enabled = False
                cmbSideArmPoint.Enabled = False
                cmbSideWaistPoint.Enabled = False
                cmbSideHipPoint.Enabled = False
                cmbDartOverride.Enabled = False
                cmbArmhole.Enabled = False
                cmbDartPtVert.Enabled = False
                cmbDartPtHorz.Enabled = False
                cmbChestEase.Enabled = False

                UBDartBtns(0).Enabled = False
                UBDartBtns(1).Enabled = False
                UBDartBtns(2).Enabled = False
                UBDartBtns(3).Enabled = False
                UBDartBtns(4).Enabled = False
                FWaistDartBtns(1).Enabled = True
                FWaistDartBtns(2).Enabled = True
                FWaistDartBtns(3).Enabled = True
                BWaistDartBtns(1).Enabled = True
                BWaistDartBtns(2).Enabled = True
                BWaistDartBtns(3).Enabled = True

                EnableArmShape(False)
                EnableCrotchShape(True)
        End Select
    End Sub

    ''' <summary>
    ''' The style name is reset only outside a load. The front and back extensions are zeroed for
    ''' every style. Each fitting style then gets its default codes, each set together with its
    ''' label.
    ''' </summary>
    Friend Sub ResetSloperStyles()
        If gbLoadStyle = False Then ResetStyleName(True)

        udtSetting.CfExtension = 0D
        udtSetting.CbExtension = 0D

        Select Case udtStyleText.UStyle
            Case "Fitting Dress"
                udtStyle.ULength = 1
                udtStyleText.ULength = "Waist Length"

                udtStyle.WaistFit = 1
                udtStyleText.WaistFit = "Fitted"
                udtStyle.UClosure = 0
                udtStyleText.UClosure = "No Closure"
                udtStyle.BClosure = 1
                udtStyleText.BClosure = "Back Zipper"
                udtStyle.LClosure = 4
                udtStyleText.LClosure = "Back Zipper"
                udtStyle.FDarts = 1
                udtStyleText.FDarts = "Side/Waist Dart"
                ' The back dart code comes from udtDefault, and its label comes from
                ' GetDefaultBackShoulderDartName. The radio button indexed by that code is
                ' checked.
                udtStyle.BDarts = udtDefault.BDarts
                udtStyleText.BDarts = GetDefaultBackShoulderDartName()

                UBDartBtns(udtStyle.BDarts).Checked = True

                udtStyle.FNeckline = 1
                udtStyleText.FNeckline = "Jewel"
                udtStyle.BNeckline = 1
                udtStyleText.BNeckline = "Jewel"

                udtStyle.HemShape = 1
                udtStyleText.HemShape = "Straight"
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                udtStyle.SleeveStyle = 2
                udtStyleText.SleeveStyle = "Set In"
                udtStyle.SleeveSeam = 1
                udtStyleText.SleeveSeam = "Tapered"
                udtStyle.SleeveHemShape = 1
                udtStyleText.SleeveHemShape = "Straight"
            Case "Strapless Fitting Dress"
                udtStyle.WaistFit = 1
                udtStyleText.WaistFit = "Fitted"
                udtStyle.UClosure = 0
                udtStyleText.UClosure = "No Closure"
                udtStyle.BClosure = 1
                udtStyleText.BClosure = "Back Zipper"
                udtStyle.LClosure = 4
                udtStyleText.LClosure = "Back Zipper"
                udtStyle.FDarts = 8
                udtStyle.BDarts = 5
                udtStyle.HemShape = 1
                udtStyleText.HemShape = "Straight"
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
            Case "Fitting Skirt"
                udtStyle.LStyle = 1
                udtStyleText.LStyle = "Skirt"
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                ' Both the skirt and pants fittings set the waistband width to 1.5.
                udtSetting.WaistbandWidth = 1.5
            Case "Fitting Pants"
                udtStyle.LStyle = 1
                udtStyleText.LStyle = "Classic"
                udtStyle.PantLegStyle = 1
                udtStyleText.PantLegStyle = "Slim Cut"
                udtSetting.WaistbandWidth = 1.5
        End Select
    End Sub

    ''' <summary>
    ''' Outside a load, the default dimensions are written first, so the combos show defaults.
    ''' During a load they show the saved udtAccess values. All eight dimension combos are disabled,
    ''' and each style then enables only its own.
    ''' </summary>
    Friend Sub EnableAccessories()

        If gbLoadStyle = False Then
            ResetStyleName(True)
            AccessoriesFactorySettings()
        End If

        cmbALength.Enabled = False
        cmbAWidth.Enabled = False
        cmbADepth.Enabled = False
        cmbAHeight.Enabled = False
        cmbADiameter.Enabled = False
        cmbACircum.Enabled = False
        cmbOpenHeight.Enabled = False
        cmbOpenWidth.Enabled = False

        Select Case udtStyleText.UStyle
            Case "Bath Wrap"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                ' Displayed values are stored values multiplied by udtGlobal.dUnits. Some styles
                ' round to RoundUnits digits, while CInt and Math.Round with no digits round to a
                ' whole number (ties go to the even number). For example, 6 × 2.54 = 15.24 shows
                ' as 15 with CInt and as 15.2 with one rounding digit.
                cmbALength.Text = Math.Round(udtAccess.Length * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                cmbAWidth.Text = Math.Round(udtAccess.Width * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            ' Neck Roll, Eye Mask, Bath Mitt and Turban have empty cases, so all their dimension
            ' combos stay disabled.
            Case "Neck Roll"
            Case "Neck Pillow"
                cmbACircum.Enabled = True
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbACircum.Text = Math.Round(udtAccess.Circum * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                cmbAHeight.Text = Math.Round(udtAccess.Height * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                cmbAWidth.Text = Math.Round(udtAccess.Width * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Case "Eye Mask"
            Case "Bath Mitt"
            Case "Turban"
            Case "Evening Gloves"
                cmbACircum.Enabled = True
                cmbALength.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
            Case "Thumbed Mitts"
                cmbALength.Enabled = True
                cmbACircum.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
            Case "Chapel Mitts"
                cmbALength.Enabled = True
                cmbACircum.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
            Case "Pointed Veil"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Oval Veil"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Brimmed Hat"
                cmbALength.Enabled = True
                cmbADepth.Enabled = True
                cmbAHeight.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
            Case "Shaped Hat"
                cmbALength.Enabled = True
                cmbADepth.Enabled = True
                cmbAHeight.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
            Case "Winter Hat"
                cmbACircum.Enabled = True
                cmbADepth.Enabled = True
                cmbACircum.Text = Math.Round(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbADepth.Text = Math.Round(udtAccess.Depth * udtGlobal.dUnits).ToString
            Case "Sun Hat"
                cmbAHeight.Enabled = True
                cmbADepth.Enabled = True
                cmbACircum.Enabled = True
                cmbAHeight.Text = Math.Round(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbACircum.Text = Math.Round(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbADepth.Text = Math.Round(udtAccess.Depth * udtGlobal.dUnits).ToString
            Case "Rain Hat"
                cmbALength.Enabled = True
                cmbADepth.Enabled = True
                cmbAWidth.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Scalloped Clutch"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Gathered Clutch"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
            Case "Reticule"
                cmbACircum.Enabled = True
                cmbAHeight.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
            Case "Clam Shell Purse"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Garment Bag"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True
                cmbAHeight.Text = Math.Round(udtAccess.Height * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                cmbAWidth.Text = Math.Round(udtAccess.Width * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                cmbADepth.Text = Math.Round(udtAccess.Depth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Case "Bottle Carrier"
                cmbACircum.Enabled = True
                cmbAHeight.Enabled = True
                cmbACircum.Text = Math.Round(udtAccess.Circum * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                cmbAHeight.Text = Math.Round(udtAccess.Height * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Case "Armband Case"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True
                cmbACircum.Enabled = True
                cmbOpenWidth.Enabled = True
                cmbOpenHeight.Enabled = True

                cmbAHeight.Text = Math.Round(udtAccess.Height * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                cmbAWidth.Text = Math.Round(udtAccess.Width * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                cmbADepth.Text = Math.Round(udtAccess.Depth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                cmbACircum.Text = Math.Round(udtAccess.Circum * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                cmbOpenWidth.Text = Math.Round(udtAccess.OpenWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                cmbOpenHeight.Text = Math.Round(udtAccess.OpenHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            Case "Hand Warmer"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
        End Select

        ' The flags record which dimensions apply, taken from the enabled state of the combos.
        ' cmbADiameter is never enabled in this routine, so bDiameter always ends False here.
        udtAccess.bCircum = cmbACircum.Enabled
        udtAccess.bDepth = cmbADepth.Enabled
        udtAccess.bDiameter = cmbADiameter.Enabled
        udtAccess.bHeight = cmbAHeight.Enabled
        udtAccess.bLength = cmbALength.Enabled
        udtAccess.bOpenHeight = cmbOpenHeight.Enabled
        udtAccess.bOpenWidth = cmbOpenWidth.Enabled
        udtAccess.bWidth = cmbAWidth.Enabled
    End Sub

    ''' <summary>
    ''' Clears pocket 1 and flap 5 and sets the upper pocket and flap sizes. For each accessory
    ''' style it then sets exactly the dimensions that EnableAccessories enables for that style;
    ''' other dimension fields keep their earlier values.
    ''' </summary>
    Friend Sub AccessoriesFactorySettings()
        udtStyle.Pocket1 = 0
        udtStyle.Pocket5 = 0

        udtStyleText.Pocket1 = "No Pocket"
        udtStyleText.Pocket5 = "No Flap"

        udtSetting.UPocketHeight = 4
        udtSetting.UPocketWidth = 3

        udtSetting.UFLapHeight = 2
        udtSetting.UFlapWidth = 3

        Select Case udtStyleText.UStyle
            Case "Bath Wrap"
                udtAccess.Length = 30
                udtAccess.Width = 18
            Case "Neck Roll"
            Case "Neck Pillow"
                udtAccess.Circum = 12
                udtAccess.Height = 8
                udtAccess.Width = 15
            Case "Eye Mask"
            Case "Bath Mitt"
            Case "Turban"
            Case "Evening Gloves"
                ' For example, Evening Gloves get Length 6 and Circum 6, which EnableAccessories
                ' then shows multiplied by dUnits.
                udtAccess.Length = 6
                udtAccess.Circum = 6
            Case "Thumbed Mitts"
                udtAccess.Length = 12
                udtAccess.Circum = 8
            Case "Chapel Mitts"
                udtAccess.Length = 20
                udtAccess.Circum = 8
            Case "Pointed Veil"
                udtAccess.Length = 20
                udtAccess.Width = 48
            Case "Oval Veil"
                udtAccess.Length = 60
                udtAccess.Width = 16
            Case "Brimmed Hat"
                udtAccess.Length = 22
                udtAccess.Depth = 4
                udtAccess.Height = 2
            Case "Shaped Hat"
                udtAccess.Length = 22
                udtAccess.Depth = 4
                udtAccess.Height = 6
            Case "Winter Hat"
                udtAccess.Circum = 10
                udtAccess.Depth = 4
            Case "Sun Hat"
                udtAccess.Height = 6
                udtAccess.Circum = 22
                udtAccess.Depth = 2
            Case "Rain Hat"
                udtAccess.Length = 25
                udtAccess.Depth = 12
                udtAccess.Width = 2
            Case "Scalloped Clutch"
                udtAccess.Height = 10
                udtAccess.Width = 12
            Case "Gathered Clutch"
                udtAccess.Height = 6
                udtAccess.Width = 10
                udtAccess.Depth = 2
            Case "Reticule"
                udtAccess.Height = 8
                udtAccess.Circum = 15
            Case "Clam Shell Purse"
                udtAccess.Height = 7
                udtAccess.Width = 3
            Case "Garment Bag"
                udtAccess.Height = 30
                udtAccess.Width = 18
                udtAccess.Depth = 4
            Case "Bottle Carrier"
                udtAccess.Circum = 9
                udtAccess.Height = 8
            Case "Armband Case"
                udtAccess.Height = 5
                udtAccess.Width = 4
                udtAccess.Depth = 0.5
                udtAccess.Circum = 12
                udtAccess.OpenWidth = 3
                udtAccess.OpenHeight = 4
            Case "Hand Warmer"
                udtAccess.Height = 7
                udtAccess.Width = 12
        End Select
    End Sub

    ''' <summary>
    ''' Produces the same b-flags as EnableAccessories for each style, but never reads or writes the
    ''' controls or the stored dimensions. It also handles "Open Hood" (height and depth), which
    ''' EnableAccessories has no case for.
    ''' </summary>
    Friend Sub EnableAccessoriesForSummary()
        ' Every flag is cleared first, so any style name not matched below ends with all
        ' dimensions off.
        udtAccess.bLength = False
        udtAccess.bWidth = False
        udtAccess.bDepth = False
        udtAccess.bHeight = False
        udtAccess.bDiameter = False
        udtAccess.bCircum = False
        udtAccess.bOpenHeight = False
        udtAccess.bOpenWidth = False

        Select Case udtStyleText.UStyle
            Case "Bath Wrap"
                udtAccess.bLength = True
                udtAccess.bWidth = True
            Case "Neck Roll"
            Case "Neck Pillow"
                udtAccess.bCircum = True
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Eye Mask"
            Case "Bath Mitt"
            Case "Turban"
            Case "Evening Gloves"
                udtAccess.bCircum = True
                udtAccess.bLength = True
            Case "Thumbed Mitts"
                udtAccess.bLength = True
                udtAccess.bCircum = True
            Case "Chapel Mitts"
                udtAccess.bLength = True
                udtAccess.bCircum = True
            Case "Pointed Veil"
                udtAccess.bLength = True
                udtAccess.bWidth = True
            Case "Oval Veil"
                udtAccess.bLength = True
                udtAccess.bWidth = True
            Case "Brimmed Hat"
                udtAccess.bLength = True
                udtAccess.bDepth = True
                udtAccess.bHeight = True
            Case "Shaped Hat"
                udtAccess.bLength = True
                udtAccess.bDepth = True
                udtAccess.bHeight = True
            Case "Winter Hat"
                udtAccess.bCircum = True
                udtAccess.bDepth = True
            Case "Sun Hat"
                udtAccess.bHeight = True
                udtAccess.bDepth = True
                udtAccess.bCircum = True
            Case "Open Hood"
                udtAccess.bHeight = True
                udtAccess.bDepth = True
            Case "Rain Hat"
                udtAccess.bLength = True
                udtAccess.bDepth = True
                udtAccess.bWidth = True
            Case "Scalloped Clutch"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Gathered Clutch"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True
            Case "Reticule"
                udtAccess.bCircum = True
                udtAccess.bHeight = True
            Case "Clam Shell Purse"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Garment Bag"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True
            Case "Bottle Carrier"
                udtAccess.bCircum = True
                udtAccess.bHeight = True
            Case "Armband Case"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True
                udtAccess.bCircum = True
                udtAccess.bOpenWidth = True
                udtAccess.bOpenHeight = True
            Case "Hand Warmer"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
        End Select
    End Sub

    ''' <summary>
    ''' Returns the style to its defaults in this order: collection and stretch data, tool and cap
    ''' globals, sloper offsets, piece types, style codes, then labels, then overrides for each
    ''' garment type. Garment-type settings come last so they replace the generic defaults.
    ''' </summary>
    Friend Sub ResetStructures()
        Try
            udtStyle.IsCollectionStyle = False
            udtStyle.CollectionName = String.Empty
            gsCollection = String.Empty
            udtSetting.StretchReduction = 1
            udtStyleText.StretchFactor = "No Stretch"
            gbFlareCf = False
            gbArmholeFlag = False
            gbNeckFlag = False
            gbCrotchToolFlag = False
            gdCapDiff = 0
            gdBCapDiff = 0
            udtSetting.SleeveCapEase = 0
            gdBicepArmDrop = 0
            gdCapIncrement = 0

            udtSetting.SSMove = 0
            udtSetting.CfDrop = 0
            udtSetting.CbDrop = 0
            udtSetting.SsDrop = 0

            udtSetting.PantHemMove = 0
            udtSetting.FCrotchHeight = 0
            udtSetting.BCrotchHeight = 0
            udtSetting.FCrotchWidth = 0
            udtSetting.BCrotchWidth = 0
            udtSetting.FCrotchExt = 0
            udtSetting.BCrotchExt = 0

            giArmPieceType = 1
            giNeckPieceType = 1
            giPantPieceType = 1

            udtStyle.UStyle = 1
            udtStyle.LStyle = 1
            udtStyle.ULength = 0
            udtStyle.LWaist = 1
            udtStyle.FNeckline = 1
            udtStyle.BNeckline = 1
            udtStyle.FDarts = 1
            ' The default back dart depends on the shoulder length setting. A nonzero length gives
            ' 0 "No Darts", and zero gives 1 "Shoulder".
            If udtSetting.ShoulderLength <> 0 Then
                udtStyle.BDarts = 0
                udtStyleText.BDarts = "No Darts"
            Else
                udtStyle.BDarts = 1
                udtStyleText.BDarts = "Shoulder"
            End If

            udtStyle.LDarts = 1
            udtStyle.FWaistStyle = 1
            udtStyle.BWaistStyle = 1

            udtStyle.UYoke = 0
            udtStyle.LYoke = 0
            udtStyle.YokeSeam = 1
            udtStyle.YokeStyle = 1
            udtStyle.FYoke = False
            udtStyle.BYoke = False
            udtStyle.CollarStyleLine = 1


            udtStyle.CollarStyle = 0
            udtStyle.CollarRollType = 3
            udtStyle.ShawlType = 1
            udtStyle.NotchShape = 1
            udtStyle.LapelStyle = 1
            udtStyle.LapelShape = 1
            udtStyle.Lining = 1


            udtStyle.CollarBand = False

            udtStyle.SleeveStyle = 0
            udtStyle.SleeveCuff = 0
            udtStyle.SleevePlacket = 0
            udtStyle.SleeveHemShape = 1
            udtStyle.SleeveGodetStyle = 1
            udtStyle.SleevePleat = 1
            udtStyle.SleeveSeam = 1
            udtStyle.RaglanStyle = 1
            udtStyle.ArmholeType = 1
            udtStyle.PeplumStyle = 1
            udtStyle.KimonoStyle = 1

            udtStyle.PantDartStyle = 1
            udtStyle.FDartShape = 0
            udtStyle.BDartShape = 0

            udtStyle.SkirtWrapShape = 1
            udtStyle.MidriffStyle = 1

            udtStyle.CbBackStyle = 1

            udtStyle.InsetPleats = 1
            udtStyle.NumGores = 1
            udtStyle.NumTiers = 1
            udtStyle.SkirtFlounce = 1
            udtStyle.StrapStyle = 1
            udtStyle.CasingStyle = 1
            udtStyle.TrimType = 1
            udtStyle.CircleType = 1

            udtStyle.WaistFit = 1
            udtStyle.HemlineSweep = 1
            udtStyle.HemlineTreatment = 0
            udtStyle.HemShape = 1

            udtStyle.GodetStyle = 1

            udtStyle.FWaistPleats = False
            udtStyle.BWaistPleats = False
            udtStyle.BeltedFront = False
            udtStyle.BeltedBack = False

            udtStyle.CFBoxPleat = False
            udtStyle.CbBoxPleat = False
            udtStyle.SsBoxPleat = False
            udtStyle.FKickPleat = False
            udtStyle.BKickPleat = False
            udtStyle.BeltLoops = False
            udtStyle.SkortPanel = False
            udtStyle.LPocket = 0
            udtStyle.Pocket1 = 0
            udtStyle.Pocket2 = 0
            udtStyle.Pocket3 = 0
            udtStyle.Pocket4 = 0
            udtStyle.Pocket5 = 0
            udtStyle.Pocket6 = 0
            udtStyle.Pocket7 = 0
            udtStyle.Pocket8 = 0
            udtStyle.TrainStyle = 0
            udtStyle.TrainHemline = 1
            udtStyle.TrainWaist = 1

            udtStyle.PantLegStyle = 1
            udtStyle.PantsHemline = 0
            udtStyle.CrotchCut = 1

            udtStyle.WildCut = False
            udtStyle.SleeveDetachable = False
            udtStyle.SleeveGusset = False
            udtStyle.PantGusset = False
            udtStyle.KneePleat = False
            udtStyle.ShoulderPlacket = False
            udtStyle.SleeveTreatment = 0
            udtStyleText.SleeveTreatment = "No Treatment"
            udtStyle.PanelStyle = 1
            udtStyleText.PanelStyle = String.Empty
            udtStyle.InsetPanel = 1
            udtStyleText.InsetPanel = String.Empty

            ' The style name, the views, the notes, the swatch and the fabric description are
            ' cleared only outside a load, so a loaded style keeps them.
            If gbLoadStyle = False Then
                ResetStyleName(True)
                udtStyle.FrontView = String.Empty
                udtStyle.SideView = String.Empty
                udtStyle.BackView = String.Empty
                udtStyle.Notes = String.Empty
                udtLayout.Swatch = String.Empty
                udtLayout.FabricDesc = String.Empty
            End If

            ' The labels are set after the codes so that each text field matches the default code
            ' above; for example, UStyle 1 is labelled "Classic" and HemShape 1 "Straight".
            udtStyleText.UStyle = "Classic"
            udtStyleText.LStyle = "Classic"
            udtStyleText.FNeckline = "Jewel"
            udtStyleText.BNeckline = "Jewel"
            udtStyleText.FDarts = "Side"
            udtStyleText.LDarts = "Darts"
            udtStyleText.LWaistline = "Waistband"
            udtStyleText.PantDartStyle = "Darts"
            udtStyleText.FDartShape = "Straight"
            udtStyleText.BDartShape = "Straight"
            udtStyleText.CollarStyle = "No Collar"
            udtStyleText.CollarRollType = "Roll"
            udtStyleText.CollarStyleLine = "Straight"
            udtStyleText.ShawlType = "Standard"
            udtStyleText.NotchShape = "Straight"
            udtStyleText.LapelStyle = "Traditional"
            udtStyleText.LapelShape = "Straight"
            udtStyleText.Lining = "Facings Only"
            udtStyleText.SleeveStyle = "No Sleeve"
            udtStyleText.SleeveLenOption = "Wrist"
            udtStyleText.SleeveCuff = "No Cuff"
            udtStyleText.SleeveGodetStyle = "Triangle"
            udtStyleText.SleevePlacket = "No Placket"
            udtStyleText.SleeveHemShape = "Straight"
            udtStyleText.SleeveSeam = "Tapered"
            udtStyleText.SleevePleat = "Vertical"
            udtStyleText.RaglanStyle = "One Piece"
            udtStyleText.LPocket = "No Pocket"
            udtStyleText.Pocket1 = "No Pocket"
            udtStyleText.Pocket2 = "No Pocket"
            udtStyleText.Pocket3 = "No Pocket"
            udtStyleText.Pocket4 = "No Pocket"
            udtStyleText.Pocket5 = "No Flap"
            udtStyleText.Pocket6 = "No Flap"
            udtStyleText.Pocket7 = "No Flap"
            udtStyleText.Pocket8 = "No Flap"
            udtStyleText.ULength = "Waist Length"
            udtStyleText.MidriffStyle = "Straight"
            udtStyleText.GodetStyle = "Triangle"
            udtStyleText.HemShape = "Straight"
            udtStyleText.TrimType = "Fringe"
            udtStyleText.CircleType = "Full"
            udtStyleText.WaistFit = "Fitted"
            udtStyleText.FWaistStyle = "Straight"
            udtStyleText.BWaistStyle = "Straight"
            udtStyleText.HemlineSweep = "Straight"
            udtStyleText.HemlineTreatment = "None"
            udtStyleText.PeplumStyle = "Straight"
            udtStyleText.KimonoStyle = "Rounded"
            udtStyleText.CbBackStyle = "Straight"
            udtStyleText.UYoke = "No Yoke"
            udtStyleText.LYoke = "Straight"
            udtStyleText.YokeSeam = "Armhole"
            udtStyleText.YokeStyle = "Straight"
            udtStyleText.TrainStyle = "No Train"
            udtStyleText.TrainWaist = "Fitted"
            udtStyleText.TrainHemline = "Straight"
            udtStyleText.SkirtWrapShape = "Straight"
            udtStyleText.InsetPleats = "Side Panel"
            udtStyleText.NumGores = "6 Gores"
            udtStyleText.NumTiers = "3 Tiers"
            udtStyleText.SkirtFlounce = "Flounce"
            udtStyleText.PantLegStyle = "Slim Cut"
            udtStyleText.PantsHemline = "None"
            udtStyleText.CrotchCut = "Slack Cut"
            udtStyleText.StretchFactor = "No Stretch"

            ' Type 1 labels the style "Fitting Dress" while UStyle stays code 1. Type 9 switches
            ' to "Bath Wrap" and calls AccessoriesFactorySettings, so Length 30 and Width 18 are
            ' written. Types 6 and 8 share the pant and skirt defaults. Case Else covers types 2,
            ' 4 and any unlisted value, with sheath length 1 "Short", while type 7 uses 3 "Knee".
            Select Case giGarmentType
                Case 1
                    ' A zero torso dart count is raised to 1. A count that is already set is kept.
                    If udtStyle.NumFTorsoDarts = 0 Then udtStyle.NumFTorsoDarts = 1
                    If udtStyle.NumBTorsoDarts = 0 Then udtStyle.NumBTorsoDarts = 1

                    udtStyleText.UStyle = "Fitting Dress"

                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"
                    udtStyle.LClosure = 4
                    udtStyleText.LClosure = "Back Zipper"

                    udtStyle.SleeveStyle = 2
                    udtStyleText.SleeveStyle = "Set In"
                    udtStyle.ArmholeType = 1

                    udtStyle.ULength = 0
                    udtStyleText.ULength = "No Waistline"
                Case 3
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"
                    udtStyle.LClosure = 0
                    udtStyleText.LClosure = "No Closure"


                    udtStyle.ULength = 1
                    udtStyleText.ULength = "Waist Length"
                    udtStyle.SkirtLenOption = 2
                    udtStyleText.SkirtLenOption = "Knee"
                Case 6, 8
                    udtStyle.LClosure = 4
                    udtStyleText.LClosure = "Back Zipper"
                    udtStyle.LWaist = 1
                    udtStyleText.LWaistline = "Waistband"
                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    udtStyle.SkirtLenOption = 2
                    udtStyleText.SkirtLenOption = "Knee"
                    udtStyle.PantLegStyle = 1
                    udtStyleText.PantLegStyle = "Slim Cut"
                Case 5
                    udtStyle.UClosure = 1
                    udtStyleText.UClosure = "Single Breasted"
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    udtStyle.LClosure = 1
                    udtStyleText.LClosure = "Single Breasted"

                    udtStyle.ULength = 0
                    udtStyleText.ULength = "No Waistline"

                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    udtStyle.PantLegStyle = 1
                    udtStyleText.PantLegStyle = "Slim Cut"

                Case 9
                    udtStyle.UStyle = 1
                    udtStyleText.UStyle = "Bath Wrap"

                    AccessoriesFactorySettings()
                Case 7
                    udtStyle.UClosure = 1
                    udtStyleText.UClosure = "Single Breasted"
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    udtStyle.LClosure = 1
                    udtStyleText.LClosure = "Single Breasted"

                    udtStyle.ULength = 0
                    udtStyleText.ULength = "No Waistline"

                    udtStyle.SheathLenOption = 3
                    udtStyleText.SheathLenOption = "Knee"
                Case Else
                    udtStyle.UClosure = 1
                    udtStyleText.UClosure = "Single Breasted"
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    udtStyle.LClosure = 1
                    udtStyleText.LClosure = "Single Breasted"

                    udtStyle.ULength = 0
                    udtStyleText.ULength = "No Waistline"

                    udtStyle.SheathLenOption = 1
                    udtStyleText.SheathLenOption = "Short"
            End Select
        Catch exc As Exception
            ' The error is reported under this method's name, so a failure partway through leaves
            ' the fields reset up to that point.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, exc)
        End Try
    End Sub

End Module
