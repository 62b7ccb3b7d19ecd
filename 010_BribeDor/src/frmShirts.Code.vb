Partial Public Class frmShirts
    Private bIsLoading As Boolean = True

    Private Sub frmShirts_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If gbHideForm = False Then
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                udtGlobal.InterfaceStyle = 0
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name
                Me.Text = "Shirts - Men"
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                giGarmentType = 2
                udtStyle.sGarmentType = "Shirts"
                giComponentFlag = 1
                LoadMainStylesListBox(udtStyle.sGarmentType)
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = 2
                    ResetStructures()
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    If lstMainStyles.ItemCount > 0 Then
                        udtStyleText.UStyle = CStr(lstMainStyles.GetItemText(0))
                        GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
                    End If
                End If
                LoadBlouseComboBoxes()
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
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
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

    Private Sub frmShirts_Resize(sender As Object, e As EventArgs) Handles Me.Resize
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

    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        If bIsLoading Then Return
        If e.Page Is tabStyle Then
            giComponentFlag = 1
            SetStyleOptions(String.Empty)
        ElseIf e.Page Is tabDarts Then
            giComponentFlag = 1
            SetStyleOptions(String.Empty)
        ElseIf e.Page Is tabSleeve Then
            giComponentFlag = 3
            SetStyleOptions("SleeveTab")
        ElseIf e.Page Is tabCollar Then
            giComponentFlag = 2
            SetStyleOptions("CollarTab")
        ElseIf e.Page Is tabPocket Then
            giComponentFlag = 4
            SetStyleOptions("PocketTab")
        ElseIf e.Page Is tabSettings Then
            giComponentFlag = 1
            SetStyleOptions(String.Empty)
        End If
    End Sub

    Private Sub lstFNeckStyles_Click(sender As Object, e As EventArgs) Handles lstFNeckStyles.Click
        If bIsLoading Then Return
        udtStyleText.FNeckline = lstFNeckStyles.Text
        GetFrontNeckTag()
        SetStyleOptions("FNeck")
    End Sub

    Private Sub lstSleeveStyles_Click(sender As Object, e As EventArgs) Handles lstSleeveStyles.Click
        If bIsLoading Then Return
        udtStyleText.SleeveStyle = lstSleeveStyles.Text
        GetSleeveTag()
        SetStyleOptions("SleeveStyle")
    End Sub

    Private Sub lstSleeveCuffs_Click(sender As Object, e As EventArgs) Handles lstSleeveCuffs.Click
        If bIsLoading Then Return
        udtStyleText.SleeveCuff = lstSleeveCuffs.Text
        GetSleeveCuffTag()
        SetStyleOptions("SleeveCuffs")
    End Sub

    Private Sub lstCollarStyles_Click(sender As Object, e As EventArgs) Handles lstCollarStyles.Click
        If bIsLoading Then Return
        udtStyleText.CollarStyle = lstCollarStyles.Text
        GetCollarTag()
        SetStyleOptions("CollarStyle")
    End Sub

    Private Sub cmbPocket_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPocket1.SelectedIndexChanged, cmbPocket2.SelectedIndexChanged, cmbPocket3.SelectedIndexChanged, cmbPocket4.SelectedIndexChanged, cmbPocket5.SelectedIndexChanged, cmbPocket6.SelectedIndexChanged, cmbPocket7.SelectedIndexChanged, cmbPocket8.SelectedIndexChanged
        If bIsLoading Then Return
        Dim iPocket As Integer = CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)
        Dim dHeight As Double = 0
        Dim dWidth As Double = 0
        udtStyle.Pocket1 = cmbPocket1.SelectedIndex
        udtStyleText.Pocket1 = cmbPocket1.Text
        udtStyle.Pocket2 = cmbPocket2.SelectedIndex
        udtStyleText.Pocket2 = cmbPocket2.Text
        udtStyle.Pocket3 = cmbPocket3.SelectedIndex
        udtStyleText.Pocket3 = cmbPocket3.Text
        udtStyle.Pocket4 = cmbPocket4.SelectedIndex
        udtStyleText.Pocket4 = cmbPocket4.Text
        udtStyle.Pocket5 = cmbPocket5.SelectedIndex
        udtStyleText.Pocket5 = cmbPocket5.Text
        udtStyle.Pocket6 = cmbPocket6.SelectedIndex
        udtStyleText.Pocket6 = cmbPocket6.Text
        udtStyle.Pocket7 = cmbPocket7.SelectedIndex
        udtStyleText.Pocket7 = cmbPocket7.Text
        udtStyle.Pocket8 = cmbPocket8.SelectedIndex
        udtStyleText.Pocket8 = cmbPocket8.Text
        giComponentFlag = 4
        EnablePocketSettings()
        If iPocket > 4 Then
            GetDefaultFlapSizes(cmbPocket(iPocket).Text, dHeight, dWidth)
        Else
            GetDefaultPocketSizes(cmbPocket(iPocket).Text, dHeight, dWidth)
        End If
        cmbPocketHeight(iPocket).Text = RoundNum(dHeight * udtGlobal.dUnits).ToString
        cmbPocketWidth(iPocket).Text = RoundNum(dWidth * udtGlobal.dUnits).ToString
        EnableSettingsByStyle(If(iPocket > 4, "FlapSize", "PktSize"))
    End Sub

    Private Sub optBClosure_Click(sender As Object, e As EventArgs) Handles optBClosure0.Click, optBClosure1.Click, optBClosure2.Click, optBClosure3.Click, optBClosure4.Click
        If bIsLoading Then Return
        udtStyle.BClosure = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.BClosure = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("BClosure")
    End Sub

    Private Sub optBDarts_Click(sender As Object, e As EventArgs) Handles optBDarts0.Click, optBDarts1.Click, optBDarts2.Click, optBDarts3.Click, optBDarts4.Click, optBDarts5.Click, optBDarts6.Click, optBDarts7.Click, optBDarts8.Click, optBDarts9.Click
        If bIsLoading Then Return
        udtStyle.BDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.BDarts = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("BDarts")
    End Sub

    Private Sub optBNeck_Click(sender As Object, e As EventArgs) Handles optBNeck1.Click, optBNeck2.Click, optBNeck3.Click, optBNeck4.Click, optBNeck5.Click
        If bIsLoading Then Return
        udtStyle.BNeckline = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.BNeckline = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("BNeck")
    End Sub

    Private Sub optBTorsoDarts_Click(sender As Object, e As EventArgs) Handles optBTorsoDarts0.Click, optBTorsoDarts1.Click, optBTorsoDarts2.Click
        If bIsLoading Then Return
        udtStyle.NumBTorsoDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        SetStyleOptions("NumBTorsoDarts")
    End Sub

    Private Sub optClosure_Click(sender As Object, e As EventArgs) Handles optClosure0.Click, optClosure1.Click, optClosure2.Click, optClosure3.Click, optClosure4.Click, optClosure5.Click, optClosure14.Click
        If bIsLoading Then Return
        udtStyle.UClosure = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.UClosure = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("UClosure")
    End Sub

    Private Sub optCollarLine_Click(sender As Object, e As EventArgs) Handles optCollarLine1.Click, optCollarLine2.Click
        If bIsLoading Then Return
        udtStyle.CollarStyleLine = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.CollarStyleLine = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("CollarStyle")
    End Sub

    Private Sub optFDarts_Click(sender As Object, e As EventArgs) Handles optFDarts0.Click, optFDarts1.Click, optFDarts2.Click, optFDarts3.Click, optFDarts4.Click
        If bIsLoading Then Return
        udtStyle.FDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.FDarts = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("FDarts")
    End Sub

    Private Sub optFTorsoDarts_Click(sender As Object, e As EventArgs) Handles optFTorsoDarts0.Click, optFTorsoDarts1.Click, optFTorsoDarts2.Click
        If bIsLoading Then Return
        udtStyle.NumFTorsoDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        SetStyleOptions("NumFTorsoDarts")
    End Sub

    Private Sub optHem_Click(sender As Object, e As EventArgs) Handles optHem0.Click, optHem1.Click, optHem2.Click, optHem3.Click, optHem4.Click, optHem5.Click
        If bIsLoading Then Return
        udtStyle.HemlineTreatment = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.HemlineTreatment = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("HemTreatment")
    End Sub

    Private Sub optHemShape_Click(sender As Object, e As EventArgs) Handles optHemShape1.Click, optHemShape2.Click, optHemShape3.Click, optHemShape4.Click, optHemShape5.Click
        If bIsLoading Then Return
        udtStyle.HemShape = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.HemShape = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("HemShape")
    End Sub

    Private Sub optHemSweep_Click(sender As Object, e As EventArgs) Handles optHemSweep1.Click, optHemSweep2.Click
        If bIsLoading Then Return
        udtStyle.HemlineSweep = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.HemlineSweep = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("HemSweep")
    End Sub

    Private Sub optLPocket_Click(sender As Object, e As EventArgs) Handles optLPocket0.Click, optLPocket1.Click, optLPocket2.Click, optLPocket3.Click, optLPocket4.Click, optLPocket5.Click, optLPocket6.Click, optLPocket7.Click, optLPocket8.Click, optLPocket9.Click, optLPocket10.Click
        If bIsLoading Then Return
        udtStyle.LPocket = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LPocket = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LPocket")
    End Sub

    Private Sub optLapel_Click(sender As Object, e As EventArgs) Handles optLapel1.Click, optLapel2.Click, optLapel3.Click
        If bIsLoading Then Return
        udtStyle.LapelStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LapelStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LapelStyle")
    End Sub

    Private Sub optShawlNotchType_Click(sender As Object, e As EventArgs) Handles optShawlNotchType1.Click, optShawlNotchType2.Click, optShawlNotchType3.Click
        If bIsLoading Then Return
        udtStyle.NotchShape = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.NotchShape = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("ShawlNotchShape")
    End Sub

    Private Sub optSleeveHemShape_Click(sender As Object, e As EventArgs) Handles optSleeveHemShape1.Click, optSleeveHemShape2.Click, optSleeveHemShape3.Click, optSleeveHemShape4.Click
        If bIsLoading Then Return
        udtStyle.SleeveHemShape = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SleeveHemShape = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("SleeveHemShape")
    End Sub

    Private Sub optSlvLength_Click(sender As Object, e As EventArgs) Handles optSlvLength1.Click, optSlvLength2.Click, optSlvLength3.Click, optSlvLength4.Click
        If bIsLoading Then Return
        udtStyle.SleeveLenOption = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SleeveLenOption = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("SleeveLength")
    End Sub

    Private Sub optUnderarmSeam_Click(sender As Object, e As EventArgs) Handles optUnderarmSeam1.Click, optUnderarmSeam2.Click, optUnderarmSeam3.Click, optUnderarmSeam4.Click
        If bIsLoading Then Return
        udtStyle.SleeveSeam = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SleeveSeam = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("SleeveSeam")
    End Sub

    Private Sub optWaistFit_Click(sender As Object, e As EventArgs) Handles optWaistFit1.Click, optWaistFit2.Click, optWaistFit3.Click
        If bIsLoading Then Return
        udtStyle.WaistFit = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.WaistFit = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("WaistFit")
    End Sub

    Private Sub optYokeSeam_Click(sender As Object, e As EventArgs) Handles optYokeSeam1.Click, optYokeSeam2.Click, optYokeSeam3.Click, optYokeSeam4.Click, optYokeSeam5.Click
        If bIsLoading Then Return
        udtStyle.YokeSeam = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.YokeSeam = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("YokeSeams")
    End Sub

    Private Sub optYokeStyle_Click(sender As Object, e As EventArgs) Handles optYokeStyle1.Click, optYokeStyle2.Click, optYokeStyle3.Click, optYokeStyle4.Click
        If bIsLoading Then Return
        udtStyle.YokeStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.YokeStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("YokeSeamStyles")
    End Sub

    Private Sub chkBKickPleat_CheckedChanged(sender As Object, e As EventArgs) Handles chkBKickPleat.CheckedChanged
        If bIsLoading Then Return
        udtStyle.BKickPleat = chkBKickPleat.Checked
        SetStyleOptions("BKickPleat")
    End Sub

    Private Sub chkBYoke_CheckedChanged(sender As Object, e As EventArgs) Handles chkBYoke.CheckedChanged
        If bIsLoading Then Return
        udtStyle.BYoke = chkBYoke.Checked
        SetStyleOptions("BYokes")
    End Sub

    Private Sub chkCbBoxPleat_CheckedChanged(sender As Object, e As EventArgs) Handles chkCbBoxPleat.CheckedChanged
        If bIsLoading Then Return
        udtStyle.CbBoxPleat = chkCbBoxPleat.Checked
        SetStyleOptions("CbPleat")
    End Sub

    Private Sub chkCfBoxPleat_CheckedChanged(sender As Object, e As EventArgs) Handles chkCfBoxPleat.CheckedChanged
        If bIsLoading Then Return
        udtStyle.CFBoxPleat = chkCfBoxPleat.Checked
        SetStyleOptions("CfPleat")
    End Sub

    Private Sub chkCollarBand_CheckedChanged(sender As Object, e As EventArgs) Handles chkCollarBand.CheckedChanged
        If bIsLoading Then Return
        udtStyle.CollarBand = chkCollarBand.Checked
        SetStyleOptions("CollarStyle")
    End Sub

    Private Sub chkDetachable_CheckedChanged(sender As Object, e As EventArgs) Handles chkDetachable.CheckedChanged
        If bIsLoading Then Return
        udtStyle.SleeveDetachable = chkDetachable.Checked
        SetStyleOptions("SleeveConvertible")
    End Sub

    Private Sub chkFYoke_CheckedChanged(sender As Object, e As EventArgs) Handles chkFYoke.CheckedChanged
        If bIsLoading Then Return
        udtStyle.FYoke = chkFYoke.Checked
        SetStyleOptions("FYokes")
    End Sub

    Private Sub chkSleeveGusset_CheckedChanged(sender As Object, e As EventArgs) Handles chkSleeveGusset.CheckedChanged
        If bIsLoading Then Return
        udtStyle.SleeveGusset = chkSleeveGusset.Checked
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub cmbBNeckDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBNeckDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbBNeckDepth.Text) Then Return
        udtSetting.BNeckDepth = CDbl(cmbBNeckDepth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbBTorsoDartPosition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBTorsoDartPosition.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbBTorsoDartPosition.Text) Then Return
        udtSetting.BTorsoDartPosition = CDbl(cmbBTorsoDartPosition.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbBYokeDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBYokeDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbBYokeDepth.Text) Then Return
        udtSetting.BYokeDepth = CDbl(cmbBYokeDepth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCasingWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCasingWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCasingWidth.Text) Then Return
        udtSetting.CasingWidth = CDbl(cmbCasingWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCbExtension_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCbExtension.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCbExtension.Text) Then Return
        udtSetting.CbExtension = CDbl(cmbCbExtension.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCfExtension_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCfExtension.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCfExtension.Text) Then Return
        udtSetting.CfExtension = CDbl(cmbCfExtension.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbChestEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChestEase.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbChestEase.Text) Then Return
        udtSetting.ChestEase = CDbl(cmbChestEase.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCollarBandHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCollarBandHeight.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCollarBandHeight.Text) Then Return
        udtSetting.CollarBandHeight = CDbl(cmbCollarBandHeight.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCollarBandWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCollarBandWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCollarBandWidth.Text) Then Return
        udtSetting.CollarBandWidth = CDbl(cmbCollarBandWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCollarSpread_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCollarSpread.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCollarSpread.Text) Then Return
        udtSetting.CollarSpread = CDbl(cmbCollarSpread.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbDartWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDartWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbDartWidth.Text) Then Return
        udtSetting.DartWidth = CDbl(cmbDartWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbFNeckDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFNeckDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbFNeckDepth.Text) Then Return
        udtSetting.FNeckDepth = CDbl(cmbFNeckDepth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbFTorsoDartPosition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFTorsoDartPosition.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbFTorsoDartPosition.Text) Then Return
        udtSetting.FTorsoDartPosition = CDbl(cmbFTorsoDartPosition.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbFYokeDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFYokeDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbFYokeDepth.Text) Then Return
        udtSetting.FYokeDepth = CDbl(cmbFYokeDepth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbHipEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHipEase.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbHipEase.Text) Then Return
        udtSetting.HipEase = CDbl(cmbHipEase.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbLPocketHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLPocketHeight.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbLPocketHeight.Text) Then Return
        udtSetting.LPocketHeight = CDbl(cmbLPocketHeight.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbLapelAngle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLapelAngle.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbLapelAngle.Text) Then Return
        udtSetting.LapelAngle = CDbl(cmbLapelAngle.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbLapelWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLapelWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbLapelWidth.Text) Then Return
        udtSetting.LapelWidth = CDbl(cmbLapelWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbNeckPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNeckPoint.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbNeckPoint.Text) Then Return
        udtSetting.NeckPoint = CDbl(cmbNeckPoint.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbNeckSplit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNeckSplit.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbNeckSplit.Text) Then Return
        udtSetting.NeckSplit = CDbl(cmbNeckSplit.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbNeckWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNeckWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbNeckWidth.Text) Then Return
        udtSetting.NeckWidth = CDbl(cmbNeckWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbNotchAngle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNotchAngle.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbNotchAngle.Text) Then Return
        udtSetting.NotchAngle = CDbl(cmbNotchAngle.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbNotchDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNotchDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbNotchDepth.Text) Then Return
        udtSetting.NotchDepth = CDbl(cmbNotchDepth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbNotchPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNotchPoint.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbNotchPoint.Text) Then Return
        udtSetting.NotchPoint = CDbl(cmbNotchPoint.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbNotchWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNotchWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbNotchWidth.Text) Then Return
        udtSetting.NotchWidth = CDbl(cmbNotchWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPeakDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPeakDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPeakDepth.Text) Then Return
        udtSetting.PeakDepth = CDbl(cmbPeakDepth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktDepth.Text) Then Return
        udtSetting.PktDepth = CDbl(cmbPktDepth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktHeight1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktHeight1.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktHeight1.Text) Then Return
        udtSetting.PktHeight1 = CDbl(cmbPktHeight1.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktHeight2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktHeight2.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktHeight2.Text) Then Return
        udtSetting.PktHeight2 = CDbl(cmbPktHeight2.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktHeight3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktHeight3.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktHeight3.Text) Then Return
        udtSetting.PktHeight3 = CDbl(cmbPktHeight3.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktHeight4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktHeight4.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktHeight4.Text) Then Return
        udtSetting.PktHeight4 = CDbl(cmbPktHeight4.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktHeight5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktHeight5.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktHeight5.Text) Then Return
        udtSetting.PktHeight5 = CDbl(cmbPktHeight5.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktHeight6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktHeight6.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktHeight6.Text) Then Return
        udtSetting.PktHeight6 = CDbl(cmbPktHeight6.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktHeight7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktHeight7.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktHeight7.Text) Then Return
        udtSetting.PktHeight7 = CDbl(cmbPktHeight7.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktHeight8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktHeight8.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktHeight8.Text) Then Return
        udtSetting.PktHeight8 = CDbl(cmbPktHeight8.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktOpen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktOpen.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktOpen.Text) Then Return
        udtSetting.PktOpen = CDbl(cmbPktOpen.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktWidth1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktWidth1.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktWidth1.Text) Then Return
        udtSetting.PktWidth1 = CDbl(cmbPktWidth1.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktWidth2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktWidth2.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktWidth2.Text) Then Return
        udtSetting.PktWidth2 = CDbl(cmbPktWidth2.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktWidth3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktWidth3.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktWidth3.Text) Then Return
        udtSetting.PktWidth3 = CDbl(cmbPktWidth3.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktWidth4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktWidth4.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktWidth4.Text) Then Return
        udtSetting.PktWidth4 = CDbl(cmbPktWidth4.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktWidth5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktWidth5.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktWidth5.Text) Then Return
        udtSetting.PktWidth5 = CDbl(cmbPktWidth5.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktWidth6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktWidth6.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktWidth6.Text) Then Return
        udtSetting.PktWidth6 = CDbl(cmbPktWidth6.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktWidth7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktWidth7.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktWidth7.Text) Then Return
        udtSetting.PktWidth7 = CDbl(cmbPktWidth7.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktWidth8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktWidth8.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktWidth8.Text) Then Return
        udtSetting.PktWidth8 = CDbl(cmbPktWidth8.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPleatWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPleatWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPleatWidth.Text) Then Return
        udtSetting.PleatWidth = CDbl(cmbPleatWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbRuffleWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRuffleWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbRuffleWidth.Text) Then Return
        udtSetting.RuffleWidth = CDbl(cmbRuffleWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbShoulderDartPos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShoulderDartPos.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbShoulderDartPos.Text) Then Return
        udtSetting.ShoulderDartPos = CDbl(cmbShoulderDartPos.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbShoulderHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShoulderHeight.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbShoulderHeight.Text) Then Return
        udtSetting.ShoulderHeight = CDbl(cmbShoulderHeight.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbShoulderLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShoulderLength.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbShoulderLength.Text) Then Return
        udtSetting.ShoulderLength = CDbl(cmbShoulderLength.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbShoulderPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShoulderPoint.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbShoulderPoint.Text) Then Return
        udtSetting.ShoulderPoint = CDbl(cmbShoulderPoint.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSideArmPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSideArmPoint.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSideArmPoint.Text) Then Return
        udtSetting.SideArmPoint = CDbl(cmbSideArmPoint.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSleeveCapHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveCapHeight.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSleeveCapHeight.Text) Then Return
        udtSetting.SleeveCapHeight = CDbl(cmbSleeveCapHeight.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSleeveCuffLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveCuffLength.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSleeveCuffLength.Text) Then Return
        udtSetting.SleeveCuffLength = CDbl(cmbSleeveCuffLength.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSleeveCuffWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveCuffWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSleeveCuffWidth.Text) Then Return
        udtSetting.SleeveCuffWidth = CDbl(cmbSleeveCuffWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSleeveElbowCir_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveElbowCir.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSleeveElbowCir.Text) Then Return
        udtSetting.SleeveElbowCir = CDbl(cmbSleeveElbowCir.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSleeveElbowDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveElbowDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSleeveElbowDepth.Text) Then Return
        udtSetting.SleeveElbowDepth = CDbl(cmbSleeveElbowDepth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSleeveHemCir_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveHemCir.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSleeveHemCir.Text) Then Return
        udtSetting.SleeveHemCir = CDbl(cmbSleeveHemCir.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSleeveHemWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveHemWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSleeveHemWidth.Text) Then Return
        udtSetting.SleeveHemWidth = CDbl(cmbSleeveHemWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSleeveLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveLength.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSleeveLength.Text) Then Return
        udtSetting.SleeveLength = CDbl(cmbSleeveLength.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSleevePleatWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleevePleatWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSleevePleatWidth.Text) Then Return
        udtSetting.SleevePleatWidth = CDbl(cmbSleevePleatWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbTummyAdj_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTummyAdj.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbTummyAdj.Text) Then Return
        udtSetting.TummyAdj = CDbl(cmbTummyAdj.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbWaistEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWaistEase.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbWaistEase.Text) Then Return
        udtSetting.WaistEase = CDbl(cmbWaistEase.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbYokeGathers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbYokeGathers.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbYokeGathers.Text) Then Return
        udtSetting.YokeGathers = CDbl(cmbYokeGathers.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSeams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeams.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSeams.Text) Then Return
        udtSetting.SeamAll = CDbl(cmbSeams.Text)
        EnableSettingsByStyle("Seams")
    End Sub

End Class
