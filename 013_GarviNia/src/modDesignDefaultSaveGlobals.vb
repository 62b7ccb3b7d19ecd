' Moves design default values between the defaults form, the udtDefault record, the live
' udtSetting and udtStyle records, and the database. SaveDesignDefaultGlobals reads each form box,
' divides by udtGlobal.dUnits to reach stored units, calls SetNewDesignGlobals to push the result
' into the live records, then writes one record for each garment type whose save flag is set.
' OpenDesignDefaultsWithSettings runs the other way, copying live settings back into udtDefault
' for the groups that suit giGarmentType. ResetDesignDefaultsFormControls multiplies stored values
' by dUnits to refill the form. Every routine takes no arguments and exchanges data only through
' shared records, so results depend on what was last written there.
Imports System.Math
Imports DevExpress.XtraEditors

Module modDesignDefaultSaveGlobals
    ''' <summary>
    ''' Parsing, derived values and persistence happen in that order. Any box whose text CDbl or
    ''' CInt cannot parse, including an empty one, throws InvalidCastException. Control then jumps
    ''' to the Catch, leaving udtDefault partly updated and no records saved.
    ''' </summary>
    Friend Sub SaveDesignDefaultGlobals()
        Try

            'seams
            Select Case udtGlobal.iUnits
                ' Only iUnits 0 and 1 are handled here; any other value leaves SeamAll at its
                ' previous value.
                Case 0
                    udtDefault.SeamAll = CDbl(cmbSeams.Text)
                Case 1
                    ' Under iUnits 1 the seam text goes through ConvertCMIN, while the facing and
                    ' hem below are divided by dUnits instead.
                    udtDefault.SeamAll = ConvertCMIN(CDbl(cmbSeams.Text))
            End Select

            'facings
            Select Case udtGlobal.iUnits
                ' The same two unit cases as the seam block; other iUnits values keep the old
                ' facing and hem widths.
                Case 0
                    udtDefault.FacingWidth = CDbl(frmDefaults.cmbFacings.Text)
                    udtDefault.HemWidth = CDbl(frmDefaults.cmbHem.Text)
                Case 1
                    ' Divides by dUnits and keeps udtGlobal.RoundUnits decimals, so the stored
                    ' value can hold a fraction of a unit.
                    udtDefault.FacingWidth = Round(CDbl(frmDefaults.cmbFacings.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
                    udtDefault.HemWidth = Round(CDbl(frmDefaults.cmbHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            End Select

            'notes 
            udtDefault.Notes = frmDefaults.rtfNotes.Text

            ' From here on the dUnits division applies whatever iUnits holds. Each Round(x,
            ' RoundUnits) keeps that many decimals; for example 5 / 2 with RoundUnits 2 stores
            ' 2.5.
            udtDefault.SleeveHemWidth = Round(CDbl(frmDefaults.cmbSleeveHemWidth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveElbowDepth = Round(CDbl(frmDefaults.cmbSleeveElbowDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveElbowCir = Round(CDbl(frmDefaults.cmbSleeveElbowCir.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveCuffWidth = Round(CDbl(frmDefaults.cmbSleeveCuffWidth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveCuffLength = Round(CDbl(frmDefaults.cmbSleeveCuffLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveCapHeight = Round(CDbl(frmDefaults.cmbSleeveCapHeight.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.WaistbandWidth = Round(CDbl(frmDefaults.cmbWaistband.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantKneeWidth = Round(CDbl(frmDefaults.cmbKneeWidth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' PantKneeDepth is set here before its use as a fallback a few lines down.
            udtDefault.PantKneeDepth = Round(CDbl(frmDefaults.cmbKneeDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            ' CInt is applied twice, so the text is rounded to a whole number before the division
            ' and again after it. With dUnits 2 and text "7.5", VB's round-half-to-even gives 8,
            ' then 8 / 2 = 4.
            udtDefault.PantFlare = CInt(CInt(frmDefaults.cmbPantFlare.Text) / udtGlobal.dUnits)
            ' A zero fin length counts as unset and is filled from the knee depth just parsed,
            ' rounded to a whole number.
            If udtDefault.SheathFinLength = 0 Then
                udtDefault.SheathFinLength = CInt(udtDefault.PantKneeDepth)
            End If
            If udtDefault.FinLength = 0 Then
                udtDefault.FinLength = CInt(udtDefault.HipDepth)
            End If
            ' Unlike PantFlare, the text is parsed with CDbl, so only the quotient is rounded.
            ' With dUnits 2 and "7.5", 3.75 becomes 4.
            udtDefault.HemFlare = CInt(CDbl(frmDefaults.cmbFlare.Text) / udtGlobal.dUnits)
            udtDefault.FlareDepth = CInt(CDbl(frmDefaults.cmbFlareDepth.Text) / udtGlobal.dUnits)
            udtDefault.CfExtension = Round(CDbl(frmDefaults.cmbCfExtension.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.CbExtension = Round(CDbl(frmDefaults.cmbCbExtension.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            ' The three pocket values are stored with RoundUnits decimals, like the extensions
            ' above.
            udtDefault.PktOpen = Round(CDbl(frmDefaults.cmbPktOpen.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PktDepth = Round(CDbl(frmDefaults.cmbPktDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BagDepth = Round(CDbl(frmDefaults.cmbPktBag.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            '  							    **** PANT DEFAULTS  SETTING STORAGE ****
            udtDefault.PantAnkleLen = CInt(CInt(frmDefaults.cmbPantAnkle.Text) / udtGlobal.dUnits)
            ' Each pant style stores its length as a whole number and its hem with RoundUnits
            ' decimals.
            udtDefault.PantAnkleHem = Round(CDbl(frmDefaults.cmbPantAnkleHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantBermudaLen = CInt(CInt(frmDefaults.cmbPantBermuda.Text) / udtGlobal.dUnits)
            udtDefault.PantBermudaHem = Round(CDbl(frmDefaults.cmbPantBermudaHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantCapriLen = CInt(CInt(frmDefaults.cmbPantCapri.Text) / udtGlobal.dUnits)
            udtDefault.PantCapriHem = Round(CDbl(frmDefaults.cmbPantCapriHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantKneeLen = CInt(CInt(frmDefaults.cmbPantKnee.Text) / udtGlobal.dUnits)
            udtDefault.PantKneeHem = Round(CDbl(frmDefaults.cmbPantKneeHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantShortsLen = CInt(CInt(frmDefaults.cmbPantShorts.Text) / udtGlobal.dUnits)
            udtDefault.PantShortsHem = Round(CDbl(frmDefaults.cmbPantShortsHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' Fin length and hem circumference are derived from the same ankle boxes as the ankle
            ' length and hem. Here the text is parsed as a Double, so only the final CInt rounds.
            udtDefault.PantsFinLength = CInt(CDbl(frmDefaults.cmbPantAnkle.Text) / udtGlobal.dUnits)
            udtDefault.PantHemCir = CInt(CDbl(frmDefaults.cmbPantAnkleHem.Text) / udtGlobal.dUnits)

            '  							    **** SLEEVE DEFAULTS  SETTING STORAGE ****
            udtDefault.SleeveElbowLen = Round(CDbl(frmDefaults.cmbSleeveElbowLen.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' Sleeve lengths and hems keep decimals, unlike the whole-number pant and skirt
            ' lengths.
            udtDefault.SleeveElbowHem = Round(CDbl(frmDefaults.cmbSleeveElbowHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            udtDefault.SleeveShortLen = Round(CDbl(frmDefaults.cmbSleeveShort.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveShortHem = Round(CDbl(frmDefaults.cmbSleeveShortHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            udtDefault.SleeveThreeQtrLen = Round(CDbl(frmDefaults.cmbSleeveThree.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveThreeQtrHem = Round(CDbl(frmDefaults.cmbSleeveThreeHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            udtDefault.SleeveWristLen = Round(CDbl(frmDefaults.cmbSleeveWrist.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveWristHem = Round(CDbl(frmDefaults.cmbSleeveWristHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' Underarm length and hem circumference are copies of the wrist length and wrist hem
            ' entries.
            udtDefault.SleeveUnderarmLength = Round(CDbl(frmDefaults.cmbSleeveWrist.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveHemCir = Round(CDbl(frmDefaults.cmbSleeveWristHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            '  							    **** SKIRT DEFAULTS  SETTING STORAGE ****
            udtDefault.SkirtMiniLen = CInt(CInt(frmDefaults.cmbSkirtMini.Text) / udtGlobal.dUnits)
            ' Skirt lengths are whole numbers: the text is rounded by the inner CInt, then the
            ' quotient is rounded again.
            udtDefault.SkirtKneeLen = CInt(CInt(frmDefaults.cmbSkirtKnee.Text) / udtGlobal.dUnits)
            udtDefault.SkirtMidiLen = CInt(CInt(frmDefaults.cmbSkirtMidi.Text) / udtGlobal.dUnits)
            udtDefault.SkirtMaxiLen = CInt(CInt(frmDefaults.cmbSkirtMaxi.Text) / udtGlobal.dUnits)
            udtDefault.SkirtFloorLen = CInt(CInt(frmDefaults.cmbSkirtFloor.Text) / udtGlobal.dUnits)

            ' FinLength is reassigned here from the skirt knee box, whatever the zero check above
            ' left in it.
            udtDefault.FinLength = CInt(CDbl(frmDefaults.cmbSkirtKnee.Text) / udtGlobal.dUnits) '  used for sheath and pants


            ' Sheath lengths are stored with CInt(udtMeas.Cb) taken off.
            ' ResetDesignDefaultsFormControls adds udtMeas.Cb back. With dUnits 1, box 40 and Cb
            ' 16.4, this stores 40 − 16 = 24, and the form later shows CInt(16.4 + 24) = 40.
            udtDefault.SheathShortLen = CInt(CDbl(frmDefaults.cmbSheathBlouse.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathMiniLen = CInt(CDbl(frmDefaults.cmbSheathMini.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathKneeLen = CInt(CDbl(frmDefaults.cmbSheathKnee.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathMidiLen = CInt(CDbl(frmDefaults.cmbSheathMidi.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathMaxiLen = CInt(CDbl(frmDefaults.cmbSheathMaxi.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathFloorLen = CInt(CDbl(frmDefaults.cmbSheathFloor.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)

            ' Garment type 2 takes FinLength from the hip depth box; every other type takes
            ' SheathFinLength from the sheath knee box. Both have CInt(udtMeas.Cb) taken off.
            Select Case giGarmentType
                Case 2
                    udtDefault.FinLength = CInt(CDbl(frmDefaults.cmbHipDepth.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
                Case Else
                    udtDefault.SheathFinLength = CInt(CDbl(frmDefaults.cmbSheathKnee.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            End Select

            ' The live records are refreshed before any saving, so the current design picks up the
            ' new defaults even when no save flag is set.
            Call SetNewDesignGlobals()

            ' The save helpers take no arguments, so the GarmentType written just before each
            ' check is the only value that changes between calls. Each block updates an existing
            ' record or inserts a new one.
            If gbSaveDefaults Then
                udtDefault.GarmentType = 0
                ' The default set uses the Temp variants of the check, update and insert helpers
                ' with GarmentType 0; the garment blocks below use the non-Temp helpers.
                If CheckforTempDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateTempDesignDefaults()
                Else
                    Call SaveTempDesignDefaults()
                End If
            End If

            If gbSaveSlopers Then
                udtDefault.GarmentType = 1
                ' SetSloperOverlayGlobals runs before the sloper record is checked and written, so
                ' whatever it changes is in place for that save.
                Call SetSloperOverlayGlobals()
                If CheckforDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateDesignDefaultsRecord()
                Else
                    Call SaveDesignDefaultsRecord()
                End If
            End If

            ' Each flag below is tested on its own, so several garment records can be written in
            ' one call, in the fixed order shown.
            If gbSaveTops Then
                udtDefault.GarmentType = 2
                If CheckforDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateDesignDefaultsRecord()
                Else
                    Call SaveDesignDefaultsRecord()
                End If
            End If

            If gbSaveDresses Then
                udtDefault.GarmentType = 3
                If CheckforDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateDesignDefaultsRecord()
                Else
                    Call SaveDesignDefaultsRecord()
                End If
            End If

            If gbSaveJackets Then
                udtDefault.GarmentType = 4
                If CheckforDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateDesignDefaultsRecord()
                Else
                    Call SaveDesignDefaultsRecord()
                End If
            End If

            If gbSaveJumpsuits Then
                udtDefault.GarmentType = 5
                If CheckforDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateDesignDefaultsRecord()
                Else
                    Call SaveDesignDefaultsRecord()
                End If
            End If

            If gbSavePants Then
                udtDefault.GarmentType = 6
                If CheckforDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateDesignDefaultsRecord()
                Else
                    Call SaveDesignDefaultsRecord()
                End If
            End If

            ' One sheath flag writes four records, for GarmentType 7, 16, 19 and 20. These are the
            ' sheath group SetNewDesignGlobals also recognises, apart from 14.
            If gbSaveSheaths Then
                udtDefault.GarmentType = 7
                If CheckforDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateDesignDefaultsRecord()
                Else
                    Call SaveDesignDefaultsRecord()
                End If

                udtDefault.GarmentType = 16
                If CheckforDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateDesignDefaultsRecord()
                Else
                    Call SaveDesignDefaultsRecord()
                End If

                udtDefault.GarmentType = 19
                If CheckforDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateDesignDefaultsRecord()
                Else
                    Call SaveDesignDefaultsRecord()
                End If

                udtDefault.GarmentType = 20
                If CheckforDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateDesignDefaultsRecord()
                Else
                    Call SaveDesignDefaultsRecord()
                End If
            End If

            ' The skirt flag writes GarmentType 8 and 18. These are the same two skirt codes
            ' grouped with 3 in SetNewDesignGlobals.
            If gbSaveSkirts Then
                udtDefault.GarmentType = 8
                If CheckforDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateDesignDefaultsRecord()
                Else
                    Call SaveDesignDefaultsRecord()
                End If

                udtDefault.GarmentType = 18
                If CheckforDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateDesignDefaultsRecord()
                Else
                    Call SaveDesignDefaultsRecord()
                End If
            End If

            ' Historic defaults use GarmentType 14, which SetNewDesignGlobals groups with the
            ' sheath types.
            If gbSaveHistoric Then
                udtDefault.GarmentType = 14
                If CheckforDesignDefaultsRecord() Then '  checks if a design defaults record exists in database
                    Call UpdateDesignDefaultsRecord()
                Else
                    Call SaveDesignDefaultsRecord()
                End If
            End If

        Catch ex As Exception
            ' The current method's name is passed so the handler can report where the failure
            ' occurred.
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies parsed defaults into the live udtSetting and udtStyle records, then recomputes
    ''' garment lengths. The length options must be copied before the Get calls at the end, because
    ''' those calls take no arguments.
    ''' </summary>
    Friend Sub SetNewDesignGlobals()
        udtSetting.SeamAll = udtDefault.SeamAll
        udtSetting.FacingWidth = udtDefault.FacingWidth
        udtSetting.HemWidth = udtDefault.HemWidth

        udtSetting.SleeveHemWidth = udtDefault.SleeveHemWidth
        udtSetting.SleeveCapHeight = udtDefault.SleeveCapHeight
        udtSetting.SleeveElbowDepth = udtDefault.SleeveElbowDepth
        udtSetting.SleeveElbowCir = (udtDefault.SleeveElbowCir)
        udtSetting.SleeveCuffWidth = udtDefault.SleeveCuffWidth
        udtSetting.SleeveCuffLength = udtDefault.SleeveCuffLength

        udtSetting.CollarWidth = udtDefault.CollarWidth

        udtSetting.WaistbandWidth = udtDefault.WaistbandWidth
        ' Knee width is stored in udtDefault as PantKneeWidth but in the live settings as KneeCir;
        ' OpenDesignDefaultsWithSettings maps it back the same way.
        udtSetting.KneeCir = udtDefault.PantKneeWidth
        ' A zero knee depth is filled from gdSideseam and written back into udtDefault, so the
        ' form shows it on the next reset. With gdSideseam 40 it becomes 40 / 2 + 3 = 23.
        If (udtDefault.PantKneeDepth = 0) Then
            udtDefault.PantKneeDepth = gdSideseam / 2 + 3 '  if no default value, set to 1/2 sideseam + 3"
        End If
        udtSetting.KneeDepth = udtDefault.PantKneeDepth

        udtSetting.PantFlare = udtDefault.PantFlare
        ' Crotch cut and the length options live in udtStyle, not udtSetting.
        udtStyle.CrotchCut = udtDefault.PantCrotchCut

        udtSetting.HemFlare = udtDefault.HemFlare
        udtSetting.FlareDepth = udtDefault.FlareDepth

        udtSetting.CfExtension = udtDefault.CfExtension
        udtSetting.CbExtension = udtDefault.CbExtension

        udtSetting.PktOpen = udtDefault.PktOpen
        udtSetting.PktDepth = udtDefault.PktDepth
        udtSetting.BagDepth = udtDefault.BagDepth

        udtStyle.TopLenOption = udtDefault.TopLenOption
        udtStyle.SleeveLenOption = udtDefault.SleeveLengthOption
        udtStyle.SkirtLenOption = udtDefault.SkirtLenOption
        udtStyle.SheathLenOption = udtDefault.SheathLenOption
        udtStyle.PantLenOption = udtDefault.PantLengthOption

        ' Types 2 and 4 first force the sheath length option to 1, then use the sheath routines.
        ' Skirt types 3, 8 and 18 use the skirt routines, and any other type recomputes no
        ' top-body length. Sleeve and pant lengths are recomputed for every type.
        Select Case giGarmentType
            Case 7, 14, 16, 19, 20
                Call GetDefaultSheathLength()
                Call GetSheathLength()
            Case 2, 4
                udtStyle.SheathLenOption = 1
                Call GetDefaultSheathLength()
                Call GetSheathLength()
            Case 3, 8, 18
                Call GetDefaultSkirtLength()
                Call GetSkirtLength()
        End Select
        Call GetSleeveLength()
        Call GetPantLength()
    End Sub

    ''' <summary>
    ''' Reverses SetNewDesignGlobals, copying live settings back into udtDefault. Only the field
    ''' groups that suit giGarmentType are copied; fields outside those groups keep their earlier
    ''' udtDefault values.
    ''' </summary>
    Friend Sub OpenDesignDefaultsWithSettings()
        udtDefault.SeamAll = udtSetting.SeamAll
        udtDefault.FacingWidth = udtSetting.FacingWidth
        udtDefault.HemWidth = udtSetting.HemWidth
        ' Seam, facing and hem widths and pocket sizes are copied for every type; collar, sleeve,
        ' flare, extension and length options only for the listed bodice types.
        Select Case giGarmentType
            Case 2, 3, 4, 5, 7, 14, 16, 19, 20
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
        End Select
        ' Type 5 appears in both Select blocks, so it gets the bodice and the pant fields. Type 6
        ' gets only the pant fields, plus the ones copied for every type.
        Select Case giGarmentType
            Case 5, 6
                udtDefault.WaistbandWidth = udtSetting.WaistbandWidth
                udtDefault.PantKneeWidth = udtSetting.KneeCir
                udtDefault.PantKneeDepth = (udtSetting.KneeDepth)
                udtDefault.PantFlare = (udtSetting.PantFlare)
                udtDefault.PantCrotchCut = udtStyle.CrotchCut
                udtDefault.PantLengthOption = udtStyle.PantLenOption
            ' Skirt types 8 and 18 are outside the first block, so they get the flare, extension
            ' and skirt length fields here; the sleeve and collar fields are left unchanged.
            Case 8, 18
                udtDefault.HemFlare = udtSetting.HemFlare
                udtDefault.FlareDepth = udtSetting.FlareDepth
                udtDefault.CfExtension = udtSetting.CfExtension
                udtDefault.CbExtension = udtSetting.CbExtension
                udtDefault.SkirtLenOption = udtStyle.SkirtLenOption
        End Select
        udtDefault.PktOpen = udtSetting.PktOpen
        udtDefault.PktDepth = udtSetting.PktDepth
        udtDefault.BagDepth = udtSetting.BagDepth
    End Sub
    ''' <summary>
    ''' Multiplies stored values by dUnits to refill the form boxes, reversing the division in
    ''' SaveDesignDefaultGlobals. Both Round with no digits and CInt round to a whole number, so
    ''' decimals kept at save are not shown. For example, 0.625 with dUnits 1 shows "1".
    ''' </summary>
    Friend Sub ResetDesignDefaultsFormControls()
        Try
            cmbSeams.Text = Round(udtDefault.SeamAll * udtGlobal.dUnits).ToString

            cmbFacings.Text = Round(udtDefault.FacingWidth * udtGlobal.dUnits).ToString
            cmbHemWidth.Text = Round(udtDefault.HemWidth * udtGlobal.dUnits).ToString

            cmbSleeveHemWidth.Text = Round(udtDefault.SleeveHemWidth * udtGlobal.dUnits).ToString
            cmbSleeveElbowDepth.Text = Round(udtDefault.SleeveElbowDepth * udtGlobal.dUnits).ToString
            cmbSleeveElbowCir.Text = Round(udtDefault.SleeveElbowCir * udtGlobal.dUnits).ToString
            cmbSleeveCuffWidth.Text = Round(udtDefault.SleeveCuffWidth * udtGlobal.dUnits).ToString
            cmbSleeveCuffLength.Text = Round(udtDefault.SleeveCuffLength * udtGlobal.dUnits).ToString
            cmbSleeveCapHeight.Text = Round(udtDefault.SleeveCapHeight * udtGlobal.dUnits).ToString

            cmbCollar.Text = Round(udtDefault.CollarWidth * udtGlobal.dUnits).ToString
            cmbWaistband.Text = Round((udtDefault.WaistbandWidth * udtGlobal.dUnits)).ToString
            cmbKneeWidth.Text = Round((udtDefault.PantKneeWidth * udtGlobal.dUnits)).ToString
            cmbKneeDepth.Text = Round((udtDefault.PantKneeDepth * udtGlobal.dUnits)).ToString
            cmbPantFlare.Text = Round((udtDefault.PantFlare * udtGlobal.dUnits)).ToString

            cmbFlare.Text = Round(udtDefault.HemFlare * udtGlobal.dUnits).ToString
            cmbFlareDepth.Text = Round(udtDefault.FlareDepth * udtGlobal.dUnits).ToString

            cmbCfExtension.Text = Round(udtDefault.CfExtension * udtGlobal.dUnits).ToString
            cmbCbExtension.Text = Round(udtDefault.CbExtension * udtGlobal.dUnits).ToString

            cmbPktOpen.Text = Round(udtDefault.PktOpen * udtGlobal.dUnits).ToString
            cmbPktDepth.Text = Round(udtDefault.PktDepth * udtGlobal.dUnits).ToString
            cmbPktBag.Text = Round(udtDefault.BagDepth * udtGlobal.dUnits).ToString

            '  TOPS PAGE
            DcmbTopWaistLen.Text = CInt((udtMeas.Cb + udtDefault.TopWaistLen) * udtGlobal.dUnits).ToString
            DcmbTopHighHipLen.Text = CInt((udtMeas.Cb + udtDefault.TopHighHipLen) * udtGlobal.dUnits).ToString
            DcmbTopHipLen.Text = CInt((udtMeas.Cb + udtDefault.TopHipLen) * udtGlobal.dUnits).ToString
            DcmbTopMidThighLen.Text = CInt((udtMeas.Cb + udtDefault.TopMidThighLen) * udtGlobal.dUnits).ToString
            DcmbTopKneeLen.Text = CInt((udtMeas.Cb + udtDefault.TopKneeLen) * udtGlobal.dUnits).ToString

            '  DRESSES PAGE
            DcmbSheathBlouseLen.Text = CInt((udtMeas.Cb + udtDefault.SheathShortLen) * udtGlobal.dUnits).ToString
            DcmbSheathMiniLen.Text = CInt((udtMeas.Cb + udtDefault.SheathMiniLen) * udtGlobal.dUnits).ToString
            DcmbSheathKneeLen.Text = CInt((udtMeas.Cb + udtDefault.SheathKneeLen) * udtGlobal.dUnits).ToString
            DcmbSheathMidiLen.Text = CInt((udtMeas.Cb + udtDefault.SheathMidiLen) * udtGlobal.dUnits).ToString
            DcmbSheathMaxiLen.Text = CInt((udtMeas.Cb + udtDefault.SheathMaxiLen) * udtGlobal.dUnits).ToString
            DcmbSheathFloorLen.Text = CInt((udtMeas.Cb + udtDefault.SheathFloorLen) * udtGlobal.dUnits).ToString

            ' Skirt, sleeve and pant lengths are shown as stored times dUnits, without the
            ' udtMeas.Cb offset.
            DcmbSkirtMiniLen.Text = CInt(udtDefault.SkirtMiniLen * udtGlobal.dUnits).ToString
            DcmbSkirtKneeLen.Text = CInt(udtDefault.SkirtKneeLen * udtGlobal.dUnits).ToString
            DcmbSkirtMidiLen.Text = CInt(udtDefault.SkirtMidiLen * udtGlobal.dUnits).ToString
            DcmbSkirtMaxiLen.Text = CInt(udtDefault.SkirtMaxiLen * udtGlobal.dUnits).ToString
            DcmbSkirtFloorLen.Text = CInt(udtDefault.SkirtFloorLen * udtGlobal.dUnits).ToString

            DcmbSleeveShortLen.Text = Round(udtDefault.SleeveShortLen * udtGlobal.dUnits).ToString
            DcmbSleeveElbowLen.Text = Round(udtDefault.SleeveElbowLen * udtGlobal.dUnits).ToString
            DcmbSleeveThreeQtrLen.Text = Round(udtDefault.SleeveThreeQtrLen * udtGlobal.dUnits).ToString
            DcmbSleeveWristLen.Text = Round(udtDefault.SleeveWristLen * udtGlobal.dUnits).ToString
            DcmbSleeveShortHem.Text = Round(udtDefault.SleeveShortHem * udtGlobal.dUnits).ToString
            DcmbSleeveElbowHem.Text = Round(udtDefault.SleeveElbowHem * udtGlobal.dUnits).ToString
            DcmbSleeveThreeQtrHem.Text = Round(udtDefault.SleeveThreeQtrHem * udtGlobal.dUnits).ToString
            DcmbSleeveWristHem.Text = Round(udtDefault.SleeveWristHem * udtGlobal.dUnits).ToString
            '  							    **** PANT DEFAULTS  SHOW STORED SETTINGS ****
            DcmbPantShortsHem.Text = CInt(udtDefault.PantShortsHem * udtGlobal.dUnits).ToString
            DcmbPantBermudaHem.Text = CInt(udtDefault.PantBermudaHem * udtGlobal.dUnits).ToString
            DcmbPantKneeHem.Text = CInt(udtDefault.PantKneeHem * udtGlobal.dUnits).ToString
            DcmbPantCapriHem.Text = CInt(udtDefault.PantCapriHem * udtGlobal.dUnits).ToString
            DcmbPantAnkleHem.Text = CInt(udtDefault.PantAnkleHem * udtGlobal.dUnits).ToString

            DcmbPantShortsLen.Text = CInt(udtDefault.PantShortsLen * udtGlobal.dUnits).ToString
            DcmbPantBermudaLen.Text = CInt(udtDefault.PantBermudaLen * udtGlobal.dUnits).ToString
            DcmbPantKneeLen.Text = CInt(udtDefault.PantKneeLen * udtGlobal.dUnits).ToString
            DcmbPantCapriLen.Text = CInt(udtDefault.PantCapriLen * udtGlobal.dUnits).ToString
            DcmbPantAnkleLen.Text = CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits).ToString
            '******************************************************************************
            If DSleeveLengthBtns(udtStyle.SleeveLenOption) IsNot Nothing Then
                DSleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
            End If
            ' Crotch cut is read from udtDefault, while the other button groups read their option
            ' from udtStyle.
            If DCrotchCutBtns(udtDefault.PantCrotchCut) IsNot Nothing Then
                DCrotchCutBtns(udtDefault.PantCrotchCut).Checked = True
            End If
            If DPantLengthBtns(udtStyle.PantLenOption) IsNot Nothing Then
                DPantLengthBtns(udtStyle.PantLenOption).Checked = True
            End If
            If DSkirtLengthBtns(udtStyle.SkirtLenOption) IsNot Nothing Then
                DSkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True
            End If
            If DSheathLengthBtns(udtStyle.SheathLenOption) IsNot Nothing Then
                DSheathLengthBtns(udtStyle.SheathLenOption).Checked = True
            End If
        Catch ex As Exception
            ' Errors are passed to GeneralError with this method's name, so a failing box or
            ' button stops the refresh part way through.
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
End Module
