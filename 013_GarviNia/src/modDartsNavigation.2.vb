' Updates the garment-design controls after the back dart style changes, enabling or disabling
' dependent options and resetting stored choices that no longer fit. The gbSetBackDarts flag is
' raised for the duration of the update, and the related sections are refreshed only when their
' own set-flags are False. After that, the shoulder dart, torso dart, dress waist, dart shape,
' closure and train options are adjusted from the codes in udtStyle. Any exception is passed to
' GeneralError with the method name.
Imports System.Reflection

Partial Module modDartsNavigation

#Region "Dart-Set Functions"

    Friend Sub SetBackDartStyles()
        ' This flag is cleared only at the end of the Try block, after every adjustment has run.
        gbSetBackDarts = True
        'Reset necklines if neckline not specifically set or changed
        If gbSetBackNeck = False Then
            Call EnableBackNecklinesByStyle()
        End If
        ' Front darts are refreshed only while gbSetFrontDarts is False, so choices already being
        ' set there are not reset.
        If gbSetFrontDarts = False Then
            EnableFrontDartsByStyle() 'resets ending location options
        End If
        If gbSetBackClosure = False Then
            Call EnableBackClosuresByStyle()
        End If
        ' Back dart shapes start disabled here, and only the BDarts 1 to 4 branches below enable
        ' them again.
        EnableBackDartShapes(False)
        If gbSetHemShape = False Then
            Call EnableHemShapeByStyle()
        End If
        EnableWaistFitByStyle()
        ' Train options are refreshed only for garment types 3 and 7.
        If giGarmentType = 3 Or giGarmentType = 7 Then
            Call EnableTrainsByStyle()
        End If
        Try
            ' Shoulder dart position is usable only when a listed dart code applies, and otherwise
            ' the setting and combo text are both forced to 0. For example, FDarts 0 with BDarts 5
            ' enables it, while FDarts 2 with BDarts 3 disables and resets it.
            If udtStyle.FDarts = 0 And udtStyle.BDarts = 0 Then
                cmbShoulderDartPos.Enabled = False
                udtSetting.ShoulderDartPos = 0
                cmbShoulderDartPos.Text = "0"
            Else
                If udtStyle.FDarts = 4 Or udtStyle.FDarts = 8 _
                    Or udtStyle.FDarts = 13 Or udtStyle.BDarts = 1 _
                    Or udtStyle.BDarts = 5 Or udtStyle.BDarts = 8 Then
                    cmbShoulderDartPos.Enabled = True
                Else
                    cmbShoulderDartPos.Enabled = False
                    udtSetting.ShoulderDartPos = 0
                    cmbShoulderDartPos.Text = "0"
                End If
            End If
            Select Case udtStyleText.UStyle
                Case "Crop Top", "Cropped", "Box"
                    ' For these three style names, back torso darts are enabled only when none of
                    ' the listed exclusions apply, and the current dart count is passed through
                    ' unchanged.
                    If udtStyle.BeltedBack = False And udtStyle.FDarts <> 11 _
                        And udtStyle.FDarts <> 10 And udtStyle.ULength <> 3 _
                        And udtStyle.ULength <> 2 And udtStyle.BDarts <> 8 Then
                        EnableBackTorsoDarts(True, udtStyle.NumBTorsoDarts)
                    Else
                        EnableBackTorsoDarts(False, udtStyle.NumBTorsoDarts)
                    End If
            End Select
            Select Case udtStyle.ULength
                Case 3, 4
                    ' For ULength 3 or 4, back dress waist styles are disabled only when BDarts is
                    ' 8.
                    Select Case udtStyle.BDarts
                        Case 8
                            Call AllFormSettings.EnableBackDressWaistStyles(False)
                        Case Else
                            Call AllFormSettings.EnableBackDressWaistStyles(True)
                    End Select
            End Select
            ' Both combos are enabled by default here, so BDarts 8 and the neckline check at the
            ' end can disable them again.
            cmbBTorsoDartPosition.Enabled = True
            cmbCbExtension.Enabled = True
            Select Case udtStyle.BDarts
                Case 1 To 4
                    ' Back dart styles 1 to 4 require a shoulder length of 0.
                    If udtSetting.ShoulderLength <> 0 Then
                        udtSetting.ShoulderLength = 0
                        cmbShoulderLength.Text = "0"
                    End If
            End Select
            Select Case udtStyle.BDarts
                Case 0
                    EnableBackDartShapes(False)
                    cmbBShoulderDartLen.Enabled = False
                Case 5, 6
                    EnableBackDartShapes(False)
                    cmbBShoulderDartLen.Enabled = False
                    ' Styles 5 to 8 need at least one back torso dart, so a count of 0 becomes 1
                    ' before it is used to index BTorsoDartBtns.
                    If udtStyle.NumBTorsoDarts = 0 Then
                        udtStyle.NumBTorsoDarts = 1
                    End If
                    BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                Case 7
                    ' Style 7 also locks the back neckline choices.
                    EnableBackNecklines(False)
                    EnableBackDartShapes(False)
                    cmbBShoulderDartLen.Enabled = False
                    If udtStyle.NumBTorsoDarts = 0 Then
                        udtStyle.NumBTorsoDarts = 1
                    End If
                    BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                Case 8
                    Call AllFormSettings.EnableHemShape(False)
                    ' Style 8 turns off hem shape, torso darts, waist pleats and the centre-back
                    ' extension, and the extension value is zeroed in both the combo and
                    ' udtSetting.
                    EnableBackTorsoDarts(False, 2)
                    EnableBackDartShapes(False)
                    chkBWaistPleats.Enabled = False
                    cmbBShoulderDartLen.Enabled = False
                    cmbCbExtension.Enabled = False
                    cmbCbExtension.Text = 0.ToString
                    udtSetting.CbExtension = 0
                    Select Case giGarmentType
                        Case 3, 7
                            ' Train style 1 is unavailable with style 8, so a current selection of
                            ' 1 falls back to 0, "No Train".
                            TrainStyleBtns(1).Enabled = False
                            If udtStyle.TrainStyle = 1 Then
                                udtStyle.TrainStyle = 0
                                udtStyleText.TrainStyle = "No Train"
                                TrainStyleBtns(udtStyle.TrainStyle).Checked = True
                            End If
                    End Select
                    If udtStyle.NumBTorsoDarts = 0 Then
                        udtStyle.NumBTorsoDarts = 1
                    End If
                    BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                Case 9
                    cmbBShoulderDartLen.Enabled = False
                Case 3
                    EnableBackDartShapes(True)
                    ' Dart shape 2 is unavailable for back dart styles 2, 3 and 4, so a selected
                    ' shape 2 reverts to 0, "Straight", with the code, text and button kept in
                    ' step.
                    BDartStyleBtns(2).Enabled = False
                    If udtStyle.BDartShape = 2 Then
                        udtStyle.BDartShape = 0
                        udtStyleText.BDartShape = "Straight"
                        BDartStyleBtns(udtStyle.BDartShape).Checked = True
                    End If
                    cmbBShoulderDartLen.Enabled = True
                Case 2
                    EnableBackDartShapes(True)
                    BDartStyleBtns(2).Enabled = False
                    If udtStyle.BDartShape = 2 Then
                        udtStyle.BDartShape = 0
                        udtStyleText.BDartShape = "Straight"
                        BDartStyleBtns(udtStyle.BDartShape).Checked = True
                    End If
                    cmbBShoulderDartLen.Enabled = True
                Case 4
                    EnableBackDartShapes(True)
                    ' Style 4 also rules out closures 3 and 4 and resets the closure if one of
                    ' them is selected.
                    BClosureBtns(3).Enabled = False
                    BClosureBtns(4).Enabled = False
                    Select Case udtStyle.BClosure
                        Case 3, 4
                            Call ResetBackClosureOption()
                    End Select
                    BDartStyleBtns(2).Enabled = False
                    If udtStyle.BDartShape = 2 Then
                        udtStyle.BDartShape = 0
                        udtStyleText.BDartShape = "Straight"
                        BDartStyleBtns(udtStyle.BDartShape).Checked = True
                    End If
                    cmbBShoulderDartLen.Enabled = True
                Case 1
                    EnableBackDartShapes(True)
                    cmbBShoulderDartLen.Enabled = True
            End Select
            'Restrict extension location for solid backs
            Select Case udtStyle.BNeckline
                ' These neckline codes are checked last, so they disable the torso darts and the
                ' position combo whatever the branches above set.
                Case 25, 26, 28, 35, 46
                    EnableBackTorsoDarts(False, 0)
                    cmbBTorsoDartPosition.Enabled = False
            End Select

            gbSetBackDarts = False
        Catch ex As Exception
            ' The name comes from reflection, so GeneralError is given the name of the method that
            ' failed.
            Dim strProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(strProcName, ex)
        End Try
    End Sub

#End Region

End Module
