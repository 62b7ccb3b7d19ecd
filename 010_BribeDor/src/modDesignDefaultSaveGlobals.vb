''' <summary>
''' Moves garment design defaults between the defaults form controls, the shared udtDefault record
''' and the working udtSetting and udtStyle records. SaveDesignDefaultGlobals parses the form text
''' into udtDefault, converting units. It then calls SetNewGlobals to push those values into
''' udtSetting and udtStyle, and writes one database record for each selected garment type.
''' OpenDesignDefaultsWithSettings goes the other way, copying working settings back into udtDefault
''' according to giGarmentType. ResetDesignDefaultsFormControls converts udtDefault back into
''' display units for the form. Everything works through shared module-level state, so what gets
''' saved depends on the gbSave flags being set before the save runs.
''' </summary>
Module modDesignDefaultSaveGlobals

    ''' <summary>
    ''' Reads every defaults control into udtDefault, refreshes the working globals, then inserts or
    ''' updates a defaults record for each garment type whose gbSave flag is set. Text that CDbl or
    ''' CInt cannot parse throws, and the Catch reports it. Fields assigned before the bad control
    ''' keep their new values, while later fields, SetNewGlobals and every save are skipped.
    ''' </summary>
    Friend Sub SaveDesignDefaultGlobals()
        Try
            ' Seam allowance is the only value converted through ConvertCMIN. If iUnits matches
            ' neither case, SeamAll, FacingWidth and HemWidth keep whatever udtDefault already
            ' held.
            Select Case udtGlobal.iUnits
                Case eUnits.Inches
                    udtDefault.SeamAll = CDbl(cmbSeams.Text)
                Case eUnits.Centimeters
                    udtDefault.SeamAll = ConvertCMIN(CDbl(cmbSeams.Text))
            End Select
            Select Case udtGlobal.iUnits
                Case eUnits.Inches
                    udtDefault.FacingWidth = CDbl(cmbFacings.Text)
                    udtDefault.HemWidth = CDbl(frmDefaults.cmbHem.Text)
                Case eUnits.Centimeters
                    ' Division by udtGlobal.dUnits is the inverse of the multiplication in
                    ' ResetDesignDefaultsFormControls, so a value shown and saved unchanged comes
                    ' back as it was stored, up to rounding. Math.Round uses round-half-to-even.
                    udtDefault.FacingWidth = Math.Round(CDbl(cmbFacings.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
                    udtDefault.HemWidth = Math.Round(CDbl(frmDefaults.cmbHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            End Select
            ' From here on every field is divided by dUnits whatever iUnits is. These fields have
            ' no separate inches branch.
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
            ' The double CInt stores flare as a whole number. The text is rounded first, then the
            ' quotient is rounded half-to-even. With text "25" and dUnits 2, the result is 12.5,
            ' which becomes 12. ResetDesignDefaultsFormControls displays this field rounded to
            ' RoundUnits rather than as an integer.
            udtDefault.PantFlare = CInt(CInt(cmbFlare.Text) / udtGlobal.dUnits)
            udtDefault.CfExtension = Math.Round(CDbl(cmbCfExtension.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.CbExtension = Math.Round(CDbl(cmbCbExtension.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PktOpen = Math.Round(CDbl(cmbPktOpen.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PktDepth = Math.Round(CDbl(cmbPktDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BagDepth = Math.Round(CDbl(cmbPktBag.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' The pant lengths are whole numbers, but their hems keep RoundUnits decimals. Each
            ' length is computed the same way as PantFlare.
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
            ' PantsFinLength is read from the same ankle-length control as PantAnkleLen, so both
            ' fields end up with the same value.
            udtDefault.PantsFinLength = CInt(CInt(frmDefaults.cmbPantAnkle.Text) / udtGlobal.dUnits)

            ' PantHemCir comes from the ankle-hem control, like PantAnkleHem. It is truncated to a
            ' whole number, while PantAnkleHem keeps decimals.
            udtDefault.PantHemCir = CInt(CInt(frmDefaults.cmbPantAnkleHem.Text) / udtGlobal.dUnits)

            udtDefault.SleeveElbowLen = Math.Round(CDbl(frmDefaults.cmbSleeveElbowLen.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveElbowHem = Math.Round(CDbl(frmDefaults.cmbSleeveElbowHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveShortLen = Math.Round(CDbl(frmDefaults.cmbSleeveShort.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveShortHem = Math.Round(CDbl(frmDefaults.cmbSleeveShortHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveThreeQtrLen = Math.Round(CDbl(frmDefaults.cmbSleeveThree.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveThreeQtrHem = Math.Round(CDbl(frmDefaults.cmbSleeveThreeHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveWristLen = Math.Round(CDbl(frmDefaults.cmbSleeveWrist.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveWristHem = Math.Round(CDbl(frmDefaults.cmbSleeveWristHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' Underarm length and hem circumference copy the wrist-length and wrist-hem controls,
            ' so they always match SleeveWristLen and SleeveWristHem.
            udtDefault.SleeveUnderarmLength = Math.Round(CDbl(frmDefaults.cmbSleeveWrist.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SleeveHemCir = Math.Round(CDbl(frmDefaults.cmbSleeveWristHem.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' Working globals are refreshed before any save, and this happens even when no gbSave
            ' flag is set.
            SetNewGlobals()
            ' Each enabled block stamps its own GarmentType onto the shared udtDefault and then
            ' upserts. It checks for an existing record, updates it if found, and inserts one
            ' otherwise. When several flags are set, the blocks run in this fixed order.
            ' udtDefault is left holding the type of the last enabled block.
            If gbSaveDefaults = True Then
                udtDefault.GarmentType = eGarmentType.Design
                If CheckforTempDesignDefaultsRecord() = True Then
                    UpdateTempDesignDefaults()
                Else
                    SaveTempDesignDefaults()
                End If
            End If
            If gbSaveSlopers = True Then
                ' Only the sloper path calls SetSloperOverlayGlobals, and it does so before its
                ' record is checked and written.
                udtDefault.GarmentType = eGarmentType.Sloper
                SetSloperOverlayGlobals()
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveTops = True Then
                udtDefault.GarmentType = eGarmentType.Top
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveJackets = True Then
                udtDefault.GarmentType = eGarmentType.Outer
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
            If gbSaveJumpsuits = True Then
                udtDefault.GarmentType = eGarmentType.Jumpsuit
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
            If gbSavePants = True Then
                udtDefault.GarmentType = eGarmentType.Pants
                If CheckforDesignDefaultsRecord() = True Then
                    UpdateDesignDefaultsRecord()
                Else
                    SaveDesignDefaultsRecord()
                End If
            End If
        Catch ex As Exception
            ' GetCurrentMethod().Name resolves to this Sub's name, so GeneralError can tag the
            ' report with the procedure that failed.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies udtDefault into the working udtSetting and udtStyle records. Some fields change name
    ''' on the way: KneeWidth becomes KneeCir, ShirtLengthOption becomes SheathLenOption, and
    ''' PantCrotchCut becomes CrotchCut. No unit conversion happens here, because both sides hold
    ''' stored units.
    ''' </summary>
    Friend Sub SetNewGlobals()
        'get style information
        udtStyle.CrotchCut = udtDefault.PantCrotchCut
        'get settings
        udtSetting.SeamAll = udtDefault.SeamAll

        udtSetting.FacingWidth = udtDefault.FacingWidth
        udtSetting.HemWidth = udtDefault.HemWidth
        udtSetting.SleeveHemWidth = udtDefault.SleeveHemWidth

        udtSetting.SleeveCapHeight = udtDefault.SleeveCapHeight
        udtSetting.SleeveElbowDepth = udtDefault.SleeveElbowDepth
        udtSetting.SleeveElbowCir = udtDefault.SleeveElbowCir
        udtSetting.SleeveCuffWidth = udtDefault.SleeveCuffWidth
        udtSetting.SleeveCuffLength = udtDefault.SleeveCuffLength
        udtStyle.SleeveLenOption = udtDefault.SleeveLengthOption

        udtSetting.CollarWidth = udtDefault.CollarWidth

        udtSetting.WaistbandWidth = udtDefault.WaistbandWidth

        udtSetting.KneeCir = udtDefault.KneeWidth
        udtSetting.KneeDepth = udtDefault.KneeDepth
        udtSetting.PantFlare = udtDefault.PantFlare
        ' HemFlare is copied as it already stands in udtDefault. SaveDesignDefaultGlobals never
        ' reads it from a control.
        udtSetting.HemFlare = udtDefault.HemFlare
        udtStyle.PantLenOption = udtDefault.PantLengthOption
        udtStyle.SheathLenOption = udtDefault.ShirtLengthOption

        udtSetting.CfExtension = udtDefault.CfExtension
        udtSetting.CbExtension = udtDefault.CbExtension
        udtSetting.PktOpen = udtDefault.PktOpen
        udtSetting.PktDepth = udtDefault.PktDepth
        udtSetting.BagDepth = udtDefault.BagDepth

        ' These two calls run only after every setting and option has been copied. Anything they
        ' read from udtSetting or udtStyle therefore already reflects the new defaults.
        GetSleeveLength()
        GetPantLength()

    End Sub

    ''' <summary>
    ''' Reverse of SetNewGlobals: working settings flow back into udtDefault. Seams, facings, hem
    ''' and pocket fields are copied for every garment type. The two Select blocks are independent,
    ''' so Jumpsuit matches both and receives the sleeve, collar and pant fields. Any type outside
    ''' the listed cases, such as Sloper or Design, gets only the unconditional fields.
    ''' </summary>
    Friend Sub OpenDesignDefaultsWithSettings()
        'get settings
        udtDefault.SeamAll = udtSetting.SeamAll
        udtDefault.FacingWidth = udtSetting.FacingWidth
        udtDefault.HemWidth = udtSetting.HemWidth
        Select Case giGarmentType
            Case eGarmentType.Top, eGarmentType.Outer, eGarmentType.Jumpsuit
                udtDefault.CollarWidth = udtSetting.CollarWidth
                udtDefault.SleeveHemWidth = udtSetting.SleeveHemWidth
                udtDefault.SleeveCapHeight = udtSetting.SleeveCapHeight
                udtDefault.SleeveElbowDepth = udtSetting.SleeveElbowDepth
                udtDefault.SleeveElbowCir = udtSetting.SleeveElbowCir
                udtDefault.SleeveCuffWidth = udtSetting.SleeveCuffWidth
                udtDefault.SleeveCuffLength = udtSetting.SleeveCuffLength
                udtDefault.HemFlare = udtSetting.HemFlare
                udtDefault.CfExtension = udtSetting.CfExtension
                udtDefault.CbExtension = udtSetting.CbExtension

                ' Option values come from udtStyle rather than udtSetting, mirroring where
                ' SetNewGlobals put them.
                udtDefault.ShirtLengthOption = udtStyle.SheathLenOption
                udtDefault.SleeveLengthOption = udtStyle.SleeveLenOption

        End Select
        Select Case giGarmentType
            Case eGarmentType.Jumpsuit, eGarmentType.Pants

                udtDefault.WaistbandWidth = udtSetting.WaistbandWidth
                udtDefault.KneeWidth = udtSetting.KneeCir
                udtDefault.KneeDepth = udtSetting.KneeDepth
                udtDefault.PantFlare = udtSetting.PantFlare
                udtDefault.PantCrotchCut = udtStyle.CrotchCut
                udtDefault.PantLengthOption = udtStyle.PantLenOption

        End Select
        udtDefault.PktOpen = udtSetting.PktOpen
        udtDefault.PktDepth = udtSetting.PktDepth
        udtDefault.BagDepth = udtSetting.BagDepth
    End Sub

    ''' <summary>
    ''' Fills the defaults form from udtDefault. Each stored value is multiplied by dUnits and
    ''' rounded to RoundUnits before becoming text. For example, SeamAll 0.625 with dUnits 2 and
    ''' RoundUnits 1 gives 1.25, which rounds half-to-even to "1.2". An exception stops the
    ''' remaining controls from being filled and is reported through GeneralError.
    ''' </summary>
    Friend Sub ResetDesignDefaultsFormControls()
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
            cmbFlare.Text = Math.Round(udtDefault.PantFlare * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            ' The length-option value is used directly as an index into the button arrays. A value
            ' outside an array's bounds throws, and every later control is left unchanged.
            DSleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True

            DPantLengthBtns(udtStyle.PantLenOption).Checked = True

            cmbCfExtension.Text = Math.Round(udtDefault.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbCbExtension.Text = Math.Round(udtDefault.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbPktOpen.Text = Math.Round(udtDefault.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbPktDepth.Text = Math.Round(udtDefault.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            cmbPktBag.Text = Math.Round(udtDefault.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

            DcmbSleeveShortLen.Text = Math.Round(udtDefault.SleeveShortLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveElbowLen.Text = Math.Round(udtDefault.SleeveElbowLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveThreeQtrLen.Text = Math.Round(udtDefault.SleeveThreeQtrLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveWristLen.Text = Math.Round(udtDefault.SleeveWristLen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveShortHem.Text = Math.Round(udtDefault.SleeveShortHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveElbowHem.Text = Math.Round(udtDefault.SleeveElbowHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveThreeQtrHem.Text = Math.Round(udtDefault.SleeveThreeQtrHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            DcmbSleeveWristHem.Text = Math.Round(udtDefault.SleeveWristHem * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString


            ' Shirt lengths are stored as offsets from udtMeas.Cb and displayed as totals, rounded
            ' by CInt to whole display units. With Cb 16, ShirtShortLen 2 and dUnits 2, the
            ' control shows "36".
            DcmbShirtShortLen.Text = CInt((udtMeas.Cb + udtDefault.ShirtShortLen) * udtGlobal.dUnits).ToString
            DcmbShirtThighLen.Text = CInt((udtMeas.Cb + udtDefault.ShirtThighLen) * udtGlobal.dUnits).ToString
            DcmbShirtKneeLen.Text = CInt((udtMeas.Cb + udtDefault.ShirtKneeLen) * udtGlobal.dUnits).ToString
            DcmbShirtCalfLen.Text = CInt((udtMeas.Cb + udtDefault.ShirtCalfLen) * udtGlobal.dUnits).ToString
            DcmbShirtAnkleLen.Text = CInt((udtMeas.Cb + udtDefault.ShirtAnkleLen) * udtGlobal.dUnits).ToString
            DcmbShirtFloorLen.Text = CInt((udtMeas.Cb + udtDefault.ShirtFloorLen) * udtGlobal.dUnits).ToString

            ' Pant hems and lengths are displayed as integers through CInt. They do not use
            ' Math.Round with RoundUnits like the fields above.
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
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try

    End Sub


End Module
