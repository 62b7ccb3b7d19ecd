Partial Public Class frmActivewear
    Private bIsLoading As Boolean = True

    Private Sub frmActivewear_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If gbHideForm = False Then
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                udtGlobal.InterfaceStyle = 0
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name
                Me.Text = "Activewear - Classic"
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                giGarmentType = 11
                udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)
                giComponentFlag = 1
                LoadMainStylesListBox(udtStyle.sGarmentType)
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = 11
                    ResetStructures()
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    LoadBodywearDefaultsRecord(udtDefault.GarmentType)
                    If lstMainStyles.ItemCount > 0 Then
                        udtStyleText.UStyle = CStr(lstMainStyles.GetItemText(0))
                        GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
                    End If
                End If
                LoadActivewearComboBoxes()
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

    Private Sub frmActivewear_Resize(sender As Object, e As EventArgs) Handles Me.Resize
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

    ''' <summary>The option value of a clicked button: its Tag where the designer sets one, else the
    ''' number its name ends in (the slot of its control array, modBLBControlArrays).</summary>
    Private Function OptionValue(sender As Object) As Integer
        Dim c As DevExpress.XtraEditors.CheckEdit = CType(sender, DevExpress.XtraEditors.CheckEdit)
        If c.Tag IsNot Nothing AndAlso IsNumeric(c.Tag) Then Return CInt(c.Tag)
        Return CInt(Val(System.Text.RegularExpressions.Regex.Match(c.Name, "\d+$").Value))
    End Function

    Private Sub optBClosure_Click(sender As Object, e As EventArgs) Handles optBClosure0.Click, optBClosure1.Click, optBClosure2.Click, optBClosure3.Click, optBClosure4.Click, optBClosure5.Click
        If bIsLoading Then Return
        udtStyle.BClosure = OptionValue(sender)
        udtStyleText.BClosure = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("BClosure")
    End Sub

    Private Sub optBDarts_Click(sender As Object, e As EventArgs) Handles optBDarts0.Click, optBDarts1.Click, optBDarts2.Click, optBDarts3.Click, optBDarts4.Click
        If bIsLoading Then Return
        udtStyle.BDarts = OptionValue(sender)
        udtStyleText.BDarts = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("BDarts")
    End Sub

    Private Sub optBodLength_Click(sender As Object, e As EventArgs) Handles optBodLength0.Click, optBodLength1.Click, optBodLength2.Click
        If bIsLoading Then Return
        udtStyle.ULength = OptionValue(sender)
        udtStyleText.ULength = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("ULength")
    End Sub

    Private Sub optCbBack_Click(sender As Object, e As EventArgs) Handles optCbBack1.Click, optCbBack2.Click
        If bIsLoading Then Return
        udtStyle.CbBackStyle = OptionValue(sender)
        udtStyleText.CbBackStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("CbBack")
    End Sub

    Private Sub optCircle_Click(sender As Object, e As EventArgs) Handles optCircle1.Click, optCircle2.Click, optCircle3.Click, optCircle4.Click
        If bIsLoading Then Return
        udtStyle.CircleType = OptionValue(sender)
        udtStyleText.CircleType = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("CircleType")
    End Sub

    Private Sub optClosure_Click(sender As Object, e As EventArgs) Handles optClosure0.Click, optClosure2.Click, optClosure3.Click, optClosure4.Click, optClosure7.Click, optClosure21.Click
        If bIsLoading Then Return
        udtStyle.UClosure = OptionValue(sender)
        udtStyleText.UClosure = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("UClosure")
    End Sub

    Private Sub optCollarLine_Click(sender As Object, e As EventArgs) Handles optCollarLine1.Click, optCollarLine2.Click, optCollarLine3.Click
        If bIsLoading Then Return
        udtStyle.CollarStyleLine = OptionValue(sender)
        udtStyleText.CollarStyleLine = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("CollarStyle")
    End Sub

    Private Sub optFDarts_Click(sender As Object, e As EventArgs) Handles optFDarts0.Click, optFDarts1.Click, optFDarts2.Click, optFDarts3.Click, optFDarts4.Click, optFDarts5.Click, optFDarts14.Click
        If bIsLoading Then Return
        udtStyle.FDarts = OptionValue(sender)
        udtStyleText.FDarts = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("FDarts")
    End Sub

    Private Sub optGodetStyle_Click(sender As Object, e As EventArgs) Handles optGodetStyle1.Click, optGodetStyle2.Click, optGodetStyle3.Click
        If bIsLoading Then Return
        udtStyle.GodetStyle = OptionValue(sender)
        udtStyleText.GodetStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("GodetStyle")
    End Sub

    Private Sub optHem_Click(sender As Object, e As EventArgs) Handles optHem0.Click, optHem1.Click, optHem2.Click, optHem3.Click, optHem4.Click, optHem5.Click, optHem6.Click, optHem7.Click, optHem8.Click, optHem9.Click
        If bIsLoading Then Return
        udtStyle.HemlineTreatment = OptionValue(sender)
        udtStyleText.HemlineTreatment = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("HemTreatment")
    End Sub

    Private Sub optHemShape_Click(sender As Object, e As EventArgs) Handles optHemShape1.Click, optHemShape2.Click
        If bIsLoading Then Return
        udtStyle.HemShape = OptionValue(sender)
        udtStyleText.HemShape = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("HemShape")
    End Sub

    Private Sub optHemSweep_Click(sender As Object, e As EventArgs) Handles optHemSweep1.Click, optHemSweep2.Click, optHemSweep3.Click
        If bIsLoading Then Return
        udtStyle.HemlineSweep = OptionValue(sender)
        udtStyleText.HemlineSweep = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("HemSweep")
    End Sub

    Private Sub optLDarts_Click(sender As Object, e As EventArgs) Handles optLDarts0.Click, optLDarts1.Click, optLDarts2.Click
        If bIsLoading Then Return
        udtStyle.LDarts = OptionValue(sender)
        udtStyleText.LDarts = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LDarts")
    End Sub

    Private Sub optLPocket_Click(sender As Object, e As EventArgs) Handles optLPocket0.Click, optLPocket1.Click, optLPocket2.Click, optLPocket3.Click, optLPocket4.Click, optLPocket5.Click, optLPocket6.Click, optLPocket7.Click, optLPocket8.Click, optLPocket9.Click, optLPocket10.Click
        If bIsLoading Then Return
        udtStyle.LPocket = OptionValue(sender)
        udtStyleText.LPocket = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LPocket")
    End Sub

    Private Sub optLegCut_Click(sender As Object, e As EventArgs) Handles optLegCut1.Click, optLegCut2.Click, optLegCut3.Click, optLegCut4.Click, optLegCut5.Click
        If bIsLoading Then Return
        udtStyle.PantLegStyle = OptionValue(sender)
        udtStyleText.PantLegStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("PantLegStyle")
    End Sub

    Private Sub optLeotardLegCut_Click(sender As Object, e As EventArgs) Handles optLeotardLegCut6.Click
        If bIsLoading Then Return
        udtStyle.LeotardLegStyle = OptionValue(sender)
        udtStyleText.LeotardLegStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LeotardLegStyle")
    End Sub

    Private Sub optLeotardLegStyle_Click(sender As Object, e As EventArgs) Handles optLeotardLegStyle1.Click, optLeotardLegStyle2.Click, optLeotardLegStyle3.Click, optLeotardLegStyle4.Click, optLeotardLegStyle5.Click
        If bIsLoading Then Return
        udtStyle.LeotardLegStyle = OptionValue(sender)
        udtStyleText.LeotardLegStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LeotardLegStyle")
    End Sub

    Private Sub optPantLength_Click(sender As Object, e As EventArgs) Handles optPantLength1.Click, optPantLength2.Click, optPantLength3.Click, optPantLength4.Click, optPantLength5.Click
        If bIsLoading Then Return
        udtStyle.PantLenOption = OptionValue(sender)
        udtStyleText.PantLenOption = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("PantLength")
    End Sub

    Private Sub optSheathLength_Click(sender As Object, e As EventArgs) Handles optSheathLength1.Click, optSheathLength2.Click, optSheathLength3.Click, optSheathLength4.Click, optSheathLength5.Click, optSheathLength6.Click
        If bIsLoading Then Return
        udtStyle.SheathLenOption = OptionValue(sender)
        udtStyleText.SheathLenOption = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("SheathLength")
    End Sub

    Private Sub optSkirtLength_Click(sender As Object, e As EventArgs) Handles optSkirtLength1.Click, optSkirtLength2.Click, optSkirtLength3.Click, optSkirtLength4.Click, optSkirtLength5.Click
        If bIsLoading Then Return
        udtStyle.SkirtLenOption = OptionValue(sender)
        udtStyleText.SkirtLenOption = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("SkirtLength")
    End Sub

    Private Sub optSleeveGodet_Click(sender As Object, e As EventArgs) Handles optSleeveGodet1.Click, optSleeveGodet2.Click, optSleeveGodet3.Click
        If bIsLoading Then Return
        udtStyle.SleeveGodetStyle = OptionValue(sender)
        udtStyleText.SleeveGodetStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("SleeveGodet")
    End Sub

    Private Sub optSleeveHemShape_Click(sender As Object, e As EventArgs) Handles optSleeveHemShape1.Click, optSleeveHemShape2.Click, optSleeveHemShape3.Click, optSleeveHemShape4.Click, optSleeveHemShape5.Click, optSleeveHemShape6.Click, optSleeveHemShape7.Click, optSleeveHemShape8.Click
        If bIsLoading Then Return
        udtStyle.SleeveHemShape = OptionValue(sender)
        udtStyleText.SleeveHemShape = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("SleeveHemShape")
    End Sub

    Private Sub optSlvLength_Click(sender As Object, e As EventArgs) Handles optSlvLength1.Click, optSlvLength2.Click, optSlvLength3.Click, optSlvLength4.Click
        If bIsLoading Then Return
        udtStyle.SleeveLenOption = OptionValue(sender)
        udtStyleText.SleeveLenOption = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("SleeveLength")
    End Sub

    Private Sub optUnderarmSeam_Click(sender As Object, e As EventArgs) Handles optUnderarmSeam1.Click, optUnderarmSeam2.Click, optUnderarmSeam3.Click, optUnderarmSeam4.Click, optUnderarmSeam5.Click, optUnderarmSeam6.Click
        If bIsLoading Then Return
        udtStyle.SleeveSeam = OptionValue(sender)
        udtStyleText.SleeveSeam = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("SleeveSeam")
    End Sub

    Private Sub optWaistFit_Click(sender As Object, e As EventArgs) Handles optWaistFit1.Click, optWaistFit2.Click, optWaistFit3.Click
        If bIsLoading Then Return
        udtStyle.WaistFit = OptionValue(sender)
        udtStyleText.WaistFit = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("WaistFit")
    End Sub

    Private Sub chkCasing_CheckedChanged(sender As Object, e As EventArgs) Handles chkCasing.CheckedChanged
        If bIsLoading Then Return
        udtStyle.Casing = chkCasing.Checked
        SetStyleOptions("Casing")
    End Sub

    Private Sub chkCollarBand_CheckedChanged(sender As Object, e As EventArgs) Handles chkCollarBand.CheckedChanged
        If bIsLoading Then Return
        udtStyle.CollarBand = chkCollarBand.Checked
        SetStyleOptions("CollarStyle")
    End Sub

    Private Sub chkCrotchPanel_CheckedChanged(sender As Object, e As EventArgs) Handles chkCrotchPanel.CheckedChanged
        If bIsLoading Then Return
        udtStyle.CrotchPanel = chkCrotchPanel.Checked
        SetStyleOptions("CrotchPanel")
    End Sub

    Private Sub chkDetachable_CheckedChanged(sender As Object, e As EventArgs) Handles chkDetachable.CheckedChanged
        If bIsLoading Then Return
        udtStyle.SleeveDetachable = chkDetachable.Checked
        SetStyleOptions("SleeveConvertible")
    End Sub

    Private Sub chkPantGusset_CheckedChanged(sender As Object, e As EventArgs) Handles chkPantGusset.CheckedChanged
        If bIsLoading Then Return
        udtStyle.PantGusset = chkPantGusset.Checked
        SetStyleOptions("PantGusset")
    End Sub

    Private Sub chkSleeveGusset_CheckedChanged(sender As Object, e As EventArgs) Handles chkSleeveGusset.CheckedChanged
        If bIsLoading Then Return
        udtStyle.SleeveGusset = chkSleeveGusset.Checked
        SetStyleOptions("SleeveGusset")
    End Sub

    Private Sub cmbBCrotchExt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBCrotchExt.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbBCrotchExt.Text) Then Return
        udtSetting.BCrotchExt = CDbl(cmbBCrotchExt.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbBNeckDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBNeckDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbBNeckDepth.Text) Then Return
        udtSetting.BNeckDepth = CDbl(cmbBNeckDepth.Text) / udtGlobal.dUnits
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

    Private Sub cmbDartOverride_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDartOverride.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbDartOverride.Text) Then Return
        udtSetting.DartOverride = CDbl(cmbDartOverride.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbFCrotchExt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFCrotchExt.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbFCrotchExt.Text) Then Return
        udtSetting.FCrotchExt = CDbl(cmbFCrotchExt.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbFNeckDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFNeckDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbFNeckDepth.Text) Then Return
        udtSetting.FNeckDepth = CDbl(cmbFNeckDepth.Text) / udtGlobal.dUnits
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

    Private Sub cmbNeckPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNeckPoint.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbNeckPoint.Text) Then Return
        udtSetting.NeckPoint = CDbl(cmbNeckPoint.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbNeckWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNeckWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbNeckWidth.Text) Then Return
        udtSetting.NeckWidth = CDbl(cmbNeckWidth.Text) / udtGlobal.dUnits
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

    Private Sub cmbSideHipPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSideHipPoint.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSideHipPoint.Text) Then Return
        udtSetting.SideHipPoint = CDbl(cmbSideHipPoint.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSideWaistPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSideWaistPoint.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSideWaistPoint.Text) Then Return
        udtSetting.SideWaistPoint = CDbl(cmbSideWaistPoint.Text) / udtGlobal.dUnits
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

    Private Sub cmbSleeveElbowDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveElbowDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSleeveElbowDepth.Text) Then Return
        udtSetting.SleeveElbowDepth = CDbl(cmbSleeveElbowDepth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSleeveGathers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveGathers.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSleeveGathers.Text) Then Return
        udtSetting.SleeveGathers = CDbl(cmbSleeveGathers.Text) / udtGlobal.dUnits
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
