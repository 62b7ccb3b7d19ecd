''' <summary>
''' Moves fit-default values between the form's controls, the udtDefault record, the working
''' udtSetting and udtStyle globals, and the udtShell template. SaveFitDefaultGlobals reads each
''' control, dividing by udtGlobal.dUnits, into udtDefault. It then calls SetNewFitDefaultsGlobals
''' to clamp values and push them into the settings, and writes one record for each enabled gbSave
''' flag. ResetFitGarmentDefaultsFormControls goes the other way, multiplying stored values by
''' dUnits for display. OpenFitDefaultsWithSettings refills udtDefault from the current settings,
''' limited by giGarmentType. All state is module-level globals, and udtDefault.GarmentType is
''' overwritten before each check and save pair, so every record call runs with that type in place.
''' </summary>
Module modFitDefaultSaveGlobals

    ''' <summary>
    ''' Each numeric control is parsed with CDbl, divided by dUnits and rounded to RoundUnits
    ''' decimals. If any text is empty or not numeric, CDbl throws and the Catch below ends the
    ''' method. Fields already assigned keep their new values, while the rest,
    ''' SetNewFitDefaultsGlobals and every record save are skipped.
    ''' </summary>
    Friend Sub SaveFitDefaultGlobals()

        'save all defaults for FrmFitDefaults

        Try
            'garment fit
            udtDefault.FitNotes = rtfNotes.Text
            ' Worked example: with dUnits = 2 and RoundUnits = 2, a combo text of "3" gives
            ' Math.Round(3 / 2, 2) = 1.5 in udtDefault. ResetFitGarmentDefaultsFormControls
            ' multiplies by 2 again to show "3", so a value only round-trips exactly when no
            ' digits are lost to rounding.
            udtDefault.ChestEase = Math.Round(CDbl(cmbChestEase.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.WaistEase = Math.Round(CDbl(cmbWaistEase.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.HipEase = Math.Round(CDbl(cmbHipEase.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.CrotchEase = Math.Round(CDbl(cmbCrotchEase.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            udtDefault.SideArmPoint = Math.Round(CDbl(cmbSideArmPoint.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ArmDrop = Math.Round(CDbl(cmbArmhole.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ShoulderHeight = Math.Round(CDbl(cmbShoulderHeight.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ShoulderLength = Math.Round(CDbl(cmbShoulderLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ShoulderPoint = Math.Round(CDbl(cmbShoulderPoint.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            udtDefault.SleeveLength = Math.Round(CDbl(cmbSleeveLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveHemCir = Math.Round(CDbl(cmbSleeveHemCir.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            udtDefault.FNeckDepth = Math.Round(CDbl(cmbFNeckDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BNeckDepth = Math.Round(CDbl(cmbBNeckDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.NeckWidth = Math.Round(CDbl(cmbNeckWidth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.NeckPoint = Math.Round(CDbl(cmbNeckPoint.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            udtDefault.UFDartLength = Math.Round(CDbl(cmbFUDartLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.UBDartLength = Math.Round(CDbl(cmbBUDartLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.LFDartLength = Math.Round(CDbl(cmbFLDartLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.LBDartLength = Math.Round(CDbl(cmbBLDartLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)


            udtDefault.FDartPosition = Math.Round(CDbl(cmbFDartPosition.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BDartPosition = Math.Round(CDbl(cmbBDartPosition.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.FTorsoDartPosition = Math.Round(CDbl(cmbFTorsoDartPosition.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BTorsoDartPosition = Math.Round(CDbl(cmbBTorsoDartPosition.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            udtDefault.SSMove = Math.Round(CDbl(cmbSsMove.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.CfDrop = Math.Round(CDbl(cmbCfDrop.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.CbDrop = Math.Round(CDbl(cmbCbDrop.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SsDrop = Math.Round(CDbl(cmbSsDrop.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.FCrotchExt = Math.Round(CDbl(cmbFCrotchExt.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BCrotchExt = Math.Round(CDbl(cmbBCrotchExt.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            udtDefault.LowWaist = Math.Round(CDbl(cmbLowWaist.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.HipShape = Math.Round(CDbl(cmbHipShape.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.HipDepth = Math.Round(CDbl(cmbHipDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            'chest width level
            udtDefault.FChestLevel = CDbl(seFArmUpDown.Text)
            ' The chest and crotch level spin edits are stored as typed, with no dUnits division
            ' or rounding. ResetFitGarmentDefaultsFormControls writes them back with plain
            ' ToString, so these pairs round-trip unscaled.
            udtDefault.BChestLevel = CDbl(seBArmUpDown.Text)
            udtDefault.FChestWidth = CDbl(seFArmLeftRight.Text)
            udtDefault.BChestWidth = CDbl(seBArmLeftRight.Text)

            'crotch width level
            udtDefault.FCrotchHeight = CDbl(seFPantUpDown.Text)
            ' Same unscaled handling as the chest levels above. A non-numeric spin edit text stops
            ' the method here as well.
            udtDefault.FCrotchWidth = CDbl(seFPantLeftRight.Text)
            udtDefault.BCrotchHeight = CDbl(seBPantUpDown.Text)
            udtDefault.BCrotchWidth = CDbl(seBPantLeftRight.Text)


            'shell garment
            udtDefault.ShellFinLength = CInt(CDbl(cmbShellLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            ' Unlike the sleeve and knee values, the shell length above is stored as a whole
            ' number with CInt(udtMeas.Cb) subtracted. For example, text 40 with dUnits 1 and Cb
            ' 16.6 gives CInt(40) - CInt(16.6) = 40 - 17 = 23. ResetFitGarmentDefaultsFormControls
            ' adds CInt(udtMeas.Cb) back before scaling.
            udtDefault.ShellSleeveLength = Math.Round(CDbl(cmbShellSleeveLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ShellSleeveHemCir = Math.Round(CDbl(cmbShellSleeveHemCir.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ShellKneeWidth = Math.Round(CDbl(cmbShellKneeWidth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ShellKneeDepth = Math.Round(CDbl(cmbShellKneeDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' Pant length is kept as a whole number, rounded after the division by dUnits.
            udtDefault.ShellPantLength = CInt(Math.Round(CDbl(cmbShellPantLength.Text) / udtGlobal.dUnits))
            ' ShellPantLength on the previous line is whole-number only. Reset multiplies it by
            ' dUnits without adding anything back.
            udtDefault.ShellPantHemCir = Math.Round(CDbl(cmbShellPantHemCir.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            'update defaults based on a few special cases.
            SetNewFitDefaultsGlobals()

            'save temporary defaults
            If gbSaveDefaults = True Then
                ' The temporary defaults record uses GarmentType 0. The existence check decides
                ' between updating that record and saving a new one, and this only runs after
                ' SetNewFitDefaultsGlobals has clamped LowWaist and HipDepth in udtDefault.
                udtDefault.GarmentType = 0
                If CheckforTempFitDefaultsRecord() = True Then
                    UpdateTempFitDefaults()
                Else
                    SaveTempFitDefaults()
                End If
            End If

            'save garment fit defaults
            If gbSaveSlopers = True Then
                ' Only the sloper branch calls SetSloperOverlayGlobals, so udtShell is refreshed
                ' from udtDefault before the type 1 record is checked and written.
                udtDefault.GarmentType = 1
                SetSloperOverlayGlobals()
                If CheckforFitDefaultsRecord() = True Then
                    UpdateFitDefaultsRecord()
                Else
                    SaveFitDefaultsRecord()
                End If

            End If

            ' Several gbSave flags can be set together. Each writes a record with the same
            ' udtDefault field values, differing only in GarmentType, which afterwards holds the
            ' number of the last branch taken.
            If gbSaveTops = True Then
                udtDefault.GarmentType = 2
                If CheckforFitDefaultsRecord() = True Then
                    UpdateFitDefaultsRecord()
                Else
                    SaveFitDefaultsRecord()
                End If
            End If

            ' Dresses use garment type 3, with the same check-then-update-or-save pattern.
            If gbSaveDresses = True Then
                udtDefault.GarmentType = 3
                If CheckforFitDefaultsRecord() = True Then
                    UpdateFitDefaultsRecord()
                Else
                    SaveFitDefaultsRecord()
                End If
            End If

            ' Jackets use garment type 4.
            If gbSaveJackets = True Then
                udtDefault.GarmentType = 4
                If CheckforFitDefaultsRecord() = True Then
                    UpdateFitDefaultsRecord()
                Else
                    SaveFitDefaultsRecord()
                End If
            End If

            ' Jumpsuits use garment type 5, which is also in both the upper-body and crotch groups
            ' of OpenFitDefaultsWithSettings.
            If gbSaveJumpsuits = True Then
                udtDefault.GarmentType = 5
                If CheckforFitDefaultsRecord() = True Then
                    UpdateFitDefaultsRecord()
                Else
                    SaveFitDefaultsRecord()
                End If
            End If

            ' Pants use garment type 6.
            If gbSavePants = True Then
                udtDefault.GarmentType = 6
                If CheckforFitDefaultsRecord() = True Then
                    UpdateFitDefaultsRecord()
                Else
                    SaveFitDefaultsRecord()
                End If
            End If

            ' Skirts use garment type 8, one of only two types that OpenFitDefaultsWithSettings
            ' refills with the waist, hip-shape and waist-dart settings.
            If gbSaveSkirts = True Then
                udtDefault.GarmentType = 8
                If CheckforFitDefaultsRecord() = True Then
                    UpdateFitDefaultsRecord()
                Else
                    SaveFitDefaultsRecord()
                End If
            End If

            ' Swimwear uses garment type 12, which does not appear in any Select Case of
            ' OpenFitDefaultsWithSettings.
            If gbSaveSwimwear = True Then
                udtDefault.GarmentType = 12
                If CheckforFitDefaultsRecord() = True Then
                    UpdateFitDefaultsRecord()
                Else
                    SaveFitDefaultsRecord()
                End If
            End If

            ' Toddlers use type 14, and infants below use 13. The order here follows the flags,
            ' not the type numbers, so if both flags are set GarmentType ends at 13.
            If gbSaveToddlers = True Then
                udtDefault.GarmentType = 14
                If CheckforFitDefaultsRecord() = True Then
                    UpdateFitDefaultsRecord()
                Else
                    SaveFitDefaultsRecord()
                End If
            End If

            If gbSaveInfants = True Then
                udtDefault.GarmentType = 13
                If CheckforFitDefaultsRecord() = True Then
                    UpdateFitDefaultsRecord()
                Else
                    SaveFitDefaultsRecord()
                End If
            End If

        Catch ex As Exception
            ' GetCurrentMethod.Name supplies this method's name to GeneralError along with the
            ' exception. The exception is not rethrown, so the caller continues as though the save
            ' had finished.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Copies udtDefault into the working udtSetting and udtStyle, fixing a few values first.
    ''' SaveFitDefaultGlobals calls it after every control is read and before any record is written,
    ''' so the clamped LowWaist and HipDepth are also the values saved.
    ''' </summary>
    Friend Sub SetNewFitDefaultsGlobals()

        'adjust hip level if less than waist.
        If udtDefault.LowWaist < udtMeas.WaistCir Then
            ' LowWaist is raised to at least the waist measurement, for example from 28 to 30 when
            ' WaistCir is 30. This changes udtDefault, not just udtSetting.
            udtDefault.LowWaist = udtMeas.WaistCir
        End If

        'update settings
        'ease
        udtSetting.ChestEase = udtDefault.ChestEase
        udtSetting.WaistEase = udtDefault.WaistEase
        udtSetting.HipEase = udtDefault.HipEase
        udtSetting.CrotchEase = udtDefault.CrotchEase

        'shoulder and armhole
        udtSetting.SideArmPoint = udtDefault.SideArmPoint
        udtSetting.Armdrop = udtDefault.ArmDrop
        ' Armdrop and ArmDropSetting both receive the same default.
        udtSetting.ArmDropSetting = udtDefault.ArmDrop
        udtSetting.ShoulderLength = udtDefault.ShoulderLength
        udtSetting.ShoulderPoint = udtDefault.ShoulderPoint
        udtSetting.ShoulderHeight = udtDefault.ShoulderHeight
        ' The slopes are rebuilt from udtMeas on each call rather than added to the previous
        ' gdFSlope and gdBSlope, so repeated saves do not pile up the offset. For example, FSlope
        ' 2 with ShoulderHeight 0.5 gives 2.5.
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight

        'neck
        udtSetting.FNeckDepth = udtDefault.FNeckDepth
        udtSetting.BNeckDepth = udtDefault.BNeckDepth
        udtSetting.NeckWidth = udtDefault.NeckWidth
        udtSetting.NeckPoint = udtDefault.NeckPoint

        'neck point
        If udtSetting.NeckPoint = 0 Then
            ' In every branch the front point ends up as the negated NeckPoint and the back point
            ' equals it. For example, 0.25 gives front -0.25 and back 0.25, and -0.25 gives front
            ' 0.25 (via Math.Abs) and back -0.25.
            udtSetting.FNeckPoint = 0
            udtSetting.BNeckPoint = 0
        ElseIf udtSetting.NeckPoint > 0 Then
            udtSetting.FNeckPoint = -udtSetting.NeckPoint
            udtSetting.BNeckPoint = udtSetting.NeckPoint
        ElseIf udtSetting.NeckPoint < 0 Then
            udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
            udtSetting.BNeckPoint = udtSetting.NeckPoint
        End If

        'shoulder point
        If udtSetting.ShoulderPoint = 0 Then
            ' Shoulder point uses the same sign split as the neck point: front = -ShoulderPoint,
            ' back = ShoulderPoint.
            udtSetting.FShoulderPoint = 0
            udtSetting.BShoulderPoint = 0
        ElseIf udtSetting.ShoulderPoint > 0 Then
            udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
            udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
        ElseIf udtSetting.ShoulderPoint < 0 Then
            udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
            udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
        End If

        'darts
        udtSetting.UFDartLength = udtDefault.UFDartLength
        udtSetting.UBDartLength = udtDefault.UBDartLength
        udtSetting.LFDartLength = udtDefault.LFDartLength
        udtSetting.LBDartLength = udtDefault.LBDartLength
        ' BShoulderDartLength is not read from any control in SaveFitDefaultGlobals, so udtSetting
        ' gets whatever udtDefault already holds.
        udtSetting.BShoulderDartLength = udtDefault.BShoulderDartLength
        udtSetting.FDartPosition = udtDefault.FDartPosition
        udtSetting.BDartPosition = udtDefault.BDartPosition
        udtSetting.FTorsoDartPosition = udtDefault.FTorsoDartPosition
        udtSetting.BTorsoDartPosition = udtDefault.BTorsoDartPosition

        ' Dart counts go into udtStyle rather than udtSetting. They are not taken from controls in
        ' SaveFitDefaultGlobals.
        udtStyle.NumFWaistDarts = udtDefault.NumFWaistDarts
        udtStyle.NumBWaistDarts = udtDefault.NumBWaistDarts
        udtStyle.NumFTorsoDarts = udtDefault.NumFTorsoDarts
        udtStyle.NumBTorsoDarts = udtDefault.NumBTorsoDarts

        'waist and hip
        udtSetting.SSMove = udtDefault.SSMove
        udtSetting.CfDrop = udtDefault.CfDrop
        udtSetting.CbDrop = udtDefault.CbDrop
        udtSetting.SsDrop = udtDefault.SsDrop
        udtSetting.FCrotchExt = udtDefault.FCrotchExt
        udtSetting.BCrotchExt = udtDefault.BCrotchExt
        udtSetting.LowWaist = udtDefault.LowWaist
        udtSetting.HipShape = udtDefault.HipShape
        ' A zero hip depth defaults to Height / 8 via CInt, for example 65 to 8.125 to 8. CInt
        ' rounds halves to even, so 68 gives 8.5 and then 8. The clamp then limits the result, so
        ' a computed default is also kept at most gdCrotchDepth - 2; for example, crotch depth 9
        ' caps it at 7.
        If udtDefault.HipDepth = 0 Then udtDefault.HipDepth = CInt(udtMeas.Height / 8)
        If udtDefault.HipDepth > gdCrotchDepth - 2 Then  'insure hip is at least 2" above crotch
            udtDefault.HipDepth = gdCrotchDepth - 2
        End If
        ' The clamped hip depth is written back to udtDefault before this copy, so saved records
        ' and settings agree.
        udtSetting.HipDepth = udtDefault.HipDepth

        'wildcut rather is a style not setting option
        udtStyle.WildCut = udtDefault.WildCut

        'chest width levels
        udtSetting.FChestLevel = udtDefault.FChestLevel
        udtSetting.BChestLevel = udtDefault.BChestLevel
        udtSetting.FChestWidth = udtDefault.FChestWidth
        udtSetting.BChestWidth = udtDefault.BChestWidth

        'crotch width levels
        udtSetting.FCrotchHeight = udtDefault.FCrotchHeight
        udtSetting.BCrotchHeight = udtDefault.BCrotchHeight
        udtSetting.FCrotchWidth = udtDefault.FCrotchWidth
        udtSetting.BCrotchWidth = udtDefault.BCrotchWidth


    End Sub

    ''' <summary>
    ''' Refills udtDefault from the current udtSetting and udtStyle, with giGarmentType choosing
    ''' which groups are copied. Fields outside a type's groups keep their earlier udtDefault
    ''' values. Waist and hip ease, the lower dart lengths and hip depth are copied for every type.
    ''' </summary>
    Friend Sub OpenFitDefaultsWithSettings()

        Select Case giGarmentType
            ' The upper-body group covers types 1 to 5 and 13. For example, type 8 skips it and
            ' keeps its old chest ease and neck values.
            Case 1, 2, 3, 4, 5, 13

                'garment fit
                udtDefault.ChestEase = udtSetting.ChestEase
                udtDefault.SideArmPoint = udtSetting.SideArmPoint
                udtDefault.ArmDrop = udtSetting.Armdrop
                udtDefault.ShoulderHeight = udtSetting.ShoulderHeight
                udtDefault.ShoulderLength = udtSetting.ShoulderLength
                udtDefault.ShoulderPoint = udtSetting.ShoulderPoint

                'neck
                udtDefault.FNeckDepth = udtSetting.FNeckDepth
                udtDefault.BNeckDepth = udtSetting.BNeckDepth
                udtDefault.NeckWidth = udtSetting.NeckWidth
                udtDefault.NeckPoint = udtSetting.NeckPoint

                'darts
                udtDefault.UFDartLength = udtSetting.UFDartLength
                udtDefault.UBDartLength = udtSetting.UBDartLength
                udtDefault.NumFTorsoDarts = udtStyle.NumFTorsoDarts
                udtDefault.NumBTorsoDarts = udtStyle.NumBTorsoDarts
                udtDefault.FTorsoDartPosition = udtSetting.FTorsoDartPosition
                udtDefault.BTorsoDartPosition = udtSetting.BTorsoDartPosition


                'chest width levels
                udtDefault.FChestLevel = udtSetting.FChestLevel
                udtDefault.BChestLevel = udtSetting.BChestLevel
                udtDefault.FChestWidth = udtSetting.FChestWidth
                udtDefault.BChestWidth = udtSetting.BChestWidth
        End Select

        'ease
        udtDefault.WaistEase = udtSetting.WaistEase
        udtDefault.HipEase = udtSetting.HipEase

        Select Case giGarmentType
            ' The crotch group covers types 1, 5, 6, 13 and 14, so type 8 does not take crotch
            ' ease or the crotch width levels.
            Case 1, 5, 6, 13, 14
                'crotch ease
                udtDefault.CrotchEase = udtSetting.CrotchEase
                udtDefault.FCrotchExt = udtSetting.FCrotchExt
                udtDefault.BCrotchExt = udtSetting.BCrotchExt

                'wildcut rather is a style and not setting
                udtDefault.WildCut = udtStyle.WildCut

                ' KneeWidth in udtDefault comes from KneeCir in the settings.
                udtDefault.KneeWidth = udtSetting.KneeCir
                'kneeldepth
                If udtSetting.KneeDepth = 0 Then udtSetting.KneeDepth = CInt(gdSideseam * 0.5)

                ' When KneeDepth was zero, the line above set udtSetting.KneeDepth to half of
                ' gdSideseam with CInt, for example 41 to 20.5 to 20 (round half to even). That
                ' change persists in the settings as well as being copied here.
                udtDefault.KneeDepth = udtSetting.KneeDepth

                'crotch width levels
                udtDefault.FCrotchHeight = udtSetting.FCrotchHeight
                udtDefault.BCrotchHeight = udtSetting.BCrotchHeight
                udtDefault.FCrotchWidth = udtSetting.FCrotchWidth
                udtDefault.BCrotchWidth = udtSetting.BCrotchWidth
        End Select

        Select Case giGarmentType
            ' Only types 6 and 8 take the waist drops, low waist, hip shape, waist dart positions
            ' and waist dart counts.
            Case 6, 8
                udtDefault.SSMove = udtSetting.SSMove
                udtDefault.CfDrop = udtSetting.CfDrop
                udtDefault.CbDrop = udtSetting.CbDrop
                udtDefault.SsDrop = udtSetting.SsDrop
                udtDefault.LowWaist = udtSetting.LowWaist
                udtDefault.HipShape = udtSetting.HipShape
                udtDefault.FDartPosition = udtSetting.FDartPosition
                udtDefault.BDartPosition = udtSetting.BDartPosition
                udtDefault.NumFWaistDarts = udtStyle.NumFWaistDarts
                udtDefault.NumBWaistDarts = udtStyle.NumBWaistDarts
        End Select

        ' The lower dart lengths are copied for every garment type, outside any Select Case.
        udtDefault.LFDartLength = udtSetting.LFDartLength
        udtDefault.LBDartLength = udtSetting.LBDartLength

        ' Here a zero hip depth becomes gdCrotchDepth - 2 directly, for example 10 to 8, and is
        ' stored in udtSetting. SetNewFitDefaultsGlobals starts from Height / 8 instead. A nonzero
        ' value is not clamped in this method.
        If udtSetting.HipDepth = 0 Then udtSetting.HipDepth = gdCrotchDepth - 2 'insure hip is at least 2" above crotch

        udtDefault.HipDepth = udtSetting.HipDepth

    End Sub

    ''' <summary>
    ''' Inverse of the reads in SaveFitDefaultGlobals: each stored value is multiplied by dUnits,
    ''' rounded to RoundUnits and shown as text. For example, a stored 1.5 with dUnits 2 displays
    ''' "3". Any exception ends the method at the Catch, leaving later controls unchanged.
    ''' </summary>
    Friend Sub ResetFitGarmentDefaultsFormControls()

        'reset the form variables
        Try
            'garment fit 
            cmbChestEase.Text = Math.Round(udtDefault.ChestEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbWaistEase.Text = Math.Round(udtDefault.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbHipEase.Text = Math.Round(udtDefault.HipEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbCrotchEase.Text = Math.Round(udtDefault.CrotchEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            cmbSideArmPoint.Text = Math.Round(udtDefault.SideArmPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbArmhole.Text = Math.Round(udtDefault.ArmDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbShoulderHeight.Text = Math.Round(udtDefault.ShoulderHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbShoulderLength.Text = Math.Round(udtDefault.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbShoulderPoint.Text = Math.Round(udtDefault.ShoulderPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            cmbFNeckDepth.Text = Math.Round(udtDefault.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbBNeckDepth.Text = Math.Round(udtDefault.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbNeckWidth.Text = Math.Round(udtDefault.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbNeckPoint.Text = Math.Round(udtDefault.NeckPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            cmbFUDartLength.Text = Math.Round(udtDefault.UFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbBUDartLength.Text = Math.Round(udtDefault.UBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbFLDartLength.Text = Math.Round(udtDefault.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbBLDartLength.Text = Math.Round(udtDefault.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            cmbFDartPosition.Text = Math.Round(udtDefault.FDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbBDartPosition.Text = Math.Round(udtDefault.BDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbFTorsoDartPosition.Text = Math.Round(udtDefault.FTorsoDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbBTorsoDartPosition.Text = Math.Round(udtDefault.BTorsoDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            cmbSsMove.Text = Math.Round(udtDefault.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbCfDrop.Text = Math.Round(udtDefault.CfDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbCbDrop.Text = Math.Round(udtDefault.CbDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbSsDrop.Text = Math.Round(udtDefault.SsDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbFCrotchExt.Text = Math.Round(udtDefault.FCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbBCrotchExt.Text = Math.Round(udtDefault.BCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            cmbLowWaist.Text = Math.Round(udtDefault.LowWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbHipShape.Text = Math.Round(udtDefault.HipShape * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbHipDepth.Text = Math.Round(udtDefault.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            ' Checkboxes take the stored booleans directly, with no unit conversion.
            chkWildCut.Checked = udtDefault.WildCut
            chkZeroEase.Checked = udtDefault.ZeroEase

            'chest width level
            seFArmUpDown.Text = udtDefault.FChestLevel.ToString
            ' The spin edits get the raw stored numbers, matching the unscaled reads in
            ' SaveFitDefaultGlobals.
            seFArmLeftRight.Text = udtDefault.FChestWidth.ToString
            seBArmUpDown.Text = udtDefault.BChestLevel.ToString
            seBArmLeftRight.Text = udtDefault.BChestWidth.ToString

            'crotch width level
            seFPantUpDown.Text = udtDefault.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtDefault.FCrotchWidth.ToString
            seBPantUpDown.Text = udtDefault.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtDefault.BCrotchWidth.ToString

            'shell garment
            cmbShellLength.Text = Math.Round((udtDefault.ShellFinLength + CInt(udtMeas.Cb)) * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            ' The shell length line above adds CInt(udtMeas.Cb) back before scaling. For example,
            ' stored 23 with Cb 16.6 and dUnits 1 shows "40", undoing the subtraction made on
            ' save.
            cmbShellSleeveLength.Text = Math.Round(udtDefault.ShellSleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbShellSleeveHemCir.Text = Math.Round(udtDefault.ShellSleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbShellKneeWidth.Text = Math.Round(udtDefault.ShellKneeWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbShellKneeDepth.Text = Math.Round(udtDefault.ShellKneeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            ' The pant length was stored as a whole number after dividing, so it displays as that
            ' integer times dUnits. For example, 30 with dUnits 2 shows "60".
            cmbShellPantLength.Text = Math.Round(udtDefault.ShellPantLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbShellPantHemCir.Text = Math.Round(udtDefault.ShellPantHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString


            ' The radio button arrays are indexed by dart count. The IsNot Nothing test skips
            ' counts whose slot is empty, but a count past the array bound throws and ends the
            ' method at the Catch, so any later button lines do not run.
            If DFTorsoDartBtns(udtDefault.NumFTorsoDarts) IsNot Nothing Then DFTorsoDartBtns(udtDefault.NumFTorsoDarts).Checked = True
            If DBTorsoDartBtns(udtDefault.NumBTorsoDarts) IsNot Nothing Then DBTorsoDartBtns(udtDefault.NumBTorsoDarts).Checked = True
            If DFWaistDartBtns(udtDefault.NumFWaistDarts) IsNot Nothing Then DFWaistDartBtns(udtDefault.NumFWaistDarts).Checked = True
            If DBWaistDartBtns(udtDefault.NumBWaistDarts) IsNot Nothing Then DBWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True

        Catch ex As Exception
            ' Same reporting as in SaveFitDefaultGlobals: the method name and exception go to
            ' GeneralError, and execution returns to the caller.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Copies udtDefault into the udtShell template. In this module it is called only from the
    ''' sloper branch of SaveFitDefaultGlobals, after SetNewFitDefaultsGlobals, so udtShell receives
    ''' the clamped LowWaist and HipDepth.
    ''' </summary>
    Friend Sub SetSloperOverlayGlobals()

        'this sub fills the defaults for garment template settings

        'set shell fit settings with existing settings for fit.
        udtShell.ChestEase = udtDefault.ChestEase
        udtShell.WaistEase = udtDefault.WaistEase
        udtShell.HipEase = udtDefault.HipEase
        udtShell.CrotchEase = udtDefault.CrotchEase
        ' FinLength receives ShellFinLength, which is held as the entered length minus
        ' CInt(udtMeas.Cb), not the full length.
        udtShell.FinLength = udtDefault.ShellFinLength
        udtShell.SleeveLength = udtDefault.ShellSleeveLength
        udtShell.SleeveHem = udtDefault.ShellSleeveHemCir

        'neck
        udtShell.FNeckDepth = udtDefault.FNeckDepth
        udtShell.BNeckDepth = udtDefault.BNeckDepth
        udtShell.NeckPoint = udtDefault.NeckPoint
        udtShell.NeckWidth = udtDefault.NeckWidth

        ' Same sign split as in SetNewFitDefaultsGlobals, applied to udtShell: front = -NeckPoint,
        ' back = NeckPoint.
        If udtShell.NeckPoint = 0 Then
            udtShell.FNeckPoint = 0
            udtShell.BNeckPoint = 0
        ElseIf udtShell.NeckPoint > 0 Then
            udtShell.FNeckPoint = -udtShell.NeckPoint
            udtShell.BNeckPoint = udtShell.NeckPoint
        ElseIf udtShell.NeckPoint < 0 Then
            udtShell.FNeckPoint = Math.Abs(udtShell.NeckPoint)
            udtShell.BNeckPoint = udtShell.NeckPoint
        End If

        'armhole drop
        udtShell.ArmDropSetting = udtDefault.ArmDrop

        'dart lengths
        udtShell.LFDartLength = udtDefault.LFDartLength
        udtShell.LBDartLength = udtDefault.LBDartLength
        udtShell.UFDartLength = udtDefault.UFDartLength
        udtShell.UBDartLength = udtDefault.UBDartLength
        udtShell.FDartPosition = udtDefault.FDartPosition
        udtShell.BDartPosition = udtDefault.BDartPosition
        ' Dart counts come from udtDefault, the same values SetNewFitDefaultsGlobals copies into
        ' udtStyle.
        udtShell.NumFTorsoDarts = udtDefault.NumFTorsoDarts
        udtShell.NumBTorsoDarts = udtDefault.NumBTorsoDarts
        udtShell.NumFWaistDarts = udtDefault.NumFWaistDarts
        udtShell.NumBWaistDarts = udtDefault.NumBWaistDarts

        'armhole (side armhole point)
        udtShell.SideArmPoint = udtDefault.SideArmPoint

        'waist and hip
        udtShell.LowWaist = udtDefault.LowWaist
        udtShell.SsMove = udtDefault.SSMove
        udtShell.CfDrop = udtDefault.CfDrop
        udtShell.CbDrop = udtDefault.CbDrop
        udtShell.SsDrop = udtDefault.SsDrop
        udtShell.FCrotchExt = udtDefault.FCrotchExt
        udtShell.BCrotchExt = udtDefault.BCrotchExt

        ' LowHipDepth is filled from HipShape, while HipDepth on the next line gets the hip depth
        ' that was already clamped to gdCrotchDepth - 2.
        udtShell.LowHipDepth = udtDefault.HipShape
        udtShell.HipDepth = udtDefault.HipDepth
        ' Knee values come from the shell fields, not from udtDefault.KneeDepth and KneeWidth,
        ' which OpenFitDefaultsWithSettings fills.
        udtShell.KneeDepth = udtDefault.ShellKneeDepth
        udtShell.KneeWidth = udtDefault.ShellKneeWidth
        udtShell.PantsFinLength = udtDefault.ShellPantLength
        udtShell.PantsHemCir = udtDefault.ShellPantHemCir


        'wild cut rather a style than setting
        udtShell.WildCut = udtDefault.WildCut

        ' Chest and crotch levels are passed on unscaled, as they were read from the spin edits.
        udtShell.FChestWidth = udtDefault.FChestWidth
        udtShell.BChestWidth = udtDefault.BChestWidth
        udtShell.FChestLevel = udtDefault.FChestLevel
        udtShell.BChestLevel = udtDefault.BChestLevel


        udtShell.FCrotchHeight = udtDefault.FCrotchHeight
        udtShell.BCrotchHeight = udtDefault.BCrotchHeight
        udtShell.FCrotchWidth = udtDefault.FCrotchWidth
        udtShell.BCrotchWidth = udtDefault.BCrotchWidth

    End Sub
End Module
