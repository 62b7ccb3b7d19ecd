' Restores garment style choices and construction measurements to fixed starting values, mirrors
' them into form controls, enables or disables controls for each garment type, and copies those
' enabled states into a summary record. Every routine works on shared module-level state rather
' than parameters. udtStyle holds the style choices, mostly enum values. udtStyleText holds the
' matching display strings, udtSetting the numeric measurements, and udtSumDetails the flags read
' back from the controls. The ResetPMB0xOptions and ResetPMB0xSettings routines change nothing
' while gbLoadStyle is True, whereas ResetCollectionsStructures clears most state regardless and
' guards only the name, views, notes and fabric fields. Each routine catches any exception, passes
' it with its own name to GeneralError and returns normally.
Imports DevExpress.XtraEditors
Imports FocusedTextBox
Imports DevExpress.XtraBars.Controls

''' <summary>
''' All members are parameterless Friend subs that return nothing. They communicate only through the
''' shared fields and controls they assign, so the order in which callers invoke them decides which
''' values survive.
''' </summary>
Module modResetCollections

#Region "Reset Style Construction Defaults and Controls"
    ''' <summary>
    ''' Reset Style Construction Defaults and Controls
    ''' </summary>
    Friend Sub ResetPMB05Options()
        ' An exception anywhere before End If, such as an index with no matching button, stops the
        ' reset part way. Fields already assigned keep their new values and the rest keep their
        ' old ones.
        Try
            ' While gbLoadStyle is True the whole body is skipped, so the values currently in
            ' udtStyle, udtStyleText, udtSetting and the controls stay untouched.
            If gbLoadStyle = False Then
                'reset delivered muslin style options to defaults and update controls
                udtSetting.StretchReduction = 1
                ' Each option is written three ways in turn: the enum into udtStyle, the matching
                ' display string into udtStyleText, then the control. This keeps the structures
                ' and the form showing the same choice.
                udtStyleText.StretchFactor = "No Stretch"
                ' The combo gets the same literal text as udtStyleText.StretchFactor rather than a
                ' value derived from StretchReduction, so changing this default means changing
                ' both strings.
                cmbStretch.Text = "No Stretch"
                udtStyle.FNeckline = modMuslinConstants.eNeckline.eJewel
                udtStyleText.FNeckline = "Jewel"
                ' The list is selected by its display string, so each udtStyleText value used this
                ' way must match an entry in the list.
                lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                udtStyle.BNeckline = modMuslinConstants.eNeckline.eJewel
                udtStyleText.BNeckline = "Jewel"
                lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
                udtStyle.FDarts = modMuslinConstants.eDarts.eNoDart
                udtStyleText.FDarts = "No Darts"
                lstFrontDarts.SelectedItem = udtStyleText.FDarts
                udtStyle.BDarts = modMuslinConstants.eDarts.eNoDart
                udtStyleText.BDarts = "No Darts"
                lstBackDarts.SelectedItem = udtStyleText.BDarts
                udtStyle.WaistFit = eWaistFit.eUnfitted
                udtStyleText.WaistFit = "Unfitted"
                ' The enum value doubles as the index into the button collection. The collection
                ' must be ordered so that the element at index eWaistFit.eUnfitted is the Unfitted
                ' button, or a different button gets checked.
                WaistFitBtns.Item(udtStyle.WaistFit).Checked = True
                udtStyle.FDartShape = eDartShape.eStraight
                udtStyleText.FDartShape = "Straight"
                FDartStyleBtns.Item(udtStyle.FDartShape).Checked = True
                udtStyle.ULength = modMuslinConstants.eULength.eNoWaistline
                udtStyleText.ULength = "No Waistline"
                ULengthBtns.Item(udtStyle.ULength).Checked = True
                ' Torso dart counts are zeroed without touching FTorsoDartBtns or BTorsoDartBtns,
                ' so those buttons keep whatever state they had before.
                udtStyle.NumFTorsoDarts = 0
                udtStyle.NumBTorsoDarts = 0
                udtStyle.Silhouette = modMuslinConstants.eSilhouette.eClassic
                udtStyleText.Silhouette = "Classic"
                BodiceStyleBtns.Item(udtStyle.Silhouette).Checked = True
                ' HemlineSweep gets the number 1, but the button is picked by the literal index 1
                ' rather than through the field. If either changes, the other must change with it.
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                HemSweepBtns.Item(1).Checked = True
                udtStyle.LStyle = eSkirtStyle.eClassic
                udtStyleText.LStyle = "Classic"
                lstSkirtStyles.SelectedItem = udtStyleText.LStyle
                udtStyle.UClosure = modMuslinConstants.eUClosure.eNoClosure
                udtStyleText.UClosure = "No Closure"
                UClosureBtns.Item(udtStyle.UClosure).Checked = True
                udtStyle.BClosure = modMuslinConstants.eBodiceClosure.eBackZipper
                udtStyleText.BClosure = "Back Zipper"
                BClosureBtns.Item(udtStyle.BClosure).Checked = True
                udtStyle.InsetPleats = eInsetPleats.eFlared
                udtStyleText.InsetPleats = "Flared"
                InsetBtns.Item(udtStyle.InsetPleats).Checked = True
                udtStyle.YokeStyle = eYokeStyle.eCurved
                udtStyleText.YokeStyle = "Curved"
                YokeStyleBtns.Item(udtStyle.YokeStyle).Checked = True
                udtStyle.PanelStyle = ePanelStyle.ePointed
                udtStyleText.PanelStyle = "Pointed"
                PanelBtns.Item(udtStyle.PanelStyle).Checked = True
                ' HemShape gets only a field and text default here; no control is checked for it
                ' in this routine.
                udtStyle.HemShape = eHemShape.eStraight
                udtStyleText.HemShape = "Straight"
                udtStyle.CollarStyle = ePromod.eNoCollar
                udtStyleText.CollarStyle = "No Collar"
                lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
                udtStyle.HemlineTreatment = eHemlineTreatment.eNoTreatment
                udtStyleText.HemlineTreatment = "None"
                HemBtns.Item(udtStyle.HemlineTreatment).Checked = True
                ' Sleeve treatment and sleeve style are reset in the structures only, with no list
                ' or button update.
                udtStyle.SleeveTreatment = eSleeveTreatment.eNoTreatment
                udtStyleText.SleeveTreatment = "No Treatment"
                udtStyle.SleeveStyle = eSleeveStyle.eNoSleeve
                udtStyleText.SleeveStyle = "No Sleeve"
                udtStyle.LPocket = eLPocket.eNoPocket
                udtStyleText.LPocket = "No Pocket"
                LPockets.Item(udtStyle.LPocket).Checked = True
                ' ResetPMB05Settings separately sets FinLength from udtDefault.SheathKneeLen, so
                ' after both calls the knee option and a knee-based finished length are both in
                ' place.
                udtStyle.SheathLenOption = eLenOption.eKnee
                udtStyleText.SheathLenOption = "Knee"
                SheathLengthBtns.Item(udtStyle.SheathLenOption).Checked = True
                udtStyle.TrimType = eTrimType.eFringe
                udtStyleText.TrimType = "Fringe"
                TrimBtns.Item(udtStyle.TrimType).Checked = True
            End If
        Catch ex As Exception
            ' The routine's name comes from reflection and is passed to GeneralError with the
            ' exception. Nothing is rethrown, so the caller carries on as if the reset had
            ' finished.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reset Style Construction Defaults and Controls
    ''' </summary>
    Friend Sub ResetPMB06Options()
        Try
            ' Same gbLoadStyle test as the other option resets: nothing changes while the flag is
            ' True.
            If gbLoadStyle = False Then
                'reset delivered muslin style options to defaults and update controls
                udtSetting.StretchReduction = 1
                udtStyleText.StretchFactor = "No Stretch"
                cmbStretch.Text = "No Stretch"
                ' Unlike ResetPMB05Options, this reset sets one front and one back waist dart. It
                ' leaves the neckline, bodice dart, silhouette, bodice closure and sleeve choices
                ' as they were.
                udtStyle.NumFWaistDarts = 1
                udtStyle.NumBWaistDarts = 1
                ' The dart count itself is the button index, so a count of 1 checks the element at
                ' index 1 of each collection. The collections need an element for every count the
                ' field may hold.
                FWaistDartBtns.Item(udtStyle.NumFWaistDarts).Checked = True
                BWaistDartBtns.Item(udtStyle.NumBWaistDarts).Checked = True
                ' WaistFit becomes Fitted here, but unlike ResetPMB05Options no WaistFitBtns entry
                ' is checked, so that button group can still show an earlier choice.
                udtStyle.WaistFit = eWaistFit.eFitted
                udtStyleText.WaistFit = "Fitted"
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                HemSweepBtns.Item(1).Checked = True
                ' The udtStyle field is LWaist while the text member is LWaistline; both are set
                ' together for the waistband default.
                udtStyle.LWaist = eLWaist.eWaistband
                udtStyleText.LWaistline = "Waistband"
                WaistBtns.Item(udtStyle.LWaist).Checked = True
                ' The lower closure defaults to a back zipper and is mirrored to LClosureBtns,
                ' using its enum value as the index.
                udtStyle.LClosure = eLClosure.eBackZipper
                udtStyleText.LClosure = "Back Zipper"
                LClosureBtns.Item(udtStyle.LClosure).Checked = True
                udtStyle.PanelStyle = ePanelStyle.ePointed
                udtStyleText.PanelStyle = "Pointed"
                PanelBtns.Item(udtStyle.PanelStyle).Checked = True
                udtStyle.HemShape = eHemShape.eStraight
                udtStyleText.HemShape = "Straight"
                udtStyle.HemlineTreatment = eHemlineTreatment.eNoTreatment
                udtStyleText.HemlineTreatment = "None"
                HemBtns.Item(udtStyle.HemlineTreatment).Checked = True
                ' The eLPocket value is used as the LPockets index, the same pattern as in the
                ' other option resets.
                udtStyle.LPocket = eLPocket.eNoPocket
                udtStyleText.LPocket = "No Pocket"
                LPockets.Item(udtStyle.LPocket).Checked = True
            End If
        Catch ex As Exception
            ' Errors go to GeneralError with this routine's name and are not rethrown.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reset Style Construction Defaults and Controls
    ''' </summary>
    Friend Sub ResetPMB07Options()
        ' Uses the same three-way pattern as ResetPMB05Options. The only differences are a
        ' shoulder back dart and a fitted waist; every other option takes identical defaults.
        Try
            If gbLoadStyle = False Then
                'reset delivered muslin style options to defaults and update controls
                udtSetting.StretchReduction = 1
                udtStyleText.StretchFactor = "No Stretch"
                cmbStretch.Text = "No Stretch"
                udtStyle.FNeckline = modMuslinConstants.eNeckline.eJewel
                udtStyleText.FNeckline = "Jewel"
                lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                udtStyle.BNeckline = modMuslinConstants.eNeckline.eJewel
                udtStyleText.BNeckline = "Jewel"
                lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
                udtStyle.FDarts = modMuslinConstants.eDarts.eNoDart
                udtStyleText.FDarts = "No Darts"
                lstFrontDarts.SelectedItem = udtStyleText.FDarts
                ' The back dart becomes eShoulderDart and the list is selected by the text
                ' Shoulder, so lstBackDarts must contain that entry.
                udtStyle.BDarts = modMuslinConstants.eDarts.eShoulderDart
                udtStyleText.BDarts = "Shoulder"
                lstBackDarts.SelectedItem = udtStyleText.BDarts
                ' The waist is Fitted here, against Unfitted in ResetPMB05Options. The button
                ' index comes from the enum as before.
                udtStyle.WaistFit = eWaistFit.eFitted
                udtStyleText.WaistFit = "Fitted"
                WaistFitBtns.Item(udtStyle.WaistFit).Checked = True
                udtStyle.FDartShape = eDartShape.eStraight
                udtStyleText.FDartShape = "Straight"
                FDartStyleBtns.Item(udtStyle.FDartShape).Checked = True
                udtStyle.ULength = modMuslinConstants.eULength.eNoWaistline
                udtStyleText.ULength = "No Waistline"
                ULengthBtns.Item(udtStyle.ULength).Checked = True
                ' Torso dart counts are zeroed without updating their buttons, the same as in
                ' ResetPMB05Options.
                udtStyle.NumFTorsoDarts = 0
                udtStyle.NumBTorsoDarts = 0
                udtStyle.Silhouette = modMuslinConstants.eSilhouette.eClassic
                udtStyleText.Silhouette = "Classic"
                BodiceStyleBtns.Item(udtStyle.Silhouette).Checked = True
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                ' The hem sweep button is again chosen by the literal index 1, which matches the
                ' number stored in HemlineSweep.
                HemSweepBtns.Item(1).Checked = True
                udtStyle.LStyle = eSkirtStyle.eClassic
                udtStyleText.LStyle = "Classic"
                lstSkirtStyles.SelectedItem = udtStyleText.LStyle
                udtStyle.UClosure = modMuslinConstants.eUClosure.eNoClosure
                udtStyleText.UClosure = "No Closure"
                UClosureBtns.Item(udtStyle.UClosure).Checked = True
                udtStyle.BClosure = modMuslinConstants.eBodiceClosure.eBackZipper
                udtStyleText.BClosure = "Back Zipper"
                BClosureBtns.Item(udtStyle.BClosure).Checked = True
                udtStyle.InsetPleats = eInsetPleats.eFlared
                udtStyleText.InsetPleats = "Flared"
                InsetBtns.Item(udtStyle.InsetPleats).Checked = True
                udtStyle.YokeStyle = eYokeStyle.eCurved
                udtStyleText.YokeStyle = "Curved"
                YokeStyleBtns.Item(udtStyle.YokeStyle).Checked = True
                udtStyle.PanelStyle = ePanelStyle.ePointed
                udtStyleText.PanelStyle = "Pointed"
                PanelBtns.Item(udtStyle.PanelStyle).Checked = True
                udtStyle.HemShape = eHemShape.eStraight
                udtStyleText.HemShape = "Straight"
                udtStyle.CollarStyle = ePromod.eNoCollar
                udtStyleText.CollarStyle = "No Collar"
                lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
                udtStyle.HemlineTreatment = eHemlineTreatment.eNoTreatment
                udtStyleText.HemlineTreatment = "None"
                HemBtns.Item(udtStyle.HemlineTreatment).Checked = True
                udtStyle.SleeveTreatment = eSleeveTreatment.eNoTreatment
                udtStyleText.SleeveTreatment = "No Treatment"
                udtStyle.SleeveStyle = eSleeveStyle.eNoSleeve
                udtStyleText.SleeveStyle = "No Sleeve"
                udtStyle.LPocket = eLPocket.eNoPocket
                udtStyleText.LPocket = "No Pocket"
                LPockets.Item(udtStyle.LPocket).Checked = True
                ' Sheath length, trim type and the other remaining defaults match
                ' ResetPMB05Options value for value.
                udtStyle.SheathLenOption = eLenOption.eKnee
                udtStyleText.SheathLenOption = "Knee"
                SheathLengthBtns.Item(udtStyle.SheathLenOption).Checked = True
                udtStyle.TrimType = eTrimType.eFringe
                udtStyleText.TrimType = "Fringe"
                TrimBtns.Item(udtStyle.TrimType).Checked = True
            End If
        Catch ex As Exception
            ' Errors go to GeneralError and the caller continues.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reset Style Construction Defaults and Controls
    ''' </summary>
    Friend Sub ResetPMB08Options()
        ' Beyond the bodice defaults shared with ResetPMB07Options, this reset adds a side front
        ' dart and one torso dart on each side. It also adds skirt, sheath and pant length choices
        ' and a full elastic lower waist.
        Try
            If gbLoadStyle = False Then
                'reset delivered muslin style options to defaults and update controls
                udtSetting.StretchReduction = 1
                udtStyleText.StretchFactor = "No Stretch"
                cmbStretch.Text = "No Stretch"
                udtStyle.FNeckline = modMuslinConstants.eNeckline.eJewel
                udtStyleText.FNeckline = "Jewel"
                lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                udtStyle.BNeckline = modMuslinConstants.eNeckline.eJewel
                udtStyleText.BNeckline = "Jewel"
                lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
                ' Front darts default to a side dart here, so lstFrontDarts needs an entry reading
                ' Side.
                udtStyle.FDarts = modMuslinConstants.eDarts.eSideDart
                udtStyleText.FDarts = "Side"
                lstFrontDarts.SelectedItem = udtStyleText.FDarts
                udtStyle.BDarts = modMuslinConstants.eDarts.eShoulderDart
                udtStyleText.BDarts = "Shoulder"
                lstBackDarts.SelectedItem = udtStyleText.BDarts
                udtStyle.WaistFit = eWaistFit.eFitted
                udtStyleText.WaistFit = "Fitted"
                WaistFitBtns.Item(udtStyle.WaistFit).Checked = True
                ' FDartShape is reset without checking an FDartStyleBtns entry, unlike the 05 and
                ' 07 option resets.
                udtStyle.FDartShape = eDartShape.eStraight
                udtStyleText.FDartShape = "Straight"
                udtStyle.ULength = modMuslinConstants.eULength.eNoWaistline
                udtStyleText.ULength = "No Waistline"
                ULengthBtns.Item(udtStyle.ULength).Checked = True
                ' The torso dart count of 1 is used directly as the index into FTorsoDartBtns and,
                ' two lines later, into BTorsoDartBtns.
                udtStyle.NumFTorsoDarts = 1
                FTorsoDartBtns.Item(udtStyle.NumFTorsoDarts).Checked = True
                udtStyle.NumBTorsoDarts = 1
                BTorsoDartBtns.Item(udtStyle.NumBTorsoDarts).Checked = True
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                HemSweepBtns.Item(1).Checked = True
                udtStyle.LStyle = eSkirtStyle.eClassic
                udtStyleText.LStyle = "Classic"
                lstSkirtStyles.SelectedItem = udtStyleText.LStyle
                udtStyle.UClosure = modMuslinConstants.eUClosure.eNoClosure
                udtStyleText.UClosure = "No Closure"
                UClosureBtns.Item(udtStyle.UClosure).Checked = True
                udtStyle.BClosure = modMuslinConstants.eBodiceClosure.eBackZipper
                udtStyleText.BClosure = "Back Zipper"
                BClosureBtns.Item(udtStyle.BClosure).Checked = True
                ' Silhouette, inset pleats, yoke style and panel style are not reset by this
                ' routine, so they keep their current values.
                udtStyle.HemShape = eHemShape.eStraight
                udtStyleText.HemShape = "Straight"
                udtStyle.CollarStyle = ePromod.eNoCollar
                udtStyleText.CollarStyle = "No Collar"
                lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
                udtStyle.HemlineTreatment = eHemlineTreatment.eNoTreatment
                udtStyleText.HemlineTreatment = "None"
                HemBtns.Item(udtStyle.HemlineTreatment).Checked = True
                udtStyle.SleeveTreatment = eSleeveTreatment.eNoTreatment
                udtStyleText.SleeveTreatment = "No Treatment"
                udtStyle.SleeveStyle = eSleeveStyle.eNoSleeve
                udtStyleText.SleeveStyle = "No Sleeve"
                udtStyle.LPocket = eLPocket.eNoPocket
                udtStyleText.LPocket = "No Pocket"
                LPockets.Item(udtStyle.LPocket).Checked = True
                udtStyle.LStyle = eSkirtStyle.eClassic
                udtStyleText.LStyle = "Classic"
                lstSkirtStyles.SelectedItem = udtStyleText.LStyle
                udtStyle.SheathLenOption = eLenOption.eKnee
                udtStyleText.SheathLenOption = "Knee"
                SheathLengthBtns.Item(udtStyle.SheathLenOption).Checked = True
                ' Skirt and pant length choices are stored only in the structures; no buttons are
                ' updated for them here.
                udtStyle.SkirtLenOption = eLenOption.eKnee
                udtStyleText.SkirtLenOption = "Knee"
                udtStyle.PantLenOption = ePantLenOption.eAnkle
                udtStyleText.PantLenOption = "Ankle"
                ' The lower waist default is Full Elastic here, whereas ResetPMB06Options and
                ' ResetCollectionsStructures use eWaistband.
                udtStyle.LWaist = eLWaist.eFullElastic
                udtStyleText.LWaistline = "Full Elastic"
                WaistBtns.Item(udtStyle.LWaist).Checked = True
            End If
        Catch ex As Exception
            ' Errors go to GeneralError and the caller continues.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reset Style Construction Defaults
    ''' </summary>
    Friend Sub ResetPMB05Settings()
        ' Resets numeric construction settings and their combo texts; every assignment sits inside
        ' the gbLoadStyle test.
        Try
            If gbLoadStyle = False Then
                ' The zipper type is set as an enum and, separately, as the combo text Centered;
                ' neither is derived from the other.
                udtSetting.ZipperType = eZipperType.eCenter
                cmbZipperType.Text = "Centered"
                ' Ease values are copied from udtDefault, so they depend on what udtDefault holds
                ' when the reset runs. ChestEase is restored in the setting, but this routine
                ' writes no chest ease control.
                udtSetting.ChestEase = udtDefault.ChestEase
                udtSetting.WaistEase = udtDefault.WaistEase
                udtSetting.HipEase = udtDefault.HipEase
                ' Stored values stay unscaled. The combo text is the value multiplied by
                ' udtGlobal.dUnits and passed through RoundNum, so a WaistEase of 1 with a factor
                ' of 2.5 hands 2.5 to RoundNum.
                cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                udtSetting.LFDartLength = udtDefault.LFDartLength
                udtSetting.LBDartLength = udtDefault.LBDartLength
                cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                ' BodiceGathers is a fixed 4 rather than a udtDefault value. Its combo text is
                ' RoundNum of 4 times dUnits.
                udtSetting.BodiceGathers = 4
                cmbBodiceGathers.Text = RoundNum(udtSetting.BodiceGathers * udtGlobal.dUnits).ToString
                ' FinLength takes the default knee length, while the displayed length adds
                ' udtMeas.Cb to it before scaling. With Cb 16, FinLength 20 and dUnits 1 the combo
                ' shows 36. CInt rounds halves to the even integer, so 36.5 would show 36.
                udtSetting.FinLength = udtDefault.SheathKneeLen
                cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                ' HemFlare is shown after scaling and CInt rounding, so any fraction is lost. With
                ' dUnits 2.6, 4 becomes 10.4 and shows 10.
                udtSetting.HemFlare = 4
                cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                ' Zero values go straight into the combo without scaling, since zero times any
                ' unit factor is still zero.
                udtSetting.FlareDepth = 0
                cmbFlareDepth.Text = udtSetting.FlareDepth.ToString
                udtSetting.RaiseWaist = 0
                cmbRaiseWaist.Text = udtSetting.RaiseWaist.ToString
                ' HipDepth comes from udtDefault and is shown through CInt, so any fractional
                ' default is displayed rounded.
                udtSetting.HipDepth = udtDefault.HipDepth
                cmbHipDepth.Text = CInt(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                ' TrainLength is FinLength plus a quarter of it, rounded by CInt with halves going
                ' to the even integer. FinLength 20 gives 25; FinLength 18 gives 22.5, which
                ' becomes 22. This line must follow the FinLength assignment because it reads the
                ' new value.
                udtSetting.TrainLength = CInt(udtSetting.FinLength + udtSetting.FinLength / 4)
                cmbTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                ' Godet height and width are fixed numbers with no control update in this routine.
                udtSetting.GodetHeight = 7
                udtSetting.GodetWidth = 5
            End If
        Catch ex As Exception
            ' Errors go to GeneralError and the caller continues.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reset Style Construction Defaults
    ''' </summary>
    Friend Sub ResetPMB06Settings()
        ' Resets the lower-garment settings: ease, dart lengths and positions, flare, hip depth,
        ' train, godet size and the side seam adjustments.
        Try
            If gbLoadStyle = False Then
                ' Unlike the 05, 07 and 08 settings resets, this one leaves ChestEase,
                ' BodiceGathers, FinLength and RaiseWaist as they are.
                udtSetting.ZipperType = eZipperType.eCenter
                cmbZipperType.Text = "Centered"
                udtSetting.WaistEase = udtDefault.WaistEase
                udtSetting.HipEase = udtDefault.HipEase
                cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                udtSetting.LFDartLength = udtDefault.LFDartLength
                udtSetting.LBDartLength = udtDefault.LBDartLength
                cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                ' Dart positions come from udtDefault and are displayed scaled through RoundNum,
                ' like the dart lengths above.
                udtSetting.FDartPosition = udtDefault.FDartPosition
                udtSetting.BDartPosition = udtDefault.BDartPosition
                cmbFDartPosition.Text = RoundNum(udtSetting.FDartPosition * udtGlobal.dUnits).ToString
                cmbBDartPosition.Text = RoundNum(udtSetting.BDartPosition * udtGlobal.dUnits).ToString
                ' The HemFlare default is 2 here, against 4 in the other settings resets.
                udtSetting.HemFlare = 2
                cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                udtSetting.FlareDepth = 0
                cmbFlareDepth.Text = udtSetting.FlareDepth.ToString
                udtSetting.HipDepth = udtDefault.HipDepth
                cmbHipDepth.Text = CInt(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                ' FinLength is not reset in this routine, so TrainLength is derived from whatever
                ' FinLength already holds. A FinLength of 24 gives 30.
                udtSetting.TrainLength = CInt(udtSetting.FinLength + udtSetting.FinLength / 4)
                cmbTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                ' GodetHeight is half of gdSideseam, rounded to
                ' udtGlobal.RoundUnits places. For example, gdSideseam 14 gives 7.
                ' If gdSideseam is 0, the height is 0.
                udtSetting.GodetHeight = Math.Round((gdSideseam / 2), udtGlobal.RoundUnits)
                ' The godet width is 3 here, smaller than the 5 used by the other settings resets.
                udtSetting.GodetWidth = 3
                ' The side seam move and the three drops are zeroed in the settings first, then
                ' their combos are filled from those fields, so each field and its text start out
                ' equal.
                udtSetting.SSMove = 0
                udtSetting.CfDrop = 0
                udtSetting.CbDrop = 0
                udtSetting.SsDrop = 0
                cmbSsDrop.Text = udtSetting.SsDrop.ToString
                cmbCfDrop.Text = udtSetting.CfDrop.ToString
                cmbCbDrop.Text = udtSetting.CbDrop.ToString
                cmbSsMove.Text = udtSetting.SSMove.ToString
            End If
        Catch ex As Exception
            ' Errors go to GeneralError and the caller continues.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reset Style Construction Defaults
    ''' </summary>
    Friend Sub ResetPMB07Settings()
        ' Assigns exactly the same values and controls as ResetPMB05Settings, including the fixed
        ' gathers, flare, zero raise and godet size.
        Try
            If gbLoadStyle = False Then
                udtSetting.ZipperType = eZipperType.eCenter
                cmbZipperType.Text = "Centered"
                udtSetting.ChestEase = udtDefault.ChestEase
                udtSetting.WaistEase = udtDefault.WaistEase
                udtSetting.HipEase = udtDefault.HipEase
                cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                udtSetting.LFDartLength = udtDefault.LFDartLength
                udtSetting.LBDartLength = udtDefault.LBDartLength
                cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                udtSetting.BodiceGathers = 4
                cmbBodiceGathers.Text = RoundNum(udtSetting.BodiceGathers * udtGlobal.dUnits).ToString
                udtSetting.FinLength = udtDefault.SheathKneeLen
                ' The displayed length again adds udtMeas.Cb to FinLength before scaling, so a
                ' different Cb changes the text even though FinLength is the same default.
                cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                udtSetting.HemFlare = 4
                cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                udtSetting.FlareDepth = 0
                cmbFlareDepth.Text = udtSetting.FlareDepth.ToString
                udtSetting.RaiseWaist = 0
                cmbRaiseWaist.Text = udtSetting.RaiseWaist.ToString
                udtSetting.HipDepth = udtDefault.HipDepth
                cmbHipDepth.Text = CInt(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                ' TrainLength is derived from the FinLength just assigned, in the same way as in
                ' ResetPMB05Settings.
                udtSetting.TrainLength = CInt(udtSetting.FinLength + udtSetting.FinLength / 4)
                cmbTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                udtSetting.GodetHeight = 7
                udtSetting.GodetWidth = 5
            End If
        Catch ex As Exception
            ' Errors go to GeneralError and the caller continues.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reset Style Construction Defaults
    ''' </summary>
    Friend Sub ResetPMB08Settings()
        ' Resets bodice, skirt and pant settings. It ends by choosing FrontHemDepth from the
        ' current upper style name.
        Try
            If gbLoadStyle = False Then
                udtSetting.ZipperType = eZipperType.eCenter
                cmbZipperType.Text = "Centered"
                udtSetting.ChestEase = udtDefault.ChestEase
                udtSetting.WaistEase = udtDefault.WaistEase
                udtSetting.HipEase = udtDefault.HipEase
                cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
                cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                udtSetting.LFDartLength = udtDefault.LFDartLength
                udtSetting.LBDartLength = udtDefault.LBDartLength
                cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                ' FinLength and SkirtFinLength both start from udtDefault.SheathKneeLen.
                udtSetting.FinLength = udtDefault.SheathKneeLen
                cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
                ' SkirtFinLength uses the same default, but its combo shows that value alone,
                ' without adding udtMeas.Cb as cmbLength does.
                udtSetting.SkirtFinLength = udtDefault.SheathKneeLen
                cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                udtSetting.HemFlare = 4
                cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                udtSetting.FlareDepth = 0
                cmbFlareDepth.Text = udtSetting.FlareDepth.ToString
                ' RaiseWaist defaults to 3.0 here and, being non-zero, goes through scaling and
                ' RoundNum. The 05 and 07 resets set it to 0 and write that directly.
                udtSetting.RaiseWaist = 3.0#
                cmbRaiseWaist.Text = RoundNum(udtSetting.RaiseWaist * udtGlobal.dUnits).ToString
                udtSetting.HipDepth = udtDefault.HipDepth
                cmbHipDepth.Text = CInt(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                udtSetting.SsDrop = 0
                cmbSsDrop.Text = udtSetting.SsDrop.ToString
                ' The side box pleat flag is cleared in udtStyle and the checkbox is unchecked to
                ' match.
                udtStyle.SsBoxPleat = False
                chkSfBoxPleat.Checked = False
                ' Skirt gathers, pleat width and godet size are stored without any control update.
                udtSetting.SkirtGathers = 2
                udtSetting.PleatWidth = 0.5
                udtSetting.GodetHeight = 7
                udtSetting.GodetWidth = 5
            End If
            ' This Select runs outside the gbLoadStyle test. FrontHemDepth is recomputed from the
            ' current udtStyleText.UStyle even while gbLoadStyle is True, replacing any value held
            ' before.
            Select Case udtStyleText.UStyle
                ' Both the pegged harem and tulip style names get 6. Any UStyle text matching none
                ' of the listed names falls to Case Else.
                Case "Pegged Harem Pants", "Tulip Pants"
                    udtSetting.FrontHemDepth = 6
                Case "Yoked Harem Pants"
                    ' The yoked harem style gets the largest depth, 8.
                    udtSetting.FrontHemDepth = 8
                Case Else
                    ' Every other style name gets 3.
                    udtSetting.FrontHemDepth = 3
            End Select
        Catch ex As Exception
            ' Errors go to GeneralError and the caller continues.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
#End Region

#Region "Set Style Construction Controls"

    ''' <summary>
    ''' Reset Selected Construction Controls
    ''' </summary>
    Friend Sub ResetCollectionsControls()
        ' Only the garment groups named below are touched. For any other giGarmentType no control
        ' changes, and controls not listed in a branch keep their previous Enabled state.
        Try
            Select Case giGarmentType
                ' Raglan, kimono and dolman sleeve garments share one branch. Facings, hip depth
                ' and the side points stay usable, while hem width, dart lengths, flare, gathers,
                ' pleats, lower yoke, train, raise waist and zipper are turned off.
                Case eGarment.eRaglanSleeve, eGarment.eKimonoSleeve, eGarment.eDolmanSleeve
                    cmbFacings.Enabled = True
                    cmbHemWidth.Enabled = False
                    cmbFLDartLength.Enabled = False 'only torso darts
                    cmbBLDartLength.Enabled = False 'No back dart
                    cmbFlare.Enabled = False
                    cmbFlareDepth.Enabled = False
                    cmbSkirtGathers.Enabled = False
                    cmbNumPleats.Enabled = False
                    cmbPleatWidth.Enabled = False
                    cmbLYokeDepth.Enabled = False
                    cmbTrainLength.Enabled = False
                    cmbHipDepth.Enabled = True 'is used as jacket hiplength
                    cmbRaiseWaist.Enabled = False 'No waistline
                    cmbZipperType.Enabled = False
                    cmbSideArmPoint.Enabled = True
                    cmbSideWaistPoint.Enabled = True ' not used but keep enabled in case it is used in future
                    cmbSideHipPoint.Enabled = True 'not used but keep enables in case it is used in future
                    'sleeves are not yoked
                    YokeStyleBtns(eYokeStyle.eCurved).Enabled = False
                    YokeStyleBtns(eYokeStyle.eStraight).Enabled = False
                    YokeStyleBtns(eYokeStyle.eNone).Enabled = False

                    ' The sleeve length, sleeve hem circumference and gusset controls are also
                    ' disabled for these garments.
                    cmbSleeveLength.Enabled = False
                    cmbSleeveHemCir.Enabled = False
                    chkSleeveGusset.Enabled = False

                ' Pants enable hip ease, waistband, low waist, hip depth and the side seam move
                ' and drop controls. They disable facings, hem width, dart, flare, gathers, pleat,
                ' lower yoke, train and zipper controls.
                Case eGarment.ePants
                    cmbFacings.Enabled = False 'cmbTrimWidth is equivalent but not sure that we need/allow user to change it.
                    cmbHemWidth.Enabled = False 'no facings in pants
                    cmbHipEase.Enabled = True
                    'pants have no torso darts

                    cmbFLDartLength.Enabled = False
                    cmbBLDartLength.Enabled = False
                    cmbFDartPosition.Enabled = False
                    cmbBDartPosition.Enabled = False
                    cmbFlare.Enabled = False
                    cmbFlareDepth.Enabled = False
                    cmbWaistband.Enabled = True
                    cmbSkirtGathers.Enabled = False
                    cmbNumPleats.Enabled = False
                    cmbPleatWidth.Enabled = False
                    cmbLYokeDepth.Enabled = False
                    cmbTrainLength.Enabled = False
                    cmbLowWaist.Enabled = True
                    cmbHipDepth.Enabled = True
                    cmbZipperType.Enabled = False
                    ' These four enabled controls are the ones ResetPMB06Settings fills with zero
                    ' and SetPMB06SummaryDetails reads back.
                    cmbSsMove.Enabled = True
                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = True
                    cmbSsDrop.Enabled = True

                ' The kaftan branch first enables chest ease and the side arm point and disables
                ' most other controls. The inner Select on udtStyleText.UStyle then adjusts the
                ' length-related controls for each named style.
                Case eGarment.eKaftan
                    cmbChestEase.Enabled = True
                    cmbWaistEase.Enabled = False
                    cmbHipEase.Enabled = False
                    cmbCrotchEase.Enabled = False
                    cmbFacings.Enabled = True 'cmbTrimWidth is equivalent but not sure that we need/allow user to change it.
                    cmbHemWidth.Enabled = False 'no facings in kaftan
                    cmbFLDartLength.Enabled = False
                    cmbBLDartLength.Enabled = False
                    cmbFlare.Enabled = False
                    cmbFlareDepth.Enabled = False
                    cmbSkirtGathers.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbSsDrop.Enabled = False
                    cmbLowWaist.Enabled = False
                    cmbZipperType.Enabled = False
                    cmbSideArmPoint.Enabled = True
                    cmbSideWaistPoint.Enabled = False
                    cmbSideHipPoint.Enabled = False
                    cmbSleeveLength.Enabled = False
                    cmbSleeveHemCir.Enabled = False
                    chkSleeveGusset.Enabled = False 'this may be useful as are heavily gathered and may not tolerate actual gussets well.
                    ' cmbSkirtLength starts disabled, and only the Lehenga Skirt and Anarkali
                    ' cases turn it back on.
                    cmbSkirtLength.Enabled = False
                    ' The case is chosen by udtStyleText.UStyle. After ResetCollectionsStructures
                    ' that text is the first lstMainStyles item, and it decides which case runs.
                    Select Case udtStyleText.UStyle
                        Case "Kaftan 1",
                            "Kaftan 2",
                            "Kaftan Asymmetrical",
                            "Kaftan One Shoulder",
                            "Kameez Tunic",
                            "Kurti"
                            ' Tunic-length styles enable the overall length and disable raise
                            ' waist.
                            cmbLength.Enabled = True
                            cmbRaiseWaist.Enabled = False
                        Case "Lehenga Skirt"
                            ' Lehenga Skirt is handled as a lower garment. The arm point, chest
                            ' ease, armhole, facings, hip depth and overall length are switched
                            ' off and only the skirt length is enabled.
                            cmbSkirtLength.Enabled = True
                            cmbSideArmPoint.Enabled = False
                            cmbChestEase.Enabled = False
                            cmbWaistEase.Enabled = False
                            cmbHipDepth.Enabled = False
                            cmbLength.Enabled = False
                            cmbFacings.Enabled = False
                            cmbRaiseWaist.Enabled = False
                            cmbArmhole.Enabled = False
                        Case "Anarkali"
                            ' Anarkali only adds skirt length. cmbLength and cmbRaiseWaist keep
                            ' whatever Enabled state they had before this call, since this case
                            ' does not set them.
                            cmbSkirtLength.Enabled = True
                        Case "Afghan Pants",
                            "Churidaar Pants",
                            "Dhoti Pants",
                            "Harem Pants",
                            "Leggings",
                            "Patiala Pants",
                            "Pegged Harem Pants",
                            "Salwaar Pants",
                            "Slim Harem Pants",
                            "Tulip Pants",
                            "Wrap Over Pants",
                            "Yoked Harem Pants"
                            ' The pant-style kaftan names disable overall length and raise waist
                            ' and enable pant length in their place.
                            cmbLength.Enabled = False
                            cmbRaiseWaist.Enabled = False
                            cmbPantLength.Enabled = True
                        Case Else
                            ' Any other kaftan style enables raise waist and disables length, pant
                            ' length, hem circumference, knee depth and waistband. Only this case
                            ' and the pant styles set cmbPantLength.
                            cmbRaiseWaist.Enabled = True
                            cmbLength.Enabled = False
                            cmbPantLength.Enabled = False
                            cmbHemCir.Enabled = False
                            cmbKneeDepth.Enabled = False
                            cmbWaistband.Enabled = False
                    End Select
            End Select

        Catch ex As Exception
            ' Errors go to GeneralError and the caller continues.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
#End Region


#Region "Summary Details Settings"
    ''' <summary>
    ''' Get Settings for Summary Details Section
    ''' </summary>
    Friend Sub SetPMB05SummaryDetails()
        ' Copies each control's current Enabled value into the matching udtSumDetails flag. The
        ' result depends on when it runs, so it must follow the calls that enable or disable
        ' controls. Flags assigned before a failing line keep their new values.
        Try
            udtSumDetails.Seams = cmbSeams.Enabled
            udtSumDetails.Facings = cmbFacings.Enabled
            udtSumDetails.HemWidth = cmbHemWidth.Enabled
            udtSumDetails.ChestEase = cmbChestEase.Enabled
            ' WaistEase is forced to False whatever the state of cmbWaistEase.
            udtSumDetails.WaistEase = False
            udtSumDetails.HipEase = cmbHipEase.Enabled
            udtSumDetails.FNeckDepth = cmbFNeckDepth.Enabled
            udtSumDetails.BNeckDepth = cmbBNeckDepth.Enabled
            udtSumDetails.NeckWidth = cmbNeckWidth.Enabled
            udtSumDetails.NeckPoint = cmbNeckPoint.Enabled
            udtSumDetails.NeckSplit = cmbNeckSplit.Enabled
            udtSumDetails.SideArmPoint = cmbSideArmPoint.Enabled
            udtSumDetails.SideWaistPoint = cmbSideWaistPoint.Enabled
            udtSumDetails.SideHipPoint = cmbSideHipPoint.Enabled
            udtSumDetails.Armhole = cmbArmhole.Enabled
            udtSumDetails.RaiseWaist = cmbRaiseWaist.Enabled
            udtSumDetails.ShoulderHeight = cmbShoulderHeight.Enabled
            udtSumDetails.ShoulderLength = cmbShoulderLength.Enabled
            udtSumDetails.ShoulderPoint = cmbShoulderPoint.Enabled
            udtSumDetails.Button = cmbButton.Enabled
            udtSumDetails.StrapWidth = cmbStrapWidth.Enabled
            udtSumDetails.DartOverride = cmbDartOverride.Enabled
            udtSumDetails.BustCupAdj = cmbBustCupAdj.Enabled
            udtSumDetails.DartPtVert = cmbDartPtVert.Enabled
            udtSumDetails.DartPtHorz = cmbDartPtHorz.Enabled
            udtSumDetails.BShoulderDartLen = cmbBShoulderDartLen.Enabled
            udtSumDetails.FUDartLength = cmbFUDartLength.Enabled
            ' SkirtLength is read from cmbLength rather than cmbSkirtLength, and CollarWidth from
            ' cmbCollar, so flag names and control names do not always match.
            udtSumDetails.SkirtLength = cmbLength.Enabled
            udtSumDetails.Flare = cmbFlare.Enabled
            udtSumDetails.SkirtGathers = cmbSkirtGathers.Enabled
            udtSumDetails.PleatWidth = cmbPleatWidth.Enabled
            udtSumDetails.HipDepth = cmbHipDepth.Enabled
            udtSumDetails.LYokeDepth = cmbLYokeDepth.Enabled
            udtSumDetails.TrainLength = cmbTrainLength.Enabled
            udtSumDetails.CollarWidth = cmbCollar.Enabled
            udtSumDetails.SleeveHemCir = cmbSleeveHemCir.Enabled
            udtSumDetails.SleeveLength = cmbSleeveLength.Enabled
            ' SleeveHemAll reflects cmbSleeveHemWidth.
            udtSumDetails.SleeveHemAll = cmbSleeveHemWidth.Enabled
            udtSumDetails.SleeveElbowCir = cmbSleeveElbowCir.Enabled
            udtSumDetails.SleeveElbowDepth = cmbSleeveElbowDepth.Enabled
            udtSumDetails.SleeveFlare = cmbSleeveFlare.Enabled
            udtSumDetails.SleeveCuffWidth = cmbSleeveCuffWidth.Enabled
            udtSumDetails.SleeveCuffLength = cmbSleeveCuffLength.Enabled
            udtSumDetails.SleeveCapHeight = cmbSleeveCapHeight.Enabled
            udtSumDetails.SleeveGathers = cmbSleeveGathers.Enabled
            ' The knee depth, pant hem and waistband flags read the same controls that
            ' ResetCollectionsControls sets in its kaftan Case Else.
            udtSumDetails.KneeDepth = cmbKneeDepth.Enabled
            udtSumDetails.PantHemCir = cmbHemCir.Enabled
            udtSumDetails.Waistband = cmbWaistband.Enabled

        Catch ex As Exception
            ' Errors go to GeneralError and the caller continues.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Get Settings for Summary Details Section
    ''' </summary>
    Friend Sub SetPMB06SummaryDetails()
        ' Covers the lower-garment set: ease, dart length and position, waist darts, skirt and
        ' pleat details, low waist, and the side seam drop and move controls.
        Try
            udtSumDetails.Seams = cmbSeams.Enabled
            udtSumDetails.Facings = cmbFacings.Enabled
            udtSumDetails.HemWidth = cmbHemWidth.Enabled
            udtSumDetails.WaistEase = cmbWaistEase.Enabled
            udtSumDetails.HipEase = cmbHipEase.Enabled
            udtSumDetails.FLDartLength = cmbFLDartLength.Enabled
            udtSumDetails.BLDartLength = cmbBLDartLength.Enabled
            udtSumDetails.FDartPosition = cmbFDartPosition.Enabled
            udtSumDetails.BDartPosition = cmbBDartPosition.Enabled
            ' The waist dart flags come from whether the one-dart button at index eDartNum.eOne is
            ' enabled, not from a combo box.
            udtSumDetails.NumFWaistDarts = FWaistDartBtns.Item(eDartNum.eOne).Enabled
            udtSumDetails.NumBWaistDarts = BWaistDartBtns.Item(eDartNum.eOne).Enabled
            udtSumDetails.FDartPosition = cmbFDartPosition.Enabled
            udtSumDetails.BDartPosition = cmbBDartPosition.Enabled
            udtSumDetails.SkirtLength = cmbLength.Enabled
            udtSumDetails.Flare = cmbFlare.Enabled
            udtSumDetails.Waistband = cmbWaistband.Enabled
            udtSumDetails.SkirtGathers = cmbSkirtGathers.Enabled
            udtSumDetails.PleatWidth = cmbPleatWidth.Enabled
            udtSumDetails.NumPleats = cmbNumPleats.Enabled
            udtSumDetails.LowWaist = cmbLowWaist.Enabled
            udtSumDetails.HipDepth = cmbHipDepth.Enabled
            udtSumDetails.LYokeDepth = cmbLYokeDepth.Enabled
            udtSumDetails.TrainLength = cmbTrainLength.Enabled

            ' These four flags read the controls that ResetCollectionsControls enables for pants.
            udtSumDetails.CfDrop = cmbCfDrop.Enabled
            udtSumDetails.CbDrop = cmbCbDrop.Enabled
            udtSumDetails.SsDrop = cmbSsDrop.Enabled
            udtSumDetails.SsMove = cmbSsMove.Enabled
        Catch ex As Exception
            ' Errors go to GeneralError and the caller continues.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Get Settings for Summary Details Section
    ''' </summary>
    Friend Sub SetPMB08SummaryDetails()
        ' Combines the bodice, sleeve and pant flags. Compared with the 05 version it adds
        ' CrotchEase, FlareDepth, SsDrop, LowWaist and PantLength, and it omits PleatWidth,
        ' LYokeDepth and TrainLength.
        Try
            udtSumDetails.Seams = cmbSeams.Enabled
            udtSumDetails.Facings = cmbFacings.Enabled
            udtSumDetails.HemWidth = cmbHemWidth.Enabled
            udtSumDetails.ChestEase = cmbChestEase.Enabled
            ' WaistEase follows cmbWaistEase here, whereas SetPMB05SummaryDetails always writes
            ' False.
            udtSumDetails.WaistEase = cmbWaistEase.Enabled
            udtSumDetails.HipEase = cmbHipEase.Enabled
            udtSumDetails.CrotchEase = cmbCrotchEase.Enabled
            udtSumDetails.FNeckDepth = cmbFNeckDepth.Enabled
            udtSumDetails.BNeckDepth = cmbBNeckDepth.Enabled
            udtSumDetails.NeckWidth = cmbNeckWidth.Enabled
            udtSumDetails.NeckPoint = cmbNeckPoint.Enabled
            udtSumDetails.NeckSplit = cmbNeckSplit.Enabled
            udtSumDetails.SideArmPoint = cmbSideArmPoint.Enabled
            udtSumDetails.SideWaistPoint = cmbSideWaistPoint.Enabled
            udtSumDetails.SideHipPoint = cmbSideHipPoint.Enabled
            udtSumDetails.Armhole = cmbArmhole.Enabled
            udtSumDetails.RaiseWaist = cmbRaiseWaist.Enabled
            udtSumDetails.ShoulderHeight = cmbShoulderHeight.Enabled
            udtSumDetails.ShoulderLength = cmbShoulderLength.Enabled
            udtSumDetails.ShoulderPoint = cmbShoulderPoint.Enabled
            udtSumDetails.Button = cmbButton.Enabled
            udtSumDetails.StrapWidth = cmbStrapWidth.Enabled
            udtSumDetails.DartOverride = cmbDartOverride.Enabled
            udtSumDetails.BustCupAdj = cmbBustCupAdj.Enabled
            udtSumDetails.DartPtVert = cmbDartPtVert.Enabled
            udtSumDetails.DartPtHorz = cmbDartPtHorz.Enabled
            udtSumDetails.BShoulderDartLen = cmbBShoulderDartLen.Enabled
            udtSumDetails.FUDartLength = cmbFUDartLength.Enabled
            udtSumDetails.SkirtLength = cmbLength.Enabled
            udtSumDetails.Flare = cmbFlare.Enabled
            udtSumDetails.FlareDepth = cmbFlareDepth.Enabled
            udtSumDetails.SkirtGathers = cmbSkirtGathers.Enabled
            udtSumDetails.HipDepth = cmbHipDepth.Enabled
            udtSumDetails.SsDrop = cmbSsDrop.Enabled
            udtSumDetails.LowWaist = cmbLowWaist.Enabled

            udtSumDetails.CollarWidth = cmbCollar.Enabled
            udtSumDetails.SleeveHemCir = cmbSleeveHemCir.Enabled
            udtSumDetails.SleeveLength = cmbSleeveLength.Enabled
            udtSumDetails.SleeveHemAll = cmbSleeveHemWidth.Enabled
            udtSumDetails.SleeveElbowCir = cmbSleeveElbowCir.Enabled
            udtSumDetails.SleeveElbowDepth = cmbSleeveElbowDepth.Enabled
            udtSumDetails.SleeveFlare = cmbSleeveFlare.Enabled
            udtSumDetails.SleeveCuffWidth = cmbSleeveCuffWidth.Enabled
            udtSumDetails.SleeveCuffLength = cmbSleeveCuffLength.Enabled
            udtSumDetails.SleeveCapHeight = cmbSleeveCapHeight.Enabled
            udtSumDetails.SleeveGathers = cmbSleeveGathers.Enabled

            ' PantLength reads cmbPantLength, which the kaftan pant styles enable and the other
            ' kaftan styles disable.
            udtSumDetails.PantLength = cmbPantLength.Enabled
            udtSumDetails.KneeDepth = cmbKneeDepth.Enabled
            udtSumDetails.PantHemCir = cmbHemCir.Enabled
            udtSumDetails.Waistband = cmbWaistband.Enabled
        Catch ex As Exception
            ' Errors go to GeneralError and the caller continues.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
#End Region

#Region "Reset Style Structure"

    ''' <summary>
    ''' Reset Collections Style Structure
    ''' </summary>
    Friend Sub ResetCollectionsStructures()
        ' Most resets here run even while gbLoadStyle is True, so any values a caller wants kept
        ' must be applied after this routine.
        Try
            ' Module flags and sleeve cap measurements go back to False and 0 first.
            gbFlareCf = False
            gbArmholeFlag = False
            gbNeckFlag = False
            gbCrotchToolFlag = False
            gdCapDiff = 0
            gdBCapDiff = 0
            udtSetting.SleeveCapEase = 0
            gdBicepArmDrop = 0
            gdCapIncrement = 0
            ' The side seam, drop and crotch settings are zeroed here as well as in
            ' ResetPMB06Settings, but this routine does not update their combos.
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
            ' The arm, neck and pant piece selectors return to their first piece types.
            giArmPieceType = modMuslinConstants.eArmPieceType.eArm
            giNeckPieceType = modMuslinConstants.eNeckPieceType.eNeck
            giPantPieceType = ePantPieceType.eUpperLeg

            ' UStyle is set to the number 1 with the text Classic. For the garment types in the
            ' Select at the end, that text is replaced by the first lstMainStyles item.
            udtStyle.UStyle = 1
            udtStyleText.UStyle = "Classic"
            udtStyle.LStyle = eSkirtStyle.eClassic
            udtStyleText.LStyle = "Classic"
            udtStyle.ULength = modMuslinConstants.eULength.eNoWaistline
            udtStyleText.ULength = "No Waistline"
            udtStyle.LWaist = eLWaist.eWaistband
            udtStyleText.LWaistline = "Waistband"
            udtStyle.FNeckline = modMuslinConstants.eNeckline.eJewel
            udtStyleText.FNeckline = "Jewel"
            udtStyle.BNeckline = modMuslinConstants.eNeckline.eJewel
            udtStyleText.BNeckline = "Jewel"
            udtStyle.FDarts = modMuslinConstants.eDarts.eNoDart
            udtStyleText.FDarts = "No Darts"
            udtStyle.BDarts = modMuslinConstants.eDarts.eNoDart
            udtStyleText.BDarts = "No Darts"
            ' Leg darts default to Darts, not to a no-dart value as the bodice darts do.
            udtStyle.LDarts = modMuslinConstants.eLegDarts.eDarts
            udtStyleText.LDarts = "Darts"
            udtStyle.FWaistStyle = modMuslinConstants.eWaistStyle.eStraight
            udtStyleText.FWaistStyle = "Straight"
            udtStyle.BWaistStyle = modMuslinConstants.eWaistStyle.eStraight
            udtStyleText.BWaistStyle = "Straight"
            udtStyle.UYoke = modMuslinConstants.eUYoke.eNoYoke
            udtStyleText.UYoke = "No Yoke"
            udtStyle.LYoke = modMuslinConstants.eLYoke.eStraight
            udtStyleText.LYoke = "Straight"
            udtStyle.YokeSeam = modMuslinConstants.eYokeSeam.eArmhole
            udtStyleText.YokeSeam = "Armhole"
            udtStyle.YokeStyle = modMuslinConstants.eYokeStyle.eStraight
            udtStyleText.YokeStyle = "Straight"
            udtStyle.FYoke = False
            udtStyle.BYoke = False
            udtStyle.CollarStyle = ePromod.eNoCollar
            udtStyleText.CollarStyle = "No Collar"
            ' CollarStyleLine and CollarRollType are given plain numbers paired with the texts
            ' Straight and Roll, not enum members.
            udtStyle.CollarStyleLine = 1
            udtStyleText.CollarStyleLine = "Straight"
            udtStyle.CollarRollType = 3
            udtStyleText.CollarRollType = "Roll"
            udtStyle.ShawlType = modMuslinConstants.eShawlType.eStandard
            udtStyleText.ShawlType = "Standard"
            udtStyle.NotchShape = modMuslinConstants.eNotchType.eStraight
            udtStyleText.NotchShape = "Straight"
            udtStyle.LapelStyle = modMuslinConstants.eLapelStyle.eTraditional
            udtStyleText.LapelStyle = "Traditional"
            udtStyle.LapelShape = modMuslinConstants.eLapelShape.eStraight
            udtStyleText.LapelShape = "Straight"
            udtStyle.Lining = modMuslinConstants.eLining.eFacings
            udtStyleText.Lining = "Facings Only"
            udtStyle.CollarBand = False
            udtStyle.SleeveStyle = eSleeveStyle.eNoSleeve
            udtStyleText.SleeveStyle = "No Sleeve"
            udtStyle.SleeveCuff = eSleeveCuff.eNoCuff
            udtStyleText.SleeveCuff = "No Cuff"
            udtStyle.SleevePlacket = eSleevePlacket.eNoPlacket
            udtStyleText.SleevePlacket = "No Placket"
            udtStyle.SleeveHemShape = eHemShape.eStraight
            udtStyleText.SleeveHemShape = "Straight"
            udtStyle.SleeveGodetStyle = eGodetShape.eTriangle
            udtStyleText.SleeveGodetStyle = "Triangle"
            udtStyle.SleevePleat = modMuslinConstants.eSleevePleat.eVertical
            udtStyleText.SleevePleat = "Vertical"
            udtStyle.SleeveSeam = modMuslinConstants.eSleeveSeam.eTapered
            udtStyleText.SleeveSeam = "Tapered"
            udtStyle.RaglanStyle = modMuslinConstants.eRaglanStyle.eOnePiece
            udtStyleText.RaglanStyle = "One Piece"
            udtStyle.SleeveLenOption = eLenOption.eWrist
            udtStyleText.SleeveLenOption = "Wrist"
            ' ArmholeType gets no udtStyleText counterpart here, and neither does CasingStyle
            ' further down.
            udtStyle.ArmholeType = modMuslinConstants.eArmholeType.eNoArmhole
            udtStyle.PeplumStyle = 1
            udtStyleText.PeplumStyle = "Straight"
            udtStyle.KimonoStyle = eKimonoStyle.eRounded
            udtStyleText.KimonoStyle = "Rounded"
            udtStyle.FDartShape = eDartShape.eStraight
            udtStyleText.FDartShape = "Straight"
            udtStyle.BDartShape = eDartShape.eStraight
            udtStyleText.BDartShape = "Straight"
            udtStyle.SkirtWrapShape = eWrapShape.eStraight
            udtStyleText.SkirtWrapShape = "Straight"
            udtStyle.MidriffStyle = eMidriffStyle.eStraight
            udtStyleText.MidriffStyle = "Straight"
            udtStyle.CbBackStyle = eCbBackStyle.eStraight
            udtStyleText.CbBackStyle = "Straight"
            ' InsetPleats and YokeStyle receive values here that the per-garment block below
            ' replaces, so Flared and Curved are the values that remain.
            udtStyle.InsetPleats = modMuslinConstants.eInsetPleats.eSidePanel
            udtStyleText.InsetPleats = "Side Panel"
            udtStyle.NumGores = modMuslinConstants.eSkirtNumGores.e6
            udtStyleText.NumGores = "6 Gores"
            udtStyle.NumTiers = modMuslinConstants.eSkirtTiers.e3
            udtStyleText.NumTiers = "3 Tiers"
            udtStyle.SkirtFlounce = eSkirtFlounce.eFlounce
            udtStyleText.SkirtFlounce = "Flounce"
            udtStyle.StrapStyle = modMuslinConstants.eStrapStyle.eStraight
            udtStyleText.StrapStyle = "Straight"
            udtStyle.CasingStyle = modMuslinConstants.eCasingStyle.eCasing
            udtStyle.WaistFit = modMuslinConstants.eWaistFit.eUnfitted
            udtStyleText.WaistFit = "Unfitted"
            udtStyle.HemlineSweep = modMuslinConstants.eHemSweep.eStraight
            udtStyleText.HemlineSweep = "Straight"
            udtStyle.HemShape = modMuslinConstants.eHemShape.eStraight
            udtStyleText.HemShape = "Straight"
            udtStyle.HemlineTreatment = modMuslinConstants.eHemlineTreatment.eNoTreatment
            udtStyleText.HemlineTreatment = "None"
            udtStyle.GodetStyle = eGodetShape.eTriangle
            udtStyleText.GodetStyle = "Triangle"
            udtStyle.TrainStyle = modMuslinConstants.eTrainStyle.eNoTrain
            udtStyleText.TrainStyle = "No Train"
            udtStyle.TrainHemline = modMuslinConstants.eTrainHemline.eStraight
            udtStyleText.TrainHemline = "Straight"
            udtStyle.TrainWaist = modMuslinConstants.eTrainWaist.eFitted
            udtStyleText.TrainWaist = "Fitted"
            udtStyle.PantLegStyle = modMuslinConstants.ePantLegStyle.eSlimCut
            udtStyleText.PantLegStyle = "Slim Cut"
            udtStyle.PantsHemline = modMuslinConstants.ePantHemline.eNone
            udtStyleText.PantsHemline = "None"
            udtStyle.CrotchCut = modMuslinConstants.eCrotchCut.eSlackCut
            udtStyleText.CrotchCut = "Slack Cut"
            udtStyle.PantDartStyle = modMuslinConstants.ePantDarts.eDarts
            udtStyleText.PantDartStyle = "Darts"
            ' All boolean style options are cleared, so no pleat, belt, loop, panel, gusset or
            ' placket carries over from the previous style.
            udtStyle.WildCut = False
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
            ' Pockets 1 to 4 use the pocket enum and pockets 5 to 8 the flap enum, and their texts
            ' follow the same split.
            udtStyle.LPocket = eLPocket.eNoPocket
            udtStyle.Pocket1 = modMuslinConstants.eLPocket.eNoPocket
            udtStyle.Pocket2 = modMuslinConstants.eLPocket.eNoPocket
            udtStyle.Pocket3 = modMuslinConstants.eLPocket.eNoPocket
            udtStyle.Pocket4 = modMuslinConstants.eLPocket.eNoPocket
            udtStyle.Pocket5 = modMuslinConstants.ePocFlap.eNoFlap
            udtStyle.Pocket6 = modMuslinConstants.ePocFlap.eNoFlap
            udtStyle.Pocket7 = modMuslinConstants.ePocFlap.eNoFlap
            udtStyle.Pocket8 = modMuslinConstants.ePocFlap.eNoFlap
            udtStyleText.LPocket = "No Pocket"
            udtStyleText.Pocket1 = "No Pocket"
            udtStyleText.Pocket2 = "No Pocket"
            udtStyleText.Pocket3 = "No Pocket"
            udtStyleText.Pocket4 = "No Pocket"
            udtStyleText.Pocket5 = "No Flap"
            udtStyleText.Pocket6 = "No Flap"
            udtStyleText.Pocket7 = "No Flap"
            udtStyleText.Pocket8 = "No Flap"
            udtStyle.SleeveDetachable = False
            udtStyle.SleeveGusset = False
            udtStyle.PantGusset = False
            udtStyle.KneePleat = False
            udtStyle.ShoulderPlacket = False
            ' Only the name, the three view strings, notes, swatch and fabric description are
            ' protected by gbLoadStyle. ResetStyleName is called with True before they are
            ' cleared.
            If gbLoadStyle = False Then
                ResetStyleName(True)
                udtStyle.FrontView = String.Empty
                udtStyle.SideView = String.Empty
                udtStyle.BackView = String.Empty
                udtStyle.Notes = String.Empty
                udtLayout.Swatch = String.Empty
                udtLayout.FabricDesc = String.Empty
            End If

            'set defaults per garment
            udtStyle.Silhouette = modMuslinConstants.eSilhouette.eClassic
            udtStyleText.Silhouette = "Classic"
            ' InsetPleats, YokeStyle and PanelStyle assigned here come after the general reset, so
            ' Flared, Curved and Pointed are the final values.
            udtStyle.InsetPleats = modMuslinConstants.eInsetPleats.eFlared
            udtStyleText.InsetPleats = "Flared"
            udtStyle.YokeStyle = modMuslinConstants.eYokeStyle.eCurved
            udtStyleText.YokeStyle = "Curved"
            udtStyle.PanelStyle = modMuslinConstants.ePanelStyle.ePointed
            udtStyleText.PanelStyle = "Pointed"
            ' Only the StretchFactor text is reset; udtSetting.StretchReduction is left to the
            ' option resets.
            udtStyleText.StretchFactor = "No Stretch"

            ' For kaftan, sleeve, pants and the raglan, kimono and dolman garments, the first main
            ' style list item becomes the style name and both the upper and lower style texts,
            ' replacing Classic.
            Select Case giGarmentType
                Case eGarment.eKaftan, eGarment.eSleeve, eGarment.ePants, eGarment.eRaglanSleeve, eGarment.eKimonoSleeve, eGarment.eDolmanSleeve
                    'we want to set a default
                    lstMainStyles.SelectedIndex = 0
                    ' With an empty lstMainStyles there is no item to read, so these lines end in
                    ' an exception that goes to the Catch and the texts stay Classic.
                    udtStyle.StyleName = lstMainStyles.SelectedItem.ToString
                    udtStyleText.UStyle = lstMainStyles.SelectedItem.ToString
                    udtStyleText.LStyle = lstMainStyles.SelectedItem.ToString
            End Select
        Catch ex As Exception
            ' Errors go to GeneralError and the caller continues.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
#End Region

End Module
