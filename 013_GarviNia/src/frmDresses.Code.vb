Partial Public Class frmDresses
    Private bIsLoading As Boolean = True

    Private Sub frmDresses_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If gbHideForm = False Then
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                udtGlobal.InterfaceStyle = 0
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name
                Me.Text = "Dresses - Classic"
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                giGarmentType = 3
                udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)
                giComponentFlag = 1
                LoadMainStylesListBox(udtStyle.sGarmentType)
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = 3
                    ResetStructures()
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    If lstMainStyles.ItemCount > 0 Then
                        udtStyleText.UStyle = lstMainStyles.GetItemText(0)
                        GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
                    End If
                End If
                LoadDressComboBoxes()
                LoadDrawingSymbolFiles()
                SetStyleOptions("Style")
            End If
            If udtGlobal.ShowSloper = False Then
                tbSloper.Caption = "Show Overlay"
                tbSloper.Glyph = My.Resources.ShowSloper
            Else
                tbSloper.Caption = "Hide Overlay"
                tbSloper.Glyph = My.Resources.HideSloper
            End If
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)
            gbLoadStyle = False
            gbHideForm = False
            bIsLoading = False
        End Try
    End Sub

    Private Sub frmDresses_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CAD1.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub

    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        If gbSaveClickedFlag Then GetSelectedLengths()
    End Sub

    Private Sub tabPatterns_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        Try
            If e.Page.TabIndex > 0 Then DisplaySummaries(e.Page.TabIndex)
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub ToolbarButtons(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbHome.ItemClick, tbCharts.ItemClick, tbDefaults.ItemClick, tbGuideSheet.ItemClick, tbSloper.ItemClick, tbZoomAll.ItemClick, tbZoomWin.ItemClick, tbFullScreen.ItemClick, tbDecimal.ItemClick, tbEase.ItemClick, tbSave.ItemClick, tbPrint.ItemClick, tbHelp.ItemClick
        GarmentToolbars(CStr(e.Item.Tag))
    End Sub

    Private Sub lstMainStyles_Click(sender As Object, e As EventArgs) Handles lstMainStyles.Click
        If bIsLoading Then Return
        Application.DoEvents()
        gActiveCAD.Visible = False
        udtStyleText.UStyle = lstMainStyles.Text
        GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
        SetStyleOptions("Style")
        frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
        gActiveCAD.Visible = True
    End Sub

    ' The skirt, sleeve, collar and pocket tabs load their lists and draft their component (giComponentFlag
    ' 5, 3, 2, 4); the other tabs draft the style.
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        If bIsLoading Then Return
        If e.Page Is tabSkirt Then
            giComponentFlag = 5
            SetStyleOptions("DressSkirtTab")
        Else
            SetComponentTab(e.Page, tabSleeve, tabCollar, tabPocket)
        End If
    End Sub

    Private Sub lstFNeckStyles_Click(sender As Object, e As EventArgs) Handles lstFNeckStyles.Click
        If bIsLoading Then Return
        udtStyleText.FNeckline = lstFNeckStyles.Text
        GetFrontNeckTag()
        SetStyleOptions("FNeck")
    End Sub

    Private Sub lstBNeckStyles_Click(sender As Object, e As EventArgs) Handles lstBNeckStyles.Click
        If bIsLoading Then Return
        udtStyleText.BNeckline = lstBNeckStyles.Text
        GetBackNeckTag()
        SetStyleOptions("BNeck")
    End Sub

    Private Sub lstSkirtStyles_Click(sender As Object, e As EventArgs) Handles lstSkirtStyles.Click
        If bIsLoading Then Return
        udtStyleText.LStyle = lstSkirtStyles.Text
        GetDressSkirtTag()
        SetStyleOptions("DressSkirt")
    End Sub

    Private Sub lstSleeveStyles_Click(sender As Object, e As EventArgs) Handles lstSleeveStyles.Click
        If bIsLoading Then Return
        SetSleeveFromList(lstSleeveStyles)
    End Sub

    Private Sub lstSleeveCuffs_Click(sender As Object, e As EventArgs) Handles lstSleeveCuffs.Click
        If bIsLoading Then Return
        SetCuffFromList(lstSleeveCuffs)
    End Sub

    Private Sub lstCollarStyles_Click(sender As Object, e As EventArgs) Handles lstCollarStyles.Click
        If bIsLoading Then Return
        SetCollarFromList(lstCollarStyles)
    End Sub

    Private Sub cmbPocket_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPocket1.SelectedIndexChanged, cmbPocket2.SelectedIndexChanged, cmbPocket3.SelectedIndexChanged, cmbPocket4.SelectedIndexChanged, cmbPocket5.SelectedIndexChanged, cmbPocket6.SelectedIndexChanged, cmbPocket7.SelectedIndexChanged, cmbPocket8.SelectedIndexChanged
        If bIsLoading Then Return
        SetPocketFromCombos(CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag))
    End Sub

    Private Sub optCollarLine_Click(sender As Object, e As EventArgs) Handles optCollarLine1.Click, optCollarLine2.Click, optCollarLine3.Click
        If bIsLoading Then Return
        SetStyleFieldFromOption(CType(sender, DevExpress.XtraEditors.CheckEdit), "CollarStyleLine", "CollarStyle")
    End Sub

    Private Sub optLapel_Click(sender As Object, e As EventArgs) Handles optLapel1.Click, optLapel2.Click, optLapel3.Click
        If bIsLoading Then Return
        SetStyleFieldFromOption(CType(sender, DevExpress.XtraEditors.CheckEdit), "LapelStyle", "LapelStyle")
    End Sub

    Private Sub optNotchType_Click(sender As Object, e As EventArgs) Handles optNotchType1.Click, optNotchType2.Click
        If bIsLoading Then Return
        SetStyleFieldFromOption(CType(sender, DevExpress.XtraEditors.CheckEdit), "NotchShape", String.Empty)
    End Sub

    Private Sub optShawlNotchType_Click(sender As Object, e As EventArgs) Handles optShawlNotchType1.Click, optShawlNotchType2.Click, optShawlNotchType3.Click
        If bIsLoading Then Return
        SetStyleFieldFromOption(CType(sender, DevExpress.XtraEditors.CheckEdit), "NotchShape", "ShawlNotchShape")
    End Sub

    Private Sub optRollType_Click(sender As Object, e As EventArgs) Handles optRollType1.Click, optRollType2.Click, optRollType3.Click, optRollType4.Click
        If bIsLoading Then Return
        SetStyleFieldFromOption(CType(sender, DevExpress.XtraEditors.CheckEdit), "CollarRollType", String.Empty)
    End Sub

    Private Sub optPlacket_Click(sender As Object, e As EventArgs) Handles optPlacket0.Click, optPlacket1.Click, optPlacket2.Click, optPlacket3.Click
        If bIsLoading Then Return
        SetStyleFieldFromOption(CType(sender, DevExpress.XtraEditors.CheckEdit), "SleevePlacket", String.Empty)
    End Sub

    Private Sub optSleeveGodet_Click(sender As Object, e As EventArgs) Handles optSleeveGodet1.Click, optSleeveGodet2.Click, optSleeveGodet3.Click
        If bIsLoading Then Return
        SetStyleFieldFromOption(CType(sender, DevExpress.XtraEditors.CheckEdit), "SleeveGodetStyle", String.Empty)
    End Sub

    Private Sub optSlvLength_Click(sender As Object, e As EventArgs) Handles optSlvLength1.Click, optSlvLength2.Click, optSlvLength3.Click, optSlvLength4.Click
        If bIsLoading Then Return
        SetStyleFieldFromOption(CType(sender, DevExpress.XtraEditors.CheckEdit), "SleeveLenOption", "SleeveLength")
    End Sub

    Private Sub optUnderarmSeam_Click(sender As Object, e As EventArgs) Handles optUnderarmSeam1.Click, optUnderarmSeam2.Click, optUnderarmSeam3.Click, optUnderarmSeam4.Click, optUnderarmSeam5.Click, optUnderarmSeam6.Click
        If bIsLoading Then Return
        SetStyleFieldFromOption(CType(sender, DevExpress.XtraEditors.CheckEdit), "SleeveSeam", "SleeveSeam")
    End Sub

    Private Sub chkCollarBand_CheckedChanged(sender As Object, e As EventArgs) Handles chkCollarBand.CheckedChanged
        If bIsLoading Then Return
        SetCollarBandFromCheck(chkCollarBand)
    End Sub

    Private Sub chkDetachable_CheckedChanged(sender As Object, e As EventArgs) Handles chkDetachable.CheckedChanged
        If bIsLoading Then Return
        SetStyleFieldFromCheck(chkDetachable, "SleeveDetachable", "SleeveConvertible")
    End Sub

    Private Sub chkSleeveGusset_CheckedChanged(sender As Object, e As EventArgs) Handles chkSleeveGusset.CheckedChanged
        If bIsLoading Then Return
        SetStyleFieldFromCheck(chkSleeveGusset, "SleeveGusset", String.Empty)
    End Sub

    Private Sub cmbSleeveHem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveHem.SelectedIndexChanged
        If bIsLoading Then Return
        SetSettingFromBox(cmbSleeveHem, "SleeveHemCir")
    End Sub

    Private Sub cmbSleeveFlare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveFlare.SelectedIndexChanged
        If bIsLoading Then Return
        SetSettingFromBox(cmbSleeveFlare, "SleeveFlare")
    End Sub

    Private Sub cmbCollar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCollar.SelectedIndexChanged
        If bIsLoading Then Return
        SetSettingFromBox(cmbCollar, "CollarWidth")
    End Sub

    Private Sub cmbCollarPoints_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCollarPoints.SelectedIndexChanged
        If bIsLoading Then Return
        SetSettingFromBox(cmbCollarPoints, "CollarPoint")
    End Sub

    Private Sub cmbPktBag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktBag.SelectedIndexChanged
        If bIsLoading Then Return
        SetSettingFromBox(cmbPktBag, "BagDepth")
    End Sub

    Private Sub chkSort_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkSort.ItemClick
        If bIsLoading Then Return
        gbSortAlphabet = chkSort.Checked
        LoadMainStylesListBox(udtStyle.sGarmentType)
    End Sub

    Private Sub StyleOptions_Click(sender As Object, e As EventArgs) Handles optBClosure0.Click, optBClosure1.Click, optBClosure2.Click, optBClosure3.Click, optBClosure4.Click, optBDarts0.Click,
            optBDarts1.Click, optBDarts2.Click, optBDarts3.Click, optBDarts4.Click, optBDarts5.Click, optBDarts6.Click,
            optBDarts7.Click, optBDarts8.Click, optBDarts9.Click, optBWaistStyle1.Click, optBWaistStyle2.Click, optBWaistStyle3.Click,
            optFDarts0.Click, optFDarts1.Click, optFDarts2.Click, optFDarts3.Click, optFDarts4.Click, optFDarts5.Click,
            optFDarts6.Click, optFDarts7.Click, optFDarts8.Click, optFDarts9.Click, optFDarts10.Click, optFDarts11.Click,
            optFDarts12.Click, optFDarts13.Click, optFDarts14.Click, optFDarts15.Click, optFDarts16.Click, optFDarts17.Click,
            optFDarts18.Click, optFWaistStyle1.Click, optFWaistStyle2.Click, optFWaistStyle3.Click, optHemShape1.Click, optHemShape2.Click,
            optHemShape3.Click, optHemShape4.Click, optHemShape5.Click, optHemShape6.Click, optHemShape7.Click, optHemShape8.Click,
            optHemShape9.Click, optHemShape10.Click, optInsetPleats1.Click, optInsetPleats2.Click, optLPocket0.Click, optLPocket1.Click,
            optLPocket2.Click, optLPocket3.Click, optLPocket4.Click, optLPocket5.Click, optLPocket6.Click, optLPocket7.Click,
            optLPocket8.Click, optLPocket9.Click, optLPocket10.Click, optLPocket11.Click, optMidriffStyle1.Click, optMidriffStyle2.Click,
            optMidriffStyle3.Click, optMidriffStyle4.Click, optSleeveHemShape1.Click, optSleeveHemShape2.Click, optSleeveHemShape3.Click, optSleeveHemShape4.Click,
            optSleeveHemShape5.Click, optSleeveHemShape6.Click, optSleeveHemShape7.Click, optSleeveHemShape8.Click, optStyleline4.Click, optWaistFit1.Click,
            optWaistFit2.Click, optWaistFit3.Click, optLapelShape1.Click, optLapelShape2.Click, chkBKickPleat.CheckedChanged, chkBWaistPleats.CheckedChanged,
            chkBYoke.CheckedChanged, chkCbBoxPleat.CheckedChanged, chkCfBoxPleat.CheckedChanged, chkFKickPleat.CheckedChanged, chkFWaistPleats.CheckedChanged, chkFYoke.CheckedChanged,
            chkSFPleat.CheckedChanged, chkShoulderPlacket.CheckedChanged, optBTorsoDarts0.Click, optBTorsoDarts1.Click, optBTorsoDarts2.Click, optBTorsoDarts3.Click,
            optBTorsoDarts4.Click, optBWaistDarts0.Click, optBWaistDarts1.Click, optBWaistDarts2.Click, optBWaistDarts3.Click, optBWaistDarts4.Click,
            optBodLength0.Click, optBodLength1.Click, optBodLength2.Click, optBodLength3.Click, optBodLength4.Click, optCircle1.Click,
            optCircle2.Click, optCircle3.Click, optCircle4.Click, optClosure0.Click, optClosure1.Click, optClosure2.Click,
            optClosure3.Click, optClosure4.Click, optClosure5.Click, optClosure6.Click, optClosure7.Click, optClosure8.Click,
            optClosure15.Click, optClosure17.Click, optFTorsoDarts0.Click, optFTorsoDarts1.Click, optFTorsoDarts2.Click, optFTorsoDarts3.Click,
            optFTorsoDarts4.Click, optFWaistDarts0.Click, optFWaistDarts1.Click, optFWaistDarts2.Click, optFWaistDarts3.Click, optFWaistDarts4.Click,
            optFlounce1.Click, optFlounce2.Click, optFlounce3.Click, optFlounce4.Click, optFlounce5.Click, optGores1.Click,
            optGores2.Click, optHem0.Click, optHem1.Click, optHem2.Click, optHem3.Click, optHem4.Click,
            optHem5.Click, optHem6.Click, optHem7.Click, optHem8.Click, optHem9.Click, optHem10.Click,
            optHemSweep1.Click, optHemSweep2.Click, optHemSweep3.Click, optSkirtLength1.Click, optSkirtLength2.Click, optSkirtLength3.Click,
            optSkirtLength4.Click, optSkirtLength5.Click, optSkirtYoke1.Click, optSkirtYoke2.Click, optSkirtYoke3.Click, optSkirtYoke4.Click,
            optSkirtYoke5.Click, optSkirtYoke6.Click, optSkirtYoke7.Click, optTiers1.Click, optTiers2.Click, optTiers3.Click,
            optTrain0.Click, optTrain1.Click, optTrain2.Click, optTrainHem1.Click, optTrainHem2.Click, optTrainHem3.Click,
            optWrapShape1.Click, optWrapShape2.Click, optWrapShape3.Click, optWrapShape4.Click, optWrapShape5.Click, optWrapShape6.Click,
            optYokeSeam1.Click, optYokeSeam2.Click, optYokeSeam3.Click, optYokeSeam4.Click, optYokeSeam5.Click, optYokeStyle1.Click,
            optYokeStyle2.Click, optYokeStyle3.Click, optYokeStyle4.Click
        If bIsLoading Then Return
        SetStyleFromControl(CType(sender, DevExpress.XtraEditors.CheckEdit))
    End Sub

    Private Sub MeasureCombos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBDartPosition.SelectedIndexChanged, cmbBNeckDepth.SelectedIndexChanged, cmbBYokeDepth.SelectedIndexChanged, cmbBustCupAdj.SelectedIndexChanged, cmbCbExtension.SelectedIndexChanged, cmbCbWaistDepth.SelectedIndexChanged,
            cmbCfExtension.SelectedIndexChanged, cmbCfWaistDepth.SelectedIndexChanged, cmbChestEase.SelectedIndexChanged, cmbCollarBandHeight.SelectedIndexChanged, cmbCollarBandWidth.SelectedIndexChanged, cmbCollarSpread.SelectedIndexChanged,
            cmbDartOverride.SelectedIndexChanged, cmbDartPtHorz.SelectedIndexChanged, cmbDartPtVert.SelectedIndexChanged, cmbFDartPosition.SelectedIndexChanged, cmbFNeckDepth.SelectedIndexChanged, cmbFYokeDepth.SelectedIndexChanged,
            cmbGodetHeight.SelectedIndexChanged, cmbGodetWidth.SelectedIndexChanged, cmbHipDepth.SelectedIndexChanged, cmbHipEase.SelectedIndexChanged, cmbLPocketHeight.SelectedIndexChanged, cmbLYokeDepth.SelectedIndexChanged,
            cmbLapelAngle.SelectedIndexChanged, cmbLapelWidth.SelectedIndexChanged, cmbNeckPoint.SelectedIndexChanged, cmbNeckSplit.SelectedIndexChanged, cmbNeckWidth.SelectedIndexChanged, cmbNotchAngle.SelectedIndexChanged,
            cmbNotchDepth.SelectedIndexChanged, cmbNotchPoint.SelectedIndexChanged, cmbNotchWidth.SelectedIndexChanged, cmbPeakDepth.SelectedIndexChanged, cmbPktDepth.SelectedIndexChanged, cmbPktHeight1.SelectedIndexChanged,
            cmbPktHeight2.SelectedIndexChanged, cmbPktHeight3.SelectedIndexChanged, cmbPktHeight4.SelectedIndexChanged, cmbPktHeight5.SelectedIndexChanged, cmbPktHeight6.SelectedIndexChanged, cmbPktHeight7.SelectedIndexChanged,
            cmbPktHeight8.SelectedIndexChanged, cmbPktOpen.SelectedIndexChanged, cmbPktWidth1.SelectedIndexChanged, cmbPktWidth2.SelectedIndexChanged, cmbPktWidth3.SelectedIndexChanged, cmbPktWidth4.SelectedIndexChanged,
            cmbPktWidth5.SelectedIndexChanged, cmbPktWidth6.SelectedIndexChanged, cmbPktWidth7.SelectedIndexChanged, cmbPktWidth8.SelectedIndexChanged, cmbPleatWidth.SelectedIndexChanged, cmbRaiseWaist.SelectedIndexChanged,
            cmbRuffleGathers.SelectedIndexChanged, cmbRuffleWidth.SelectedIndexChanged, cmbShoulderDartPos.SelectedIndexChanged, cmbShoulderHeight.SelectedIndexChanged, cmbShoulderLength.SelectedIndexChanged, cmbShoulderPoint.SelectedIndexChanged,
            cmbSideArmPoint.SelectedIndexChanged, cmbSideDartPos.SelectedIndexChanged, cmbSideHipPoint.SelectedIndexChanged, cmbSideWaistPoint.SelectedIndexChanged, cmbSkirtGathers.SelectedIndexChanged, cmbSkirtPleatWidth.SelectedIndexChanged,
            cmbSleeveCapHeight.SelectedIndexChanged, cmbSleeveCuffLength.SelectedIndexChanged, cmbSleeveCuffWidth.SelectedIndexChanged, cmbSleeveElbowCir.SelectedIndexChanged, cmbSleeveElbowDepth.SelectedIndexChanged, cmbSleeveGathers.SelectedIndexChanged,
            cmbSleeveHemCir.SelectedIndexChanged, cmbSleeveHemWidth.SelectedIndexChanged, cmbSleeveLength.SelectedIndexChanged, cmbSleevePleatWidth.SelectedIndexChanged, cmbWaistEase.SelectedIndexChanged, cmbYokeGathers.SelectedIndexChanged, cmbBlousing.SelectedIndexChanged, cmbFlareDepth.SelectedIndexChanged, cmbTrainLength.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(CType(sender, Control).Text) Then Return
        SetSettingFromCombo(CType(sender, Control))
        EnableSettingsByStyle(String.Empty)
    End Sub

    ' The lists named otherwise than their field: modClassicComponents sets the field each stands for.
    Private Sub SettingLists_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbArmhole.SelectedIndexChanged, cmbBLDartLength.SelectedIndexChanged, cmbBShoulderDartLen.SelectedIndexChanged, cmbBTorsoDartPos.SelectedIndexChanged, cmbBUDartLength.SelectedIndexChanged, cmbButton.SelectedIndexChanged,
            cmbFHemDepth.SelectedIndexChanged, cmbFLDartLength.SelectedIndexChanged, cmbFUDartLength.SelectedIndexChanged, cmbFacings.SelectedIndexChanged, cmbFlare.SelectedIndexChanged, cmbHem.SelectedIndexChanged,
            cmbKickPleat.SelectedIndexChanged, cmbLength.SelectedIndexChanged, cmbNumPleats.SelectedIndexChanged, cmbSkirtLength.SelectedIndexChanged, cmbStretch.SelectedIndexChanged, cmbZipperType.SelectedIndexChanged
        If bIsLoading Then Return
        SetComponentFromControl(CType(sender, Control))
    End Sub

    Private Sub cmbSeams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeams.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSeams.Text) Then Return
        udtSetting.SeamAll = CDbl(cmbSeams.Text)
        EnableSettingsByStyle("Seams")
    End Sub

End Class
