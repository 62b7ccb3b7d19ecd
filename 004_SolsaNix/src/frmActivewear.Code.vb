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
                        udtStyleText.UStyle = lstMainStyles.GetItemText(0)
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

    ''' <summary>The Sleeve, Collar and Pocket tabs draft their component (UpdateStyle's giComponentFlag 3, 2, 4),
    ''' the Pants/Skirts tab fills its lists, the other tabs draft the style.</summary>
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        If bIsLoading Then Return
        If e.Page Is tabSleeve Then
            giComponentFlag = 3 : SetStyleOptions("SleeveTab")
        ElseIf e.Page Is tabCollar Then
            giComponentFlag = 2 : SetStyleOptions("CollarTab")
        ElseIf e.Page Is tabPocket Then
            giComponentFlag = 4 : SetStyleOptions("PocketTab")
        ElseIf e.Page Is tabPants Then
            giComponentFlag = 1 : SetStyleOptions("PantsTab")
        ElseIf giComponentFlag <> 1 Then
            giComponentFlag = 1 : SetStyleOptions(String.Empty)
        End If
    End Sub

    ''' <summary>A pick in the neckline, bodice, sleeve, cuff, collar, pants or skirt list sets its style (text and tag).</summary>
    Private Sub StyleLists_Click(sender As Object, e As EventArgs) Handles lstFNeckStyles.Click, lstBNeckStyles.Click, lstBodiceStyle.Click, lstSleeveStyles.Click, lstSleeveCuffs.Click, lstCollarStyles.Click, lstPantStyle.Click, lstSkirtStyles.Click
        Dim lst As DevExpress.XtraEditors.ImageListBoxControl = CType(sender, DevExpress.XtraEditors.ImageListBoxControl)
        If bIsLoading Or lst.SelectedIndex < 0 Then Return
        Select Case lst.Name
            Case "lstFNeckStyles" : udtStyleText.FNeckline = lst.Text : GetFrontNeckTag() : SetStyleOptions("FNeck")
            Case "lstBNeckStyles" : udtStyleText.BNeckline = lst.Text : GetBackNeckTag() : SetStyleOptions("BNeck")
            Case "lstBodiceStyle" : udtStyleText.BodiceStyle = lst.Text : GetBodiceStyleTag() : SetStyleOptions("BodiceStyle")
            Case "lstSleeveStyles" : udtStyleText.SleeveStyle = lst.Text : GetSleeveTag() : SetStyleOptions("SleeveStyle")
            Case "lstSleeveCuffs" : udtStyleText.SleeveCuff = lst.Text : GetSleeveCuffTag() : SetStyleOptions("SleeveCuffs")
            Case "lstCollarStyles" : udtStyleText.CollarStyle = lst.Text : GetCollarTag() : SetStyleOptions("CollarStyle")
            Case "lstPantStyle" : udtStyleText.LStyle = lst.Text : GetPantsTag() : SetStyleOptions("PantStyle")
            Case "lstSkirtStyles" : udtStyleText.LStyle = lst.Text : GetSkirtTag() : SetStyleOptions("SkirtStyle")
        End Select
    End Sub

    ''' <summary>A pick in a Pocket (1-4) or Flap (5-8) list sets the pockets, gives the changed slot its default
    ''' size and drafts the pockets (giComponentFlag 4), as the accessories screen's pocket lists do.</summary>
    Private Sub Pockets_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPocket1.SelectedIndexChanged, cmbPocket2.SelectedIndexChanged, cmbPocket3.SelectedIndexChanged, cmbPocket4.SelectedIndexChanged, cmbPocket5.SelectedIndexChanged, cmbPocket6.SelectedIndexChanged, cmbPocket7.SelectedIndexChanged, cmbPocket8.SelectedIndexChanged
        Dim iPocket As Integer = Array.IndexOf(cmbPocket, sender)
        If bIsLoading Or iPocket < 1 Then Return
        Dim dHeight, dWidth As Double
        udtStyle.Pocket1 = cmbPocket(1).SelectedIndex : udtStyleText.Pocket1 = cmbPocket(1).Text
        udtStyle.Pocket2 = cmbPocket(2).SelectedIndex : udtStyleText.Pocket2 = cmbPocket(2).Text
        udtStyle.Pocket3 = cmbPocket(3).SelectedIndex : udtStyleText.Pocket3 = cmbPocket(3).Text
        udtStyle.Pocket4 = cmbPocket(4).SelectedIndex : udtStyleText.Pocket4 = cmbPocket(4).Text
        udtStyle.Pocket5 = cmbPocket(5).SelectedIndex : udtStyleText.Pocket5 = cmbPocket(5).Text
        udtStyle.Pocket6 = cmbPocket(6).SelectedIndex : udtStyleText.Pocket6 = cmbPocket(6).Text
        udtStyle.Pocket7 = cmbPocket(7).SelectedIndex : udtStyleText.Pocket7 = cmbPocket(7).Text
        udtStyle.Pocket8 = cmbPocket(8).SelectedIndex : udtStyleText.Pocket8 = cmbPocket(8).Text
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

    Private Sub MeasureCombos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBCrotchExt.SelectedIndexChanged, cmbBNeckDepth.SelectedIndexChanged, cmbCbExtension.SelectedIndexChanged, cmbCfExtension.SelectedIndexChanged, cmbChestEase.SelectedIndexChanged, cmbCollarBandHeight.SelectedIndexChanged,
            cmbCollarBandWidth.SelectedIndexChanged, cmbCollarSpread.SelectedIndexChanged, cmbCrotchEase.SelectedIndexChanged, cmbCrotchWidth.SelectedIndexChanged, cmbDartOverride.SelectedIndexChanged, cmbFCrotchExt.SelectedIndexChanged,
            cmbFNeckDepth.SelectedIndexChanged, cmbGodetHeight.SelectedIndexChanged, cmbGodetWidth.SelectedIndexChanged, cmbHipDepth.SelectedIndexChanged, cmbHipEase.SelectedIndexChanged, cmbKneeDepth.SelectedIndexChanged,
            cmbLPocketHeight.SelectedIndexChanged, cmbNeckPoint.SelectedIndexChanged, cmbNeckWidth.SelectedIndexChanged, cmbPantHemMove.SelectedIndexChanged, cmbPktDepth.SelectedIndexChanged, cmbPktHeight1.SelectedIndexChanged,
            cmbPktHeight2.SelectedIndexChanged, cmbPktHeight3.SelectedIndexChanged, cmbPktHeight4.SelectedIndexChanged, cmbPktHeight5.SelectedIndexChanged, cmbPktHeight6.SelectedIndexChanged, cmbPktHeight7.SelectedIndexChanged,
            cmbPktHeight8.SelectedIndexChanged, cmbPktOpen.SelectedIndexChanged, cmbPktWidth1.SelectedIndexChanged, cmbPktWidth2.SelectedIndexChanged, cmbPktWidth3.SelectedIndexChanged, cmbPktWidth4.SelectedIndexChanged,
            cmbPktWidth5.SelectedIndexChanged, cmbPktWidth6.SelectedIndexChanged, cmbPktWidth7.SelectedIndexChanged, cmbPktWidth8.SelectedIndexChanged, cmbRuffleGathers.SelectedIndexChanged, cmbRuffleWidth.SelectedIndexChanged,
            cmbShoulderDartPos.SelectedIndexChanged, cmbShoulderHeight.SelectedIndexChanged, cmbShoulderLength.SelectedIndexChanged, cmbShoulderPoint.SelectedIndexChanged, cmbSideArmPoint.SelectedIndexChanged, cmbSideHipPoint.SelectedIndexChanged,
            cmbSideWaistPoint.SelectedIndexChanged, cmbSleeveCapHeight.SelectedIndexChanged, cmbSleeveCuffLength.SelectedIndexChanged, cmbSleeveCuffWidth.SelectedIndexChanged, cmbSleeveElbowDepth.SelectedIndexChanged, cmbSleeveGathers.SelectedIndexChanged,
            cmbSleeveHemCir.SelectedIndexChanged, cmbSleeveHemWidth.SelectedIndexChanged, cmbSleeveLength.SelectedIndexChanged, cmbSleevePleatWidth.SelectedIndexChanged, cmbWaistEase.SelectedIndexChanged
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
