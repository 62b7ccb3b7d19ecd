' modDesignDefaultSaveGlobals routines of modDesignDefaultSaveGlobals.vb that 007 also compile (linked).

Partial Module modDesignDefaultSaveGlobals

    ''' <summary>
    ''' Reads every field of the defaults dialog into udtDefault, pushes the result into the working
    ''' globals through SetNewGlobals, and then writes one record for each enabled save flag. Most
    ''' fields are converted from display units by dividing by udtGlobal.dUnits. Fields read with
    ''' CDbl are rounded to udtGlobal.RoundUnits places. Fields read with CInt become whole numbers
    ''' twice: once when the text is parsed and again after the division. An unparsable entry raises
    ''' an exception that ends the sub, so udtDefault may be left partly updated and nothing is
    ''' saved.
    ''' </summary>
    Friend Sub SaveDesignDefaultGlobals()

        Try

            ' The seam allowance goes through ConvertCMIN only in inch mode. In any other unit
            ' mode the combo text is stored as entered.
            Select Case udtGlobal.iUnits
                Case gciIN
                    udtDefault.SeamAll = ConvertCMIN(CDbl(cmbSeams.Text))
                Case Else
                    udtDefault.SeamAll = CDbl(frmDefaults.cmbSeams.Text)
            End Select

            'Save the global style variables
            Select Case udtGlobal.iUnits
                ' Facing and hem widths are stored as entered in centimetre mode, and divided by
                ' dUnits then rounded in inch mode. A units value matching neither constant leaves
                ' both fields at their previous values.
                Case gciCM
                    udtDefault.FacingWidth = CDbl(frmDefaults.cmbFacings.Text)
                    udtDefault.HemWidth = CDbl(frmDefaults.cmbHem.Text)
                Case gciIN
                    udtDefault.FacingWidth = Math.Round(CDbl(frmDefaults.cmbFacings.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
                    udtDefault.HemWidth = Math.Round(CDbl(frmDefaults.cmbHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            End Select

            ' Notes are copied as plain text with no unit handling.
            udtDefault.Notes = frmDefaults.rtfNotes.Text

            'Save sleeve, collar, cuff width and hem width
            udtDefault.CollarWidth = Math.Round(CDbl(frmDefaults.cmbCollar.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' Each CDbl field follows the same pattern: the text divided by dUnits, rounded to
            ' RoundUnits places. For example, "5" with a dUnits of 4 and RoundUnits of 2 gives
            ' 1.25.
            udtDefault.SleeveHemWidth = Math.Round(CDbl(frmDefaults.cmbSleeveHemWidth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveElbowDepth = Math.Round(CDbl(frmDefaults.cmbSleeveElbowDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveElbowCir = Math.Round(CDbl(frmDefaults.cmbSleeveElbowCir.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveCuffWidth = Math.Round(CDbl(frmDefaults.cmbSleeveCuffWidth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveCuffLength = Math.Round(CDbl(frmDefaults.cmbSleeveCuffLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveCapHeight = Math.Round(CDbl(frmDefaults.cmbSleeveCapHeight.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.WaistbandWidth = Math.Round(CDbl(frmDefaults.cmbWaistband.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.KneeWidth = Math.Round(CDbl(frmDefaults.cmbKneeWidth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' Knee depth, pant flare, hem flare and the pant, skirt and sheath lengths pass
            ' through CInt twice, so fractions are dropped. With text "21" and a dUnits of 2, 21 /
            ' 2 = 10.5, which CInt's banker's rounding turns into 10, while "23" gives 11.5 and
            ' rounds to 12. Text holding a decimal point is itself rounded to a whole number
            ' before the division.
            udtDefault.KneeDepth = CInt(CInt(frmDefaults.cmbKneeDepth.Text) / udtGlobal.dUnits)
            udtDefault.PantFlare = CInt(CInt(frmDefaults.cmbPantFlare.Text) / udtGlobal.dUnits)
            ' SheathFinLength falls back to the knee depth just computed only while it is still
            ' zero. The garment-type switch below may replace it again.
            If udtDefault.SheathFinLength = 0 Then udtDefault.SheathFinLength = CInt(udtDefault.KneeDepth)
            If udtDefault.FinLength = 0 Then udtDefault.FinLength = CInt(udtDefault.HipDepth)
            udtDefault.HemFlare = CInt(CInt(frmDefaults.cmbFlare.Text) / udtGlobal.dUnits)
            udtDefault.CfExtension = Math.Round(CDbl(frmDefaults.cmbCfExtension.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.CbExtension = Math.Round(CDbl(frmDefaults.cmbCbExtension.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PktOpen = Math.Round(CDbl(frmDefaults.cmbPktOpen.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PktDepth = Math.Round(CDbl(frmDefaults.cmbPktDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BagDepth = Math.Round(CDbl(frmDefaults.cmbPktBag.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantAnkleLen = CInt(CInt(frmDefaults.cmbPantAnkle.Text) / udtGlobal.dUnits)
            udtDefault.PantAnkleHem = Math.Round(CDbl(frmDefaults.cmbPantAnkleHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantBermudaLen = CInt(CInt(frmDefaults.cmbPantBermuda.Text) / udtGlobal.dUnits)
            udtDefault.PantBermudaHem = Math.Round(CDbl(frmDefaults.cmbPantBermudaHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantCapriLen = CInt(CInt(frmDefaults.cmbPantCapri.Text) / udtGlobal.dUnits)
            udtDefault.PantCapriHem = Math.Round(CDbl(frmDefaults.cmbPantCapriHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantKneeLen = CInt(CInt(frmDefaults.cmbPantKnee.Text) / udtGlobal.dUnits)
            udtDefault.PantKneeHem = Math.Round(CDbl(frmDefaults.cmbPantKneeHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantShortsLen = CInt(CInt(frmDefaults.cmbPantShorts.Text) / udtGlobal.dUnits)
            udtDefault.PantShortsHem = Math.Round(CDbl(frmDefaults.cmbPantShortsHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' PantsFinLength reads the same ankle combo as PantAnkleLen and is converted the same
            ' way, so the two agree after a save.
            udtDefault.PantsFinLength = CInt(CInt(frmDefaults.cmbPantAnkle.Text) / udtGlobal.dUnits)
            ' PantHemCir comes from the ankle hem combo like PantAnkleHem, but through CInt. It
            ' therefore holds a whole number, where PantAnkleHem keeps RoundUnits decimal places.
            udtDefault.PantHemCir = CInt(CInt(frmDefaults.cmbPantAnkleHem.Text) / udtGlobal.dUnits)
            udtDefault.SleeveElbowLen = Math.Round(CDbl(frmDefaults.cmbSleeveElbowLen.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveElbowHem = Math.Round(CDbl(frmDefaults.cmbSleeveElbowHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveShortLen = Math.Round(CDbl(frmDefaults.cmbSleeveShort.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveShortHem = Math.Round(CDbl(frmDefaults.cmbSleeveShortHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveThreeQtrLen = Math.Round(CDbl(frmDefaults.cmbSleeveThree.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveThreeQtrHem = Math.Round(CDbl(frmDefaults.cmbSleeveThreeHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveWristLen = Math.Round(CDbl(frmDefaults.cmbSleeveWrist.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveWristHem = Math.Round(CDbl(frmDefaults.cmbSleeveWristHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' The underarm length and hem circumference are taken from the wrist-length and
            ' wrist-hem combos, so they mirror SleeveWristLen and SleeveWristHem.
            udtDefault.SleeveUnderarmLength = Math.Round(CDbl(frmDefaults.cmbSleeveWrist.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveHemCir = Math.Round(CDbl(frmDefaults.cmbSleeveWristHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SkirtMiniLen = CInt(CInt(frmDefaults.cmbSkirtMini.Text) / udtGlobal.dUnits)
            udtDefault.SkirtKneeLen = CInt(CInt(frmDefaults.cmbSkirtKnee.Text) / udtGlobal.dUnits)
            udtDefault.SkirtMidiLen = CInt(CInt(frmDefaults.cmbSkirtMidi.Text) / udtGlobal.dUnits)
            udtDefault.SkirtMaxiLen = CInt(CInt(frmDefaults.cmbSkirtMaxi.Text) / udtGlobal.dUnits)
            udtDefault.SkirtFloorLen = CInt(CInt(frmDefaults.cmbSkirtFloor.Text) / udtGlobal.dUnits)
            ' FinLength is set here from the skirt knee length for every garment type. Tops,
            ' infants and toddlers then overwrite it in the switch below.
            udtDefault.FinLength = CInt(CInt(frmDefaults.cmbSkirtKnee.Text) / udtGlobal.dUnits)
            ' Sheath lengths are stored with CInt(udtMeas.Cb) subtracted, and
            ' ResetDesignDefaultsFormControls adds Cb back when it refills the dialog. With dUnits
            ' 1, text "90" and Cb 40.3, the stored value is 90 - 40 = 50, and on reset CInt(40.3 +
            ' 50) = 90 is shown again.
            udtDefault.SheathShortLen = CInt(CInt(frmDefaults.cmbSheathBlouse.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathMiniLen = CInt(CInt(frmDefaults.cmbSheathMini.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathKneeLen = CInt(CInt(frmDefaults.cmbSheathKnee.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathMidiLen = CInt(CInt(frmDefaults.cmbSheathMidi.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathMaxiLen = CInt(CInt(frmDefaults.cmbSheathMaxi.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            udtDefault.SheathFloorLen = CInt(CInt(frmDefaults.cmbSheathFloor.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)

            ' The garment type decides which fin length tracks the sheath combos. Tops, infants
            ' and toddlers take FinLength from the blouse sheath length, and every other type
            ' takes SheathFinLength from the knee sheath length. Both subtract CInt(udtMeas.Cb)
            ' like the fields above.
            Select Case giGarmentType

                Case gciGT_Tops, gciGT_Infants, gciGT_Toddlers
                    udtDefault.FinLength = CInt(CInt(frmDefaults.cmbSheathBlouse.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)

                Case Else
                    udtDefault.SheathFinLength = CInt(CInt(frmDefaults.cmbSheathKnee.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)

            End Select

            ' SetNewGlobals copies udtDefault into udtSetting and udtStyle before anything is
            ' saved. It can also fill a zero KneeDepth in udtDefault, so the saved records include
            ' that value.
            SetNewGlobals()

            ' When default saving is on, the structure is stamped with the master type and written
            ' to the temporary defaults store. It is updated when CheckforTempDesignDefaultsRecord
            ' reports an existing record, and saved as a new one otherwise.
            If gbSaveDefaults = True Then
                udtDefault.GarmentType = gciGT_Master
                If CheckforTempDesignDefaultsRecord() = True Then
                    UpdateTempDesignDefaults()
                Else
                    SaveTempDesignDefaults()
                End If
            End If
            'Check the individual garment type
            If gbSaveSlopers = True Then
                ' Each enabled flag from here down stamps udtDefault.GarmentType with its type,
                ' then updates or saves that type's record depending on
                ' CheckforDesignDefaultsRecord. The flags are independent, so several records can
                ' be written in one call, and udtDefault ends up holding the last enabled type.
                udtDefault.GarmentType = gciGT_Slopers

                ' Only the sloper pass calls SetSloperOverlayGlobals, and it runs before the
                ' sloper record is checked and written.
                SetSloperOverlayGlobals()

                'Check if a record already exists and update accordingly
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveTops = True Then
                udtDefault.GarmentType = gciGT_Tops
                'Check if a record already exists and update accordingly
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveDresses = True Then
                udtDefault.GarmentType = gciGT_Dresses
                'Check if a record already exists and update accordingly
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveJackets = True Then
                udtDefault.GarmentType = gciGT_Jackets
                'Check if a record already exists and update accordingly
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveJumpsuits = True Then
                udtDefault.GarmentType = gciGT_Jumpsuits
                'Check if a record already exists and update accordingly
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
            If gbSavePants = True Then
                udtDefault.GarmentType = gciGT_Pants
                'Check if a record already exists and update accordingly
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveSkirts = True Then
                udtDefault.GarmentType = gciGT_Skirts
                'Check if a record already exists and update accordingly
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveSwimwear = True Then
                udtDefault.GarmentType = gciGT_Swimsuits
                'Check if a record already exists and update accordingly
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveInfants = True Then
                udtDefault.GarmentType = gciGT_Infants
                'Check if a record already exists and update accordingly
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveToddlers = True Then
                udtDefault.GarmentType = gciGT_Toddlers
                'Check if a record already exists and update accordingly
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If



        Catch ex As Exception

            ' Errors are reported through GeneralErrorNoDialog under the current method name and
            ' then swallowed, so the caller cannot tell whether the save completed.
            Dim M As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(M, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Refills the dialog from udtDefault, the reverse of SaveDesignDefaultGlobals: stored values
    ''' are multiplied by udtGlobal.dUnits. Widths and sleeve values are rounded to RoundUnits
    ''' places, while skirt, sheath and pant fields are shown as whole numbers through CInt.
    ''' </summary>
    Friend Sub ResetDesignDefaultsFormControls()

        ' This sub converts the design defaults structure variables
        ' into controls on the design defaults dialog box

        Try

            ' Every field is scaled by multiplying with dUnits, whatever the value of
            ' udtGlobal.iUnits.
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
            ' The option-button arrays are indexed directly by the stored option values, so a
            ' value outside an array's bounds throws and the later controls stay unset. The
            ' sleeve, pant, skirt and sheath options come from udtStyle, which SetNewGlobals fills
            ' from udtDefault. The crotch cut comes from udtDefault itself.
            DSleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
            DCrotchCutBtns(udtDefault.PantCrotchCut).Checked = True
            DPantLengthBtns(udtStyle.PantLenOption).Checked = True
            DSkirtLengthBtns(udtStyle.SkirtLenOption).Checked = True
            DSheathLengthBtns(udtStyle.SheathLenOption).Checked = True
            cmbCfExtension.Text = Math.Round(udtDefault.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbCbExtension.Text = Math.Round(udtDefault.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbPktOpen.Text = Math.Round(udtDefault.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbPktDepth.Text = Math.Round(udtDefault.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbPktBag.Text = Math.Round(udtDefault.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            ' Sheath lengths were saved with CInt(udtMeas.Cb) subtracted, so Cb is added back
            ' before scaling and rounding to a whole number.
            DcmbSheathBlouseLen.Text = (CInt((udtMeas.Cb + udtDefault.SheathShortLen) * udtGlobal.dUnits)).ToString
            DcmbSheathMiniLen.Text = (CInt((udtMeas.Cb + udtDefault.SheathMiniLen) * udtGlobal.dUnits)).ToString
            DcmbSheathKneeLen.Text = (CInt((udtMeas.Cb + udtDefault.SheathKneeLen) * udtGlobal.dUnits)).ToString
            DcmbSheathMidiLen.Text = (CInt((udtMeas.Cb + udtDefault.SheathMidiLen) * udtGlobal.dUnits)).ToString
            DcmbSheathMaxiLen.Text = (CInt((udtMeas.Cb + udtDefault.SheathMaxiLen) * udtGlobal.dUnits)).ToString
            DcmbSheathFloorLen.Text = (CInt((udtMeas.Cb + udtDefault.SheathFloorLen) * udtGlobal.dUnits)).ToString
            DcmbSkirtMiniLen.Text = (CInt(udtDefault.SkirtMiniLen * udtGlobal.dUnits)).ToString
            DcmbSkirtKneeLen.Text = (CInt(udtDefault.SkirtKneeLen * udtGlobal.dUnits)).ToString
            DcmbSkirtMidiLen.Text = (CInt(udtDefault.SkirtMidiLen * udtGlobal.dUnits)).ToString
            DcmbSkirtMaxiLen.Text = (CInt(udtDefault.SkirtMaxiLen * udtGlobal.dUnits)).ToString
            DcmbSkirtFloorLen.Text = (CInt(udtDefault.SkirtFloorLen * udtGlobal.dUnits)).ToString
            ' Sleeve lengths and hems keep RoundUnits decimal places, unlike the skirt and sheath
            ' lengths above.
            DcmbSleeveShortLen.Text = Math.Round(udtDefault.SleeveShortLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveElbowLen.Text = Math.Round(udtDefault.SleeveElbowLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveThreeQtrLen.Text = Math.Round(udtDefault.SleeveThreeQtrLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveWristLen.Text = Math.Round(udtDefault.SleeveWristLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveShortHem.Text = Math.Round(udtDefault.SleeveShortHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveElbowHem.Text = Math.Round(udtDefault.SleeveElbowHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveThreeQtrHem.Text = Math.Round(udtDefault.SleeveThreeQtrHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveWristHem.Text = Math.Round(udtDefault.SleeveWristHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            ' Pant hems and lengths are shown as whole numbers, even though the hems were saved
            ' with RoundUnits decimal places.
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

        Catch ex As Exception

            ' A failure part way through leaves the earlier controls refreshed and the rest
            ' showing their old text. The error is reported without a dialog.
            Dim M As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(M, ex)

        End Try

    End Sub

End Module
