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

    Private Sub chkSort_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkSort.ItemClick
        If bIsLoading Then Return
        gbSortAlphabet = chkSort.Checked
        LoadMainStylesListBox(udtStyle.sGarmentType)
    End Sub

    Private Sub StyleOptions_Click(sender As Object, e As EventArgs) Handles optBClosure0.Click, optBClosure1.Click, optBClosure2.Click, optBClosure3.Click, optBClosure4.Click, optBDarts0.Click,
            optBDarts1.Click, optBDarts2.Click, optBDarts3.Click, optBDarts4.Click, optBTorsoDarts0.Click, optBTorsoDarts1.Click,
            optBTorsoDarts2.Click, optBTorsoDarts3.Click, optBTorsoDarts4.Click, optBWaistDarts0.Click, optBWaistDarts1.Click, optBWaistDarts2.Click,
            optBWaistDarts3.Click, optBWaistStyle1.Click, optBWaistStyle2.Click, optBWaistStyle3.Click, optBodLength0.Click, optBodLength1.Click,
            optBodLength2.Click, optBodLength3.Click, optBodLength4.Click, optCircle1.Click, optCircle2.Click, optCircle3.Click,
            optCircle4.Click, optClosure0.Click, optClosure1.Click, optClosure2.Click, optClosure3.Click, optClosure4.Click,
            optClosure5.Click, optClosure6.Click, optClosure7.Click, optClosure8.Click, optClosure17.Click, optFDarts0.Click,
            optFDarts1.Click, optFDarts2.Click, optFDarts4.Click, optFDarts5.Click, optFDarts6.Click, optFDarts7.Click,
            optFDarts8.Click, optFDarts9.Click, optFDarts10.Click, optFDarts11.Click, optFDarts12.Click, optFDarts13.Click,
            optFDarts14.Click, optFDarts15.Click, optFTorsoDarts0.Click, optFTorsoDarts1.Click, optFTorsoDarts2.Click, optFTorsoDarts3.Click,
            optFTorsoDarts4.Click, optFWaistDarts0.Click, optFWaistDarts1.Click, optFWaistDarts2.Click, optFWaistDarts3.Click, optFWaistStyle1.Click,
            optFWaistStyle2.Click, optFWaistStyle3.Click, optFlounce1.Click, optFlounce2.Click, optFlounce3.Click, optFlounce4.Click,
            optFlounce5.Click, optGodetStyle1.Click, optGodetStyle2.Click, optGodetStyle3.Click, optGores1.Click, optGores2.Click,
            optHem0.Click, optHem1.Click, optHem2.Click, optHem3.Click, optHem4.Click, optHem5.Click,
            optHem6.Click, optHem7.Click, optHem8.Click, optHem9.Click, optHemShape1.Click, optHemShape2.Click,
            optHemShape3.Click, optHemShape4.Click, optHemShape5.Click, optHemShape6.Click, optHemShape7.Click, optHemShape8.Click,
            optHemShape9.Click, optHemSweep1.Click, optHemSweep2.Click, optHemSweep3.Click, optInsetPanel1.Click, optInsetPanel2.Click,
            optInsetPleats1.Click, optInsetPleats2.Click, optLPocket0.Click, optLPocket1.Click, optLPocket2.Click, optLPocket3.Click,
            optLPocket4.Click, optLPocket5.Click, optLPocket6.Click, optLPocket7.Click, optLPocket8.Click, optLPocket9.Click,
            optLPocket10.Click, optLapelShape1.Click, optLapelShape2.Click, optPanelStyle0.Click, optPanelStyle1.Click, optPanelStyle2.Click,
            optSkirtLength1.Click, optSkirtLength2.Click, optSkirtLength3.Click, optSkirtLength4.Click, optSkirtLength5.Click, optSkirtYoke1.Click,
            optSkirtYoke2.Click, optSkirtYoke3.Click, optSkirtYoke4.Click, optSkirtYoke5.Click, optSkirtYoke6.Click, optSkirtYoke7.Click,
            optSleeveHemShape1.Click, optSleeveHemShape2.Click, optSleeveHemShape3.Click, optSleeveHemShape4.Click, optSleeveHemShape5.Click, optSleeveHemShape6.Click,
            optSleeveHemShape7.Click, optSleeveHemShape8.Click, optTiers1.Click, optTiers2.Click, optTiers3.Click, optTrain0.Click,
            optTrain1.Click, optTrain2.Click, optTrainHem1.Click, optTrainHem2.Click, optTrainHem3.Click, optTrainWaist1.Click,
            optTrainWaist2.Click, optTrainWaist3.Click, optWaistFit1.Click, optWaistFit2.Click, optWaistFit3.Click, optWrapShape1.Click,
            optWrapShape2.Click, optWrapShape3.Click, optWrapShape4.Click, optWrapShape5.Click, optWrapShape6.Click, optYokeSeam1.Click,
            optYokeSeam2.Click, optYokeSeam3.Click, optYokeSeam4.Click, optYokeSeam5.Click, optYokeStyle1.Click, optYokeStyle2.Click,
            optYokeStyle3.Click, optYokeStyle4.Click, chkBKickPleat.CheckedChanged, chkBWaistPleats.CheckedChanged, chkBYoke.CheckedChanged, chkCbBoxPleat.CheckedChanged,
            chkCfBoxPleat.CheckedChanged, chkFKickPleat.CheckedChanged, chkFWaistPleats.CheckedChanged, chkFYoke.CheckedChanged, chkRuching.CheckedChanged, chkSFPleat.CheckedChanged,
            chkShoulderPlacket.CheckedChanged
        If bIsLoading Then Return
        SetStyleFromControl(CType(sender, DevExpress.XtraEditors.CheckEdit))
    End Sub

    Private Sub MeasureCombos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBNeckDepth.SelectedIndexChanged, cmbBYokeDepth.SelectedIndexChanged, cmbBustCupAdj.SelectedIndexChanged, cmbCbExtension.SelectedIndexChanged, cmbCbWaistDepth.SelectedIndexChanged, cmbCfExtension.SelectedIndexChanged,
            cmbCfWaistDepth.SelectedIndexChanged, cmbChestEase.SelectedIndexChanged, cmbCollarBandHeight.SelectedIndexChanged, cmbCollarBandWidth.SelectedIndexChanged, cmbCollarSpread.SelectedIndexChanged, cmbDartOverride.SelectedIndexChanged,
            cmbDartPtHorz.SelectedIndexChanged, cmbDartPtVert.SelectedIndexChanged, cmbFNeckDepth.SelectedIndexChanged, cmbFYokeDepth.SelectedIndexChanged, cmbGodetHeight.SelectedIndexChanged, cmbGodetWidth.SelectedIndexChanged,
            cmbHipDepth.SelectedIndexChanged, cmbHipEase.SelectedIndexChanged, cmbLPocketHeight.SelectedIndexChanged, cmbLYokeDepth.SelectedIndexChanged, cmbLapelAngle.SelectedIndexChanged, cmbLapelWidth.SelectedIndexChanged,
            cmbNeckPoint.SelectedIndexChanged, cmbNeckWidth.SelectedIndexChanged, cmbNotchAngle.SelectedIndexChanged, cmbNotchDepth.SelectedIndexChanged, cmbNotchPoint.SelectedIndexChanged, cmbNotchWidth.SelectedIndexChanged,
            cmbPeakDepth.SelectedIndexChanged, cmbPktDepth.SelectedIndexChanged, cmbPktHeight1.SelectedIndexChanged, cmbPktHeight2.SelectedIndexChanged, cmbPktHeight3.SelectedIndexChanged, cmbPktHeight4.SelectedIndexChanged,
            cmbPktHeight5.SelectedIndexChanged, cmbPktHeight6.SelectedIndexChanged, cmbPktHeight7.SelectedIndexChanged, cmbPktHeight8.SelectedIndexChanged, cmbPktOpen.SelectedIndexChanged, cmbPktWidth1.SelectedIndexChanged,
            cmbPktWidth2.SelectedIndexChanged, cmbPktWidth3.SelectedIndexChanged, cmbPktWidth4.SelectedIndexChanged, cmbPktWidth5.SelectedIndexChanged, cmbPktWidth6.SelectedIndexChanged, cmbPktWidth7.SelectedIndexChanged,
            cmbPktWidth8.SelectedIndexChanged, cmbPleatWidth.SelectedIndexChanged, cmbRaiseWaist.SelectedIndexChanged, cmbRuffleGathers.SelectedIndexChanged, cmbRuffleWidth.SelectedIndexChanged, cmbShoulderDartPos.SelectedIndexChanged,
            cmbShoulderHeight.SelectedIndexChanged, cmbShoulderLength.SelectedIndexChanged, cmbShoulderPoint.SelectedIndexChanged, cmbSideArmPoint.SelectedIndexChanged, cmbSideHipPoint.SelectedIndexChanged, cmbSideWaistPoint.SelectedIndexChanged,
            cmbSkirtGathers.SelectedIndexChanged, cmbSleeveCapHeight.SelectedIndexChanged, cmbSleeveCuffLength.SelectedIndexChanged, cmbSleeveCuffWidth.SelectedIndexChanged, cmbSleeveElbowDepth.SelectedIndexChanged, cmbSleeveGathers.SelectedIndexChanged,
            cmbSleeveHemCir.SelectedIndexChanged, cmbSleeveHemWidth.SelectedIndexChanged, cmbSleeveLength.SelectedIndexChanged, cmbSleevePleatWidth.SelectedIndexChanged, cmbWaistEase.SelectedIndexChanged, cmbYokeGathers.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(CType(sender, Control).Text) Then Return
        SetSettingFromCombo(CType(sender, Control))
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSeams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeams.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSeams.Text) Then Return
        udtSetting.SeamAll = CDbl(cmbSeams.Text)
        EnableSettingsByStyle("Seams")
    End Sub

End Class
