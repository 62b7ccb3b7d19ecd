''' <summary>
''' Moves design default measurements between the defaults form, the shared udtDefault record, the
''' working udtSetting and udtStyle records, and the stored defaults records. Saving reads each form
''' box in display units and converts it to stored units. It then calls SetNewGlobals to push the
''' values into the working settings and recompute lengths, and writes one record for each garment
''' flag that is set. OpenDesignDefaultsWithSettings works the other way, copying current settings
''' back into udtDefault for the active garment type. ResetDefaultsFormControls refills the form
''' from udtDefault by multiplying by the same unit factor, and all three routines work on
''' module-wide state instead of parameters.
''' </summary>
Module modDesignDefaultSaveGlobals
    ''' <summary>
    ''' Reads every defaults box on the form, stores the converted values in udtDefault, refreshes
    ''' the working globals, and then inserts or updates the stored records chosen by the gbSave
    ''' flags. A box with empty or non-numeric text makes CDbl or CInt throw. The catch then reports
    ''' it, fields assigned before that point keep their new values, and no record is written.
    ''' </summary>
    Friend Sub SaveDesignDefaultsGlobals()

        ' Saves all global values in design defaults structure
        Try
            ' Seam allowance is the only field converted with ConvertCMIN in metric mode. In
            ' inches mode the box text is assigned as it stands and converted implicitly to the
            ' field's type, and any other iUnits value leaves SeamAll unchanged.
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    udtDefault.SeamAll = cmbSeams.Text
                Case 1 'metric
                    udtDefault.SeamAll = ConvertCMIN(CDbl(cmbSeams.Text))
            End Select
            ' Facing and hem width take the raw text in inches mode and divide by dUnits only in
            ' metric mode, unlike the fields below, which divide by dUnits in either mode.
            Select Case udtGlobal.iUnits
                Case 0 'inches
                    udtDefault.FacingWidth = cmbFacings.Text
                    udtDefault.HemWidth = cmbHemWidth.Text

                Case 1 'metric
                    ' Dividing by dUnits turns a displayed value back into stored units, and
                    ' Math.Round keeps RoundUnits decimals; with dUnits of 2 and RoundUnits of 2,
                    ' a box reading 5 stores 2.5.
                    udtDefault.FacingWidth = Math.Round(CDbl(cmbFacings.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
                    udtDefault.HemWidth = Math.Round(CDbl(cmbHemWidth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            End Select
            ' Notes is saved as plain text with no unit conversion.
            udtDefault.Notes = rtfNotes.Text
            udtDefault.SleeveHemWidth = Math.Round(CDbl(cmbSleeveHemWidth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveElbowDepth = Math.Round(CDbl(cmbSleeveElbowDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveElbowCir = Math.Round(CDbl(cmbSleeveElbowCir.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveCuffWidth = Math.Round(CDbl(cmbSleeveCuffWidth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveCuffLength = Math.Round(CDbl(cmbSleeveCuffLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveCapHeight = Math.Round(CDbl(cmbSleeveCapHeight.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.CollarWidth = Math.Round(CDbl(cmbCollar.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.WaistbandWidth = Math.Round(CDbl(cmbWaistband.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.KneeWidth = Math.Round(CDbl(cmbKneeWidth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.KneeDepth = Math.Round(CDbl(cmbKneeDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' Whole-number fields parse the text with CInt, divide by dUnits and round again with
            ' CInt, which rounds halves to even: with dUnits of 2, a box reading 25 gives 12.5 and
            ' stores 12, while 27 gives 13.5 and stores 14.
            udtDefault.PantFlare = CInt(CInt(cmbPantFlare.Text) / udtGlobal.dUnits)
            ' A zero sheath finish length falls back to the knee depth assigned just above; for
            ' every garment type except Blouse it is replaced by the knee-length value at the end
            ' of this block anyway.
            If udtDefault.SheathFinLength = 0 Then
                udtDefault.SheathFinLength = CInt(udtDefault.KneeDepth)
            End If
            If udtDefault.FinLength = 0 Then udtDefault.FinLength = CInt(udtDefault.HipDepth)
            udtDefault.HemFlare = CInt(CInt(cmbFlare.Text) / udtGlobal.dUnits)
            udtDefault.FlareDepth = CInt(CInt(cmbFlareDepth.Text) / udtGlobal.dUnits)
            udtDefault.UFDartLength = Math.Round(CDbl(cmbFUDartLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.UBDartLength = Math.Round(CDbl(cmbBUDartLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.LFDartLength = Math.Round(CDbl(cmbFLDartLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.LBDartLength = Math.Round(CDbl(cmbBLDartLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.FDartPosition = Math.Round(CDbl(cmbFDartPosition.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BDartPosition = Math.Round(CDbl(cmbBDartPosition.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BTorsoDartPosition = Math.Round(CDbl(cmbBTorsoDartPosition.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.CfExtension = Math.Round(CDbl(cmbCfExtension.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.CbExtension = Math.Round(CDbl(cmbCbExtension.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PktOpen = Math.Round(CDbl(cmbPktOpen.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PktDepth = Math.Round(CDbl(cmbPktDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BagDepth = Math.Round(CDbl(cmbPktBag.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantAnkleLen = CInt(CInt(DcmbPantAnkleLen.Text) / udtGlobal.dUnits)
            udtDefault.PantAnkleHem = Math.Round(CDbl(DcmbPantAnkleHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantBermudaLen = CInt(CInt(DcmbPantBermudaLen.Text) / udtGlobal.dUnits)
            udtDefault.PantBermudaHem = Math.Round(CDbl(DcmbPantBermudaHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantCapriLen = CInt(CInt(DcmbPantCapriLen.Text) / udtGlobal.dUnits)
            udtDefault.PantCapriHem = Math.Round(CDbl(DcmbPantCapriHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantKneeLen = CInt(CInt(DcmbPantKneeLen.Text) / udtGlobal.dUnits)
            udtDefault.PantKneeHem = Math.Round(CDbl(DcmbPantKneeHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantShortsLen = CInt(CInt(DcmbPantShortsLen.Text) / udtGlobal.dUnits)
            udtDefault.PantShortsHem = Math.Round(CDbl(DcmbPantShortsHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' PantsFinLength and PantHemCir are read again from the ankle boxes, so in this method
            ' they follow the ankle option; PantHemCir is rounded to a whole number with CInt,
            ' while PantAnkleHem above keeps RoundUnits decimals.
            udtDefault.PantsFinLength = CInt(CInt(DcmbPantAnkleLen.Text) / udtGlobal.dUnits)
            udtDefault.PantHemCir = CInt(CInt(DcmbPantAnkleHem.Text) / udtGlobal.dUnits)
            udtDefault.SleeveElbowLen = Math.Round(CDbl(DcmbSleeveElbowLen.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveElbowHem = Math.Round(CDbl(DcmbSleeveElbowHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveShortLen = Math.Round(CDbl(DcmbSleeveShortLen.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveShortHem = Math.Round(CDbl(DcmbSleeveShortHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveThreeQtrLen = Math.Round(CDbl(DcmbSleeveThreeQtrLen.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveThreeQtrHem = Math.Round(CDbl(DcmbSleeveThreeQtrHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveWristLen = Math.Round(CDbl(DcmbSleeveWristLen.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveWristHem = Math.Round(CDbl(DcmbSleeveWristHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' Underarm length and hem circumference are taken from the wrist boxes, not from
            ' whichever sleeve length option is selected.
            udtDefault.SleeveUnderarmLength = Math.Round(CDbl(DcmbSleeveWristLen.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveHemCir = Math.Round(CDbl(DcmbSleeveWristHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SkirtMiniLen = CInt(CInt(DcmbSkirtMiniLen.Text) / udtGlobal.dUnits)
            udtDefault.SkirtKneeLen = CInt(CInt(DcmbSkirtKneeLen.Text) / udtGlobal.dUnits)
            udtDefault.SkirtMidiLen = CInt(CInt(DcmbSkirtMidiLen.Text) / udtGlobal.dUnits)
            udtDefault.SkirtMaxiLen = CInt(CInt(DcmbSkirtMaxiLen.Text) / udtGlobal.dUnits)
            udtDefault.SkirtFloorLen = CInt(CInt(DcmbSkirtFloorLen.Text) / udtGlobal.dUnits)
            ' FinLength ends up as the skirt knee length here, replacing any earlier value, unless
            ' the Blouse case below overwrites it with the blouse length.
            udtDefault.FinLength = CInt(CInt(DcmbSkirtKneeLen.Text) / udtGlobal.dUnits)
            ' Sheath boxes show a total length that includes the Cb measurement, so Cb, rounded to
            ' a whole number, is subtracted before storing; ResetDefaultsFormControls adds it
            ' back. With dUnits of 1 and Cb of 16, a box reading 38 stores 22.
            udtDefault.SheathShortLen = CInt(CInt(DcmbSheathBlouseLen.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathMiniLen = CInt(CInt(DcmbSheathMiniLen.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathKneeLen = CInt(CInt(DcmbSheathKneeLen.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathMidiLen = CInt(CInt(DcmbSheathMidiLen.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathMaxiLen = CInt(CInt(DcmbSheathMaxiLen.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathFloorLen = CInt(CInt(DcmbSheathFloorLen.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            ' Blouses take their finish length from the blouse-length box; every other garment
            ' type sets the sheath finish length from the knee-length box, both measured past Cb.
            Select Case giGarmentType
                Case EnumGarmentType.Blouse
                    udtDefault.FinLength = CInt(CInt(DcmbSheathBlouseLen.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
                Case Else
                    udtDefault.SheathFinLength = CInt(CInt(DcmbSheathKneeLen.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            End Select
            ' SetNewGlobals runs after udtDefault is filled and before any record is written, so
            ' the records get its side effect: a zero udtDefault.KneeDepth is replaced inside it,
            ' and that replacement is what gets stored.
            SetNewGlobals()


            ' Each gbSave flag is checked on its own, so one call may write several records.
            ' GarmentType is set to the flag's code, 0 to 8, just before the existence check,
            ' because the check, update and insert routines take no arguments. Afterwards
            ' GarmentType holds the code of the last flag that was set, or its earlier value if
            ' none was.
            If gbSaveDefaults Then
                udtDefault.GarmentType = 0
                ' The temporary defaults have their own check, update and insert routines; an
                ' existing record is updated, otherwise a new one is inserted.
                If CheckforTempDesignDefaultsRecord() Then
                    UpdateTempDesignDefaults()
                Else : SaveTempDesignDefaults()
                End If
            End If
            If gbSaveSlopers Then
                udtDefault.GarmentType = 1
                ' Only the sloper pass calls SetSloperOverlayGlobals, after GarmentType is set to
                ' 1 and before the record is looked up.
                SetSloperOverlayGlobals()
                If CheckforDesignDefaultsRecord() Then
                    UpdateDesignDefaultsRecord()
                Else : SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveTops Then
                udtDefault.GarmentType = 2
                If CheckforDesignDefaultsRecord() Then
                    UpdateDesignDefaultsRecord()
                Else : SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveDresses Then
                udtDefault.GarmentType = 3
                If CheckforDesignDefaultsRecord() Then
                    UpdateDesignDefaultsRecord()
                Else : SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveJackets Then
                udtDefault.GarmentType = 4
                If CheckforDesignDefaultsRecord() Then
                    UpdateDesignDefaultsRecord()
                Else : SaveDesignDefaultsRecord()
                End If
            End If

            If gbSaveJumpsuits Then
                udtDefault.GarmentType = 5
                If CheckforDesignDefaultsRecord() Then
                    UpdateDesignDefaultsRecord()
                Else : SaveDesignDefaultsRecord()
                End If
            End If

            If gbSavePants Then
                udtDefault.GarmentType = 6
                If CheckforDesignDefaultsRecord() Then
                    UpdateDesignDefaultsRecord()
                Else : SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveSheaths Then
                udtDefault.GarmentType = 7
                If CheckforDesignDefaultsRecord() Then
                    UpdateDesignDefaultsRecord()
                Else : SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveSkirts Then
                udtDefault.GarmentType = 8
                If CheckforDesignDefaultsRecord() Then
                    UpdateDesignDefaultsRecord()
                Else : SaveDesignDefaultsRecord()
                End If
            End If
        Catch ex As Exception
            ' The current method's name is found by reflection and passed with the exception to
            ' GeneralError, so the report names this routine.
            Dim StrMethodName As String
            StrMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(StrMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies udtDefault into the working records: measurements go to udtSetting, and dart counts,
    ''' fit and length options go to udtStyle. A zero KneeDepth is first replaced by half of
    ''' gdSideseam plus 3 and written back to udtDefault as well; with gdSideseam of 40 that gives
    ''' 23. The garment type then chooses which length routines run, and sleeve and pant lengths are
    ''' recomputed for every type.
    ''' </summary>
    Friend Sub SetNewGlobals()
        udtStyle.FDarts = udtDefault.FDarts
        udtStyle.CrotchCut = udtDefault.PantCrotchCut
        udtStyle.WaistFit = udtDefault.WaistFit

        'INITIALIZE GLOBALS TO DEFAULT SETTINGS
        udtSetting.SeamAll = udtDefault.SeamAll
        udtSetting.FacingWidth = udtDefault.FacingWidth
        udtSetting.HemWidth = udtDefault.HemWidth
        udtSetting.SleeveHemWidth = udtDefault.SleeveHemWidth
        udtSetting.SleeveCapHeight = udtDefault.SleeveCapHeight
        udtSetting.SleeveElbowDepth = udtDefault.SleeveElbowDepth
        udtSetting.SleeveElbowCir = udtDefault.SleeveElbowCir
        udtSetting.SleeveCuffWidth = udtDefault.SleeveCuffWidth
        udtSetting.SleeveCuffLength = udtDefault.SleeveCuffLength
        udtSetting.CollarWidth = udtDefault.CollarWidth
        udtSetting.WaistbandWidth = udtDefault.WaistbandWidth
        ' KneeWidth in udtDefault is copied into KneeCir in udtSetting.
        udtSetting.KneeCir = udtDefault.KneeWidth
        If udtDefault.KneeDepth = 0 Then
            udtDefault.KneeDepth = gdSideseam / 2 + 3
        End If
        udtSetting.KneeDepth = udtDefault.KneeDepth
        udtSetting.PantFlare = udtDefault.PantFlare
        udtStyle.CrotchCut = udtDefault.PantCrotchCut
        udtSetting.HemFlare = udtDefault.HemFlare
        udtSetting.FlareDepth = udtDefault.FlareDepth
        udtSetting.CfExtension = udtDefault.CfExtension
        udtSetting.CbExtension = udtDefault.CbExtension
        udtSetting.PktOpen = udtDefault.PktOpen
        udtSetting.PktDepth = udtDefault.PktDepth
        udtSetting.BagDepth = udtDefault.BagDepth
        udtSetting.UFDartLength = udtDefault.UFDartLength
        udtSetting.UBDartLength = udtDefault.UBDartLength
        udtSetting.LFDartLength = udtDefault.LFDartLength
        udtSetting.LBDartLength = udtDefault.LBDartLength
        udtSetting.FDartPosition = udtDefault.FDartPosition
        udtSetting.BDartPosition = udtDefault.BDartPosition
        udtSetting.BTorsoDartPosition = udtDefault.BTorsoDartPosition
        ' The udtStyle option values set here are also the indexes ResetDefaultsFormControls uses
        ' to check its radio buttons.
        udtStyle.NumFWaistDarts = udtDefault.NumFWaistDarts
        udtStyle.NumBWaistDarts = udtDefault.NumBWaistDarts
        udtStyle.NumFTorsoDarts = udtDefault.NumFTorsoDarts
        udtStyle.NumBTorsoDarts = udtDefault.NumBTorsoDarts
        udtStyle.SkirtLenOption = udtDefault.SkirtLenOption
        udtStyle.SheathLenOption = udtDefault.SheathLenOption
        udtStyle.SleeveLenOption = udtDefault.SleeveLengthOption
        udtStyle.PantLenOption = udtDefault.PantLengthOption
        ' Sheaths keep the stored sheath option. Blouses and jackets switch it to Short_Blouse
        ' first, overriding the value copied above, which also changes the button
        ' ResetDefaultsFormControls will check. Dresses and skirts use the skirt length routines,
        ' and other types go straight to the sleeve and pant steps.
        Select Case giGarmentType
            Case EnumGarmentType.Sheaths
                GetDefaultSheathLength()
                GetSheathLength()
            Case EnumGarmentType.Blouse, EnumGarmentType.Jackets
                udtStyle.SheathLenOption = EnumSheathLength.Short_Blouse
                GetDefaultSheathLength()
                GetSheathLength()
            Case EnumGarmentType.Dress, EnumGarmentType.Skirts
                GetDefaultSkirtLength()
                GetSkirtLength()
        End Select
        ' Sleeve and pant lengths are recomputed for every garment type, after the
        ' garment-specific step.
        GetSleeveLength()
        GetPantLength()
    End Sub
    ''' <summary>
    ''' Copies current udtSetting and udtStyle values back into udtDefault, the reverse direction of
    ''' SetNewGlobals, but only for fields that apply to the active garment type. Fields outside the
    ''' matching cases keep what udtDefault already held, while seam, facing, hem widths and pocket
    ''' sizes are copied for every type.
    ''' </summary>
    Friend Sub OpenDesignDefaultsWithSettings()
        udtDefault.SeamAll = udtSetting.SeamAll
        udtDefault.FacingWidth = udtSetting.FacingWidth
        udtDefault.HemWidth = udtSetting.HemWidth
        ' Blouse, dress, jacket and jumpsuit take collar, sleeve, flare, extension, dart and
        ' length option fields.
        Select Case giGarmentType
            Case EnumGarmentType.Blouse, EnumGarmentType.Dress, EnumGarmentType.Jackets, EnumGarmentType.Jumpsuits
                udtDefault.CollarWidth = udtSetting.CollarWidth
                udtDefault.SleeveHemWidth = udtSetting.SleeveHemWidth
                udtDefault.SleeveCapHeight = udtSetting.SleeveCapHeight
                udtDefault.SleeveElbowDepth = udtSetting.SleeveElbowDepth
                udtDefault.SleeveElbowCir = udtSetting.SleeveElbowCir
                udtDefault.SleeveCuffWidth = udtSetting.SleeveCuffWidth
                udtDefault.SleeveCuffLength = udtSetting.SleeveCuffLength
                udtDefault.HemFlare = udtSetting.HemFlare
                udtDefault.FlareDepth = udtSetting.FlareDepth
                udtDefault.CfExtension = udtSetting.CfExtension
                udtDefault.CbExtension = udtSetting.CbExtension
                udtDefault.SkirtLenOption = udtStyle.SkirtLenOption
                udtDefault.SheathLenOption = udtStyle.SheathLenOption
                udtDefault.SleeveLengthOption = udtStyle.SleeveLenOption
                udtDefault.FDarts = udtStyle.FDarts
                udtDefault.UFDartLength = udtSetting.UFDartLength
                udtDefault.UBDartLength = udtSetting.UBDartLength
                udtDefault.LFDartLength = udtSetting.LFDartLength
                udtDefault.LBDartLength = udtSetting.LBDartLength
                udtDefault.BTorsoDartPosition = udtSetting.BTorsoDartPosition
                udtDefault.NumFTorsoDarts = udtStyle.NumFTorsoDarts
                udtDefault.NumBTorsoDarts = udtStyle.NumBTorsoDarts
        End Select
        ' This selection is independent of the first, so jumpsuits get both the set above and the
        ' pant set here. Skirts copy flare and extensions again and add waist fit and the skirt
        ' length option.
        Select Case giGarmentType
            Case EnumGarmentType.Jumpsuits, EnumGarmentType.Pants
                udtDefault.WaistbandWidth = udtSetting.WaistbandWidth
                udtDefault.KneeWidth = udtSetting.KneeCir
                udtDefault.KneeDepth = udtSetting.KneeDepth
                udtDefault.PantFlare = udtSetting.PantFlare
                udtDefault.PantCrotchCut = udtStyle.CrotchCut
                udtDefault.WaistFit = udtStyle.WaistFit
                udtDefault.PantLengthOption = udtStyle.PantLenOption

            Case EnumGarmentType.Skirts
                udtDefault.HemFlare = udtSetting.HemFlare
                udtDefault.FlareDepth = udtSetting.FlareDepth
                udtDefault.WaistFit = udtStyle.WaistFit
                udtDefault.CfExtension = udtSetting.CfExtension
                udtDefault.CbExtension = udtSetting.CbExtension
                udtDefault.SkirtLenOption = udtStyle.SkirtLenOption

        End Select
        ' Pocket sizes are copied whatever the garment type.
        udtDefault.PktOpen = udtSetting.PktOpen
        udtDefault.PktDepth = udtSetting.PktDepth
        udtDefault.BagDepth = udtSetting.BagDepth

    End Sub
    ''' <summary>
    ''' Refills the defaults form from udtDefault by multiplying each stored value by dUnits and
    ''' rounding to RoundUnits, reversing the division done when saving; a stored 2.5 with dUnits of
    ''' 2 shows as 5.
    ''' </summary>
    Friend Sub ResetDefaultsFormControls()
        Try
            cmbSeams.Text = Math.Round(udtDefault.SeamAll * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbFacings.Text = Math.Round(udtDefault.FacingWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbHemWidth.Text = Math.Round(udtDefault.HemWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbSleeveHemWidth.Text = Math.Round(udtDefault.SleeveHemWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbSleeveElbowDepth.Text = Math.Round(udtDefault.SleeveElbowDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbSleeveElbowCir.Text = Math.Round(udtDefault.SleeveElbowCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbSleeveCuffWidth.Text = Math.Round(udtDefault.SleeveCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbSleeveCuffLength.Text = Math.Round(udtDefault.SleeveCuffLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbSleeveCapHeight.Text = Math.Round(udtDefault.SleeveCapHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbCollar.Text = Math.Round(udtDefault.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbWaistband.Text = Math.Round(udtDefault.WaistbandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbKneeWidth.Text = Math.Round(udtDefault.KneeWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbKneeDepth.Text = Math.Round(udtDefault.KneeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbPantFlare.Text = Math.Round(udtDefault.PantFlare * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbFlare.Text = Math.Round(udtDefault.HemFlare * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbFlareDepth.Text = Math.Round(udtDefault.FlareDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            ' Each option value is used directly as an index into its radio-button array, so a
            ' value outside the array's bounds throws and the catch reports it, leaving the
            ' remaining boxes unfilled. Crotch cut is read from udtDefault, the others from
            ' udtStyle.
            DWaistFitBtns(udtStyle.WaistFit).Checked = True
            DSleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
            DPantLengthBtns(udtStyle.PantLenOption).Checked = True
            DSkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True
            DSheathLengthBtns(udtStyle.SheathLenOption).Checked = True
            DCrotchCutBtns(udtDefault.PantCrotchCut).Checked = True
            cmbCfExtension.Text = Math.Round(udtDefault.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbCbExtension.Text = Math.Round(udtDefault.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbPktOpen.Text = Math.Round(udtDefault.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbPktDepth.Text = Math.Round(udtDefault.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbPktBag.Text = Math.Round(udtDefault.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            ' Sheath boxes show Cb plus the stored length, matching the subtraction on save.
            ' Math.Round with no digit count rounds halves to even before CInt, so these are whole
            ' numbers: Cb of 16.3 and SheathKneeLen of 22 with dUnits of 1 show 38.
            DcmbSheathBlouseLen.Text = CInt(Math.Round((udtMeas.Cb + udtDefault.SheathShortLen) * udtGlobal.dUnits)).ToString
            DcmbSheathMiniLen.Text = CInt(Math.Round((udtMeas.Cb + udtDefault.SheathMiniLen) * udtGlobal.dUnits)).ToString
            DcmbSheathKneeLen.Text = CInt(Math.Round((udtMeas.Cb + udtDefault.SheathKneeLen) * udtGlobal.dUnits)).ToString
            DcmbSheathMidiLen.Text = CInt(Math.Round((udtMeas.Cb + udtDefault.SheathMidiLen) * udtGlobal.dUnits)).ToString
            DcmbSheathMaxiLen.Text = CInt(Math.Round((udtMeas.Cb + udtDefault.SheathMaxiLen) * udtGlobal.dUnits)).ToString
            DcmbSheathFloorLen.Text = CInt(Math.Round((udtMeas.Cb + udtDefault.SheathFloorLen) * udtGlobal.dUnits)).ToString

            ' Skirt lengths, like the pant boxes below, are shown as whole numbers to match the
            ' whole-number parsing on save, while sleeve lengths and hems keep RoundUnits
            ' decimals.
            DcmbSkirtMiniLen.Text = CInt(Math.Round(udtDefault.SkirtMiniLen * udtGlobal.dUnits)).ToString
            DcmbSkirtKneeLen.Text = CInt(Math.Round(udtDefault.SkirtKneeLen * udtGlobal.dUnits)).ToString
            DcmbSkirtMidiLen.Text = CInt(Math.Round(udtDefault.SkirtMidiLen * udtGlobal.dUnits)).ToString
            DcmbSkirtMaxiLen.Text = CInt(Math.Round(udtDefault.SkirtMaxiLen * udtGlobal.dUnits)).ToString
            DcmbSkirtFloorLen.Text = CInt(Math.Round(udtDefault.SkirtFloorLen * udtGlobal.dUnits)).ToString
            ' Only the sleeve boxes that the save reads are filled; SleeveUnderarmLength and
            ' SleeveHemCir have no box and are derived from the wrist boxes when saving.
            DcmbSleeveShortLen.Text = Math.Round(udtDefault.SleeveShortLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveElbowLen.Text = Math.Round(udtDefault.SleeveElbowLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveThreeQtrLen.Text = Math.Round(udtDefault.SleeveThreeQtrLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveWristLen.Text = Math.Round(udtDefault.SleeveWristLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveShortHem.Text = Math.Round(udtDefault.SleeveShortHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveElbowHem.Text = Math.Round(udtDefault.SleeveElbowHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveThreeQtrHem.Text = Math.Round(udtDefault.SleeveThreeQtrHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveWristHem.Text = Math.Round(udtDefault.SleeveWristHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbPantShortsHem.Text = CInt(Math.Round(udtDefault.PantShortsHem * udtGlobal.dUnits)).ToString
            DcmbPantBermudaHem.Text = CInt(Math.Round(udtDefault.PantBermudaHem * udtGlobal.dUnits)).ToString
            DcmbPantKneeHem.Text = CInt(Math.Round(udtDefault.PantKneeHem * udtGlobal.dUnits)).ToString
            DcmbPantCapriHem.Text = CInt(Math.Round(udtDefault.PantCapriHem * udtGlobal.dUnits)).ToString
            DcmbPantAnkleHem.Text = CInt(Math.Round(udtDefault.PantAnkleHem * udtGlobal.dUnits)).ToString
            DcmbPantShortsLen.Text = CInt(Math.Round(udtDefault.PantShortsLen * udtGlobal.dUnits)).ToString
            DcmbPantBermudaLen.Text = CInt(Math.Round(udtDefault.PantBermudaLen * udtGlobal.dUnits)).ToString
            DcmbPantKneeLen.Text = CInt(Math.Round(udtDefault.PantKneeLen * udtGlobal.dUnits)).ToString
            DcmbPantCapriLen.Text = CInt(Math.Round(udtDefault.PantCapriLen * udtGlobal.dUnits)).ToString
            ' The ankle boxes filled here also supply PantsFinLength and PantHemCir when the form
            ' is saved.
            DcmbPantAnkleLen.Text = CInt(Math.Round(udtDefault.PantAnkleLen * udtGlobal.dUnits)).ToString

        Catch ex As Exception
            ' Errors are reported to GeneralError with this method's name; boxes filled before the
            ' failing line keep their new text.
            Dim StrMethodName As String
            StrMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(StrMethodName, ex)
        End Try
    End Sub
End Module
