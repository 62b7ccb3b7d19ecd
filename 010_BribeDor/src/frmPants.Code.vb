Partial Public Class frmPants
    Private bIsLoading As Boolean = True

    Private Sub frmPants_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If gbHideForm = False Then
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                udtGlobal.InterfaceStyle = 0
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name
                Me.Text = "Pants - Men"
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                giGarmentType = 6
                udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)
                giComponentFlag = 5
                LoadMainStylesListBox(udtStyle.sGarmentType)
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = 6
                    ResetStructures()
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    If lstMainStyles.ItemCount > 0 Then
                        udtStyleText.LStyle = CStr(lstMainStyles.GetItemText(0))
                        GetMainStyleTag(udtStyleText.LStyle, udtStyle.LStyle)
                    End If
                End If
                LoadPantsComboBoxes()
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

    Private Sub frmPants_Resize(sender As Object, e As EventArgs) Handles Me.Resize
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
        udtStyleText.LStyle = lstMainStyles.Text
        GetMainStyleTag(udtStyleText.LStyle, udtStyle.LStyle)
        SetStyleOptions("Style")
        frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.LStyle
        gActiveCAD.Visible = True
    End Sub

    Private Sub chkSort_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkSort.ItemClick
        If bIsLoading Then Return
        gbSortAlphabet = chkSort.Checked
        LoadMainStylesListBox(udtStyle.sGarmentType)
    End Sub

    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        If bIsLoading Then Return
        If e.Page Is XtraTabPage1 Then
            giComponentFlag = 5
            SetStyleOptions(String.Empty)
        ElseIf e.Page Is XtraTabPage4 Then
            giComponentFlag = 4
            SetStyleOptions("PocketTab")
        ElseIf e.Page Is XtraTabPage7 Then
            giComponentFlag = 5
            SetStyleOptions(String.Empty)
        End If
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

    Private Sub optBWaistDarts_Click(sender As Object, e As EventArgs) Handles optBWaistDarts0.Click, optBWaistDarts1.Click, optBWaistDarts2.Click, optBWaistDarts3.Click
        If bIsLoading Then Return
        udtStyle.NumBWaistDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        SetStyleOptions("NumBWaistDarts")
    End Sub

    Private Sub optClosure_Click(sender As Object, e As EventArgs) Handles optClosure0.Click, optClosure1.Click, optClosure2.Click, optClosure3.Click, optClosure4.Click, optClosure5.Click, optClosure6.Click, optClosure7.Click, optClosure8.Click, optClosure9.Click, optClosure10.Click, optClosure11.Click, optClosure13.Click, optClosure15.Click, optClosure16.Click
        If bIsLoading Then Return
        udtStyle.LClosure = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LClosure = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LClosure")
    End Sub

    Private Sub optFWaistDarts_Click(sender As Object, e As EventArgs) Handles optFWaistDarts0.Click, optFWaistDarts1.Click, optFWaistDarts2.Click, optFWaistDarts3.Click
        If bIsLoading Then Return
        udtStyle.NumFWaistDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        SetStyleOptions("NumFWaistDarts")
    End Sub

    Private Sub optHem_Click(sender As Object, e As EventArgs) Handles optHem0.Click, optHem1.Click, optHem2.Click, optHem3.Click, optHem4.Click, optHem5.Click, optHem6.Click, optHem7.Click, optHem8.Click, optHem9.Click, optHem10.Click, optHem11.Click, optHem12.Click, optHem14.Click
        If bIsLoading Then Return
        udtStyle.PantsHemline = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.PantsHemline = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("PantHem")
    End Sub

    Private Sub optLDarts_Click(sender As Object, e As EventArgs) Handles optLDarts1.Click, optLDarts2.Click, optLDarts3.Click, optLDarts4.Click
        If bIsLoading Then Return
        udtStyle.LDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LDarts = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LDarts")
    End Sub

    Private Sub optLPocket_Click(sender As Object, e As EventArgs) Handles optLPocket0.Click, optLPocket1.Click, optLPocket2.Click, optLPocket3.Click, optLPocket4.Click, optLPocket5.Click, optLPocket6.Click, optLPocket7.Click, optLPocket8.Click, optLPocket9.Click, optLPocket10.Click
        If bIsLoading Then Return
        udtStyle.LPocket = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LPocket = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LPocket")
    End Sub

    Private Sub optLegCut_Click(sender As Object, e As EventArgs) Handles optLegCut1.Click, optLegCut2.Click, optLegCut3.Click, optLegCut4.Click, optLegCut5.Click
        If bIsLoading Then Return
        udtStyle.PantLegStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.PantLegStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("PantLegStyle")
    End Sub

    Private Sub optPantLength_Click(sender As Object, e As EventArgs) Handles optPantLength1.Click, optPantLength2.Click, optPantLength3.Click, optPantLength4.Click, optPantLength5.Click
        If bIsLoading Then Return
        udtStyle.PantLenOption = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.PantLenOption = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("Length")
    End Sub

    Private Sub optWaistFit_Click(sender As Object, e As EventArgs) Handles optWaistFit1.Click, optWaistFit2.Click, optWaistFit3.Click
        If bIsLoading Then Return
        udtStyle.WaistFit = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.WaistFit = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("WaistFit")
    End Sub

    Private Sub cmbBCrotchExt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBCrotchExt.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbBCrotchExt.Text) Then Return
        udtSetting.BCrotchExt = CDbl(cmbBCrotchExt.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbBDartPosition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBDartPosition.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbBDartPosition.Text) Then Return
        udtSetting.BDartPosition = CDbl(cmbBDartPosition.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCbDrop_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCbDrop.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCbDrop.Text) Then Return
        udtSetting.CbDrop = CDbl(cmbCbDrop.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCfDrop_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCfDrop.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCfDrop.Text) Then Return
        udtSetting.CfDrop = CDbl(cmbCfDrop.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCrotchEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCrotchEase.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCrotchEase.Text) Then Return
        udtSetting.CrotchEase = CDbl(cmbCrotchEase.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCrotchWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCrotchWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCrotchWidth.Text) Then Return
        udtSetting.CrotchWidth = CDbl(cmbCrotchWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbFCrotchExt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFCrotchExt.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbFCrotchExt.Text) Then Return
        udtSetting.FCrotchExt = CDbl(cmbFCrotchExt.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbFDartPosition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFDartPosition.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbFDartPosition.Text) Then Return
        udtSetting.FDartPosition = CDbl(cmbFDartPosition.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbGodetHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGodetHeight.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbGodetHeight.Text) Then Return
        udtSetting.GodetHeight = CDbl(cmbGodetHeight.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbGodetWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGodetWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbGodetWidth.Text) Then Return
        udtSetting.GodetWidth = CDbl(cmbGodetWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbHipDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHipDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbHipDepth.Text) Then Return
        udtSetting.HipDepth = CDbl(cmbHipDepth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbHipEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHipEase.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbHipEase.Text) Then Return
        udtSetting.HipEase = CDbl(cmbHipEase.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbHipShape_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHipShape.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbHipShape.Text) Then Return
        udtSetting.HipShape = CDbl(cmbHipShape.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbKneeDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKneeDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbKneeDepth.Text) Then Return
        udtSetting.KneeDepth = CDbl(cmbKneeDepth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbLPocketHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLPocketHeight.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbLPocketHeight.Text) Then Return
        udtSetting.LPocketHeight = CDbl(cmbLPocketHeight.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbLYokeDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLYokeDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbLYokeDepth.Text) Then Return
        udtSetting.LYokeDepth = CDbl(cmbLYokeDepth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbLowWaist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLowWaist.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbLowWaist.Text) Then Return
        udtSetting.LowWaist = CDbl(cmbLowWaist.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPantHemMove_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPantHemMove.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPantHemMove.Text) Then Return
        udtSetting.PantHemMove = CDbl(cmbPantHemMove.Text) / udtGlobal.dUnits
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

    Private Sub cmbRuffleGathers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRuffleGathers.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbRuffleGathers.Text) Then Return
        udtSetting.RuffleGathers = CDbl(cmbRuffleGathers.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbRuffleWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRuffleWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbRuffleWidth.Text) Then Return
        udtSetting.RuffleWidth = CDbl(cmbRuffleWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSsDrop_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSsDrop.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSsDrop.Text) Then Return
        udtSetting.SsDrop = CDbl(cmbSsDrop.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbWaistEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWaistEase.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbWaistEase.Text) Then Return
        udtSetting.WaistEase = CDbl(cmbWaistEase.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSeams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeams.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSeams.Text) Then Return
        udtSetting.SeamAll = CDbl(cmbSeams.Text)
        EnableSettingsByStyle("Seams")
    End Sub

End Class
