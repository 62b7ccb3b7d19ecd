Partial Public Class frmJackets
    Private bIsLoading As Boolean = True

    Private Sub frmJackets_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If gbHideForm = False Then
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                udtGlobal.InterfaceStyle = 0
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name
                Me.Text = "Jackets - Classic"
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                giGarmentType = 4
                udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)
                giComponentFlag = 1
                LoadMainStylesListBox(udtStyle.sGarmentType)
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = 4
                    ResetStructures()
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    If lstMainStyles.ItemCount > 0 Then
                        udtStyleText.UStyle = CStr(lstMainStyles.GetItemText(0))
                        GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
                    End If
                End If
                LoadJacketComboBoxes()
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

    Private Sub frmJackets_Resize(sender As Object, e As EventArgs) Handles Me.Resize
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

    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        If bIsLoading Then Return
        If e.Page Is tabSleeve Then
            giComponentFlag = 3
            SetStyleOptions("SleeveTab")
        ElseIf e.Page Is tabCollar Then
            giComponentFlag = 2
            SetStyleOptions("CollarTab")
        ElseIf e.Page Is tabPocket Then
            giComponentFlag = 4
            SetStyleOptions("PocketTab")
        ElseIf giComponentFlag <> 1 Then
            giComponentFlag = 1
            SetStyleOptions(String.Empty)
        End If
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

    ' The pocket lists: 1-4 pockets, 5-8 flaps (Tag = slot); the changed slot takes its default size.
    Private Sub cmbPocket_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPocket1.SelectedIndexChanged, cmbPocket2.SelectedIndexChanged, cmbPocket3.SelectedIndexChanged, cmbPocket4.SelectedIndexChanged, cmbPocket5.SelectedIndexChanged, cmbPocket6.SelectedIndexChanged, cmbPocket7.SelectedIndexChanged, cmbPocket8.SelectedIndexChanged
        If bIsLoading Then Return
        Dim iPocket As Integer = CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)
        Dim dHeight, dWidth As Double
        udtStyle.Pocket1 = cmbPocket1.SelectedIndex : udtStyleText.Pocket1 = cmbPocket1.Text
        udtStyle.Pocket2 = cmbPocket2.SelectedIndex : udtStyleText.Pocket2 = cmbPocket2.Text
        udtStyle.Pocket3 = cmbPocket3.SelectedIndex : udtStyleText.Pocket3 = cmbPocket3.Text
        udtStyle.Pocket4 = cmbPocket4.SelectedIndex : udtStyleText.Pocket4 = cmbPocket4.Text
        udtStyle.Pocket5 = cmbPocket5.SelectedIndex : udtStyleText.Pocket5 = cmbPocket5.Text
        udtStyle.Pocket6 = cmbPocket6.SelectedIndex : udtStyleText.Pocket6 = cmbPocket6.Text
        udtStyle.Pocket7 = cmbPocket7.SelectedIndex : udtStyleText.Pocket7 = cmbPocket7.Text
        udtStyle.Pocket8 = cmbPocket8.SelectedIndex : udtStyleText.Pocket8 = cmbPocket8.Text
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

    Private Sub optCollarLine_Click(sender As Object, e As EventArgs) Handles optCollarLine1.Click, optCollarLine2.Click, optCollarLine3.Click
        If bIsLoading Then Return
        udtStyle.CollarStyleLine = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.CollarStyleLine = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("CollarStyle")
    End Sub

    Private Sub optLapel_Click(sender As Object, e As EventArgs) Handles optLapel1.Click, optLapel2.Click, optLapel3.Click
        If bIsLoading Then Return
        udtStyle.LapelStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LapelStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LapelStyle")
    End Sub

    Private Sub optNotchType_Click(sender As Object, e As EventArgs) Handles optNotchType1.Click, optNotchType2.Click
        If bIsLoading Then Return
        udtStyle.NotchShape = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.NotchShape = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub optShawlNotchType_Click(sender As Object, e As EventArgs) Handles optShawlNotchType1.Click, optShawlNotchType2.Click, optShawlNotchType3.Click
        If bIsLoading Then Return
        udtStyle.NotchShape = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.NotchShape = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("ShawlNotchShape")
    End Sub

    Private Sub optRollType_Click(sender As Object, e As EventArgs) Handles optRollType1.Click, optRollType2.Click, optRollType3.Click, optRollType4.Click
        If bIsLoading Then Return
        udtStyle.CollarRollType = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.CollarRollType = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub optPlacket_Click(sender As Object, e As EventArgs) Handles optPlacket0.Click, optPlacket1.Click, optPlacket2.Click, optPlacket3.Click
        If bIsLoading Then Return
        udtStyle.SleevePlacket = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SleevePlacket = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub optSleeveGodet_Click(sender As Object, e As EventArgs) Handles optSleeveGodet1.Click, optSleeveGodet2.Click, optSleeveGodet3.Click
        If bIsLoading Then Return
        udtStyle.SleeveGodetStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SleeveGodetStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub optSlvLength_Click(sender As Object, e As EventArgs) Handles optSlvLength1.Click, optSlvLength2.Click, optSlvLength3.Click, optSlvLength4.Click
        If bIsLoading Then Return
        udtStyle.SleeveLenOption = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SleeveLenOption = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("SleeveLength")
    End Sub

    Private Sub optUnderarmSeam_Click(sender As Object, e As EventArgs) Handles optUnderarmSeam1.Click, optUnderarmSeam2.Click, optUnderarmSeam3.Click, optUnderarmSeam4.Click, optUnderarmSeam5.Click, optUnderarmSeam6.Click
        If bIsLoading Then Return
        udtStyle.SleeveSeam = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SleeveSeam = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("SleeveSeam")
    End Sub

    Private Sub chkCollarBand_CheckedChanged(sender As Object, e As EventArgs) Handles chkCollarBand.CheckedChanged
        If bIsLoading Then Return
        udtStyle.CollarBand = chkCollarBand.Checked
        ' The band sizes are usable only with a band; the collar routine (key "CollarStyle") would clear the band again.
        cmbCollarBandWidth.Enabled = udtStyle.CollarBand
        cmbCollarBandHeight.Enabled = udtStyle.CollarBand
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub chkDetachable_CheckedChanged(sender As Object, e As EventArgs) Handles chkDetachable.CheckedChanged
        If bIsLoading Then Return
        udtStyle.SleeveDetachable = chkDetachable.Checked
        SetStyleOptions("SleeveConvertible")
    End Sub

    Private Sub chkSleeveGusset_CheckedChanged(sender As Object, e As EventArgs) Handles chkSleeveGusset.CheckedChanged
        If bIsLoading Then Return
        udtStyle.SleeveGusset = chkSleeveGusset.Checked
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub cmbSleeveHem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveHem.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSleeveHem.Text) Then Return
        udtSetting.SleeveHemCir = CDbl(cmbSleeveHem.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSleeveFlare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveFlare.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSleeveFlare.Text) Then Return
        udtSetting.SleeveFlare = CDbl(cmbSleeveFlare.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCollar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCollar.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCollar.Text) Then Return
        udtSetting.CollarWidth = CDbl(cmbCollar.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbCollarPoints_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCollarPoints.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbCollarPoints.Text) Then Return
        udtSetting.CollarPoint = CDbl(cmbCollarPoints.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPktBag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktBag.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPktBag.Text) Then Return
        udtSetting.BagDepth = CDbl(cmbPktBag.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub chkSort_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkSort.ItemClick
        If bIsLoading Then Return
        gbSortAlphabet = chkSort.Checked
        LoadMainStylesListBox(udtStyle.sGarmentType)
    End Sub

    Private Sub StyleOptions_Click(sender As Object, e As EventArgs) Handles optBClosure0.Click, optBClosure1.Click, optBClosure2.Click, optBClosure3.Click, optBClosure4.Click, optBDarts0.Click,
            optBDarts1.Click, optBDarts2.Click, optBDarts3.Click, optBDarts4.Click, optBDarts5.Click, optBDarts6.Click,
            optBDarts7.Click, optBDarts8.Click, optBDarts9.Click, optFDarts0.Click, optFDarts1.Click, optFDarts2.Click,
            optFDarts3.Click, optFDarts4.Click, optFDarts5.Click, optFDarts6.Click, optFDarts7.Click, optFDarts8.Click,
            optFDarts9.Click, optFDarts10.Click, optFDarts11.Click, optFDarts12.Click, optFDarts13.Click, optFDarts14.Click,
            optFDarts15.Click, optFDarts16.Click, optFDarts17.Click, optFDarts18.Click, optHemShape1.Click, optHemShape2.Click,
            optHemShape3.Click, optHemShape4.Click, optHemShape5.Click, optHemShape6.Click, optHemShape7.Click, optHemShape8.Click,
            optHemShape9.Click, optHemShape10.Click, optLPocket0.Click, optLPocket1.Click, optLPocket2.Click, optLPocket3.Click,
            optLPocket4.Click, optLPocket5.Click, optLPocket6.Click, optLPocket7.Click, optLPocket8.Click, optLPocket9.Click,
            optLPocket10.Click, optLPocket11.Click, optMidriffStyle1.Click, optMidriffStyle2.Click, optMidriffStyle3.Click, optMidriffStyle4.Click,
            optSleeveHemShape1.Click, optSleeveHemShape2.Click, optSleeveHemShape3.Click, optSleeveHemShape4.Click, optSleeveHemShape5.Click, optSleeveHemShape6.Click,
            optSleeveHemShape7.Click, optSleeveHemShape8.Click, optWaistFit1.Click, optWaistFit2.Click, optWaistFit3.Click,
            optLapelShape1.Click, optLapelShape2.Click, optLining1.Click, optLining2.Click
        If bIsLoading Then Return
        SetStyleOptions(SetStyleFromOption(CType(sender, DevExpress.XtraEditors.CheckEdit)))
    End Sub

    Private Sub MeasureCombos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBDartPosition.SelectedIndexChanged, cmbBNeckDepth.SelectedIndexChanged, cmbBYokeDepth.SelectedIndexChanged, cmbBeltWidth.SelectedIndexChanged, cmbBustCupAdj.SelectedIndexChanged, cmbCbExtension.SelectedIndexChanged,
            cmbCbWaistDepth.SelectedIndexChanged, cmbCfExtension.SelectedIndexChanged, cmbCfWaistDepth.SelectedIndexChanged, cmbChestEase.SelectedIndexChanged, cmbCollarBandHeight.SelectedIndexChanged, cmbCollarBandWidth.SelectedIndexChanged,
            cmbCollarSpread.SelectedIndexChanged, cmbDartOverride.SelectedIndexChanged, cmbDartPtHorz.SelectedIndexChanged, cmbDartPtVert.SelectedIndexChanged, cmbFDartPosition.SelectedIndexChanged, cmbFNeckDepth.SelectedIndexChanged,
            cmbFYokeDepth.SelectedIndexChanged, cmbGodetHeight.SelectedIndexChanged, cmbGodetWidth.SelectedIndexChanged, cmbHipDepth.SelectedIndexChanged, cmbHipEase.SelectedIndexChanged, cmbLPocketHeight.SelectedIndexChanged,
            cmbLapelAngle.SelectedIndexChanged, cmbLapelWidth.SelectedIndexChanged, cmbNeckPoint.SelectedIndexChanged, cmbNeckSplit.SelectedIndexChanged, cmbNeckWidth.SelectedIndexChanged, cmbNotchAngle.SelectedIndexChanged,
            cmbNotchDepth.SelectedIndexChanged, cmbNotchPoint.SelectedIndexChanged, cmbNotchWidth.SelectedIndexChanged, cmbPeakDepth.SelectedIndexChanged, cmbPktDepth.SelectedIndexChanged, cmbPktHeight1.SelectedIndexChanged,
            cmbPktHeight2.SelectedIndexChanged, cmbPktHeight3.SelectedIndexChanged, cmbPktHeight4.SelectedIndexChanged, cmbPktHeight5.SelectedIndexChanged, cmbPktHeight6.SelectedIndexChanged, cmbPktHeight7.SelectedIndexChanged,
            cmbPktHeight8.SelectedIndexChanged, cmbPktOpen.SelectedIndexChanged, cmbPktWidth1.SelectedIndexChanged, cmbPktWidth2.SelectedIndexChanged, cmbPktWidth3.SelectedIndexChanged, cmbPktWidth4.SelectedIndexChanged,
            cmbPktWidth5.SelectedIndexChanged, cmbPktWidth6.SelectedIndexChanged, cmbPktWidth7.SelectedIndexChanged, cmbPktWidth8.SelectedIndexChanged, cmbPleatWidth.SelectedIndexChanged, cmbRaiseWaist.SelectedIndexChanged,
            cmbRuffleGathers.SelectedIndexChanged, cmbRuffleWidth.SelectedIndexChanged, cmbShoulderDartPos.SelectedIndexChanged, cmbShoulderHeight.SelectedIndexChanged, cmbShoulderLength.SelectedIndexChanged, cmbShoulderPoint.SelectedIndexChanged,
            cmbSideArmPoint.SelectedIndexChanged, cmbSideDartPos.SelectedIndexChanged, cmbSideHipPoint.SelectedIndexChanged, cmbSideWaistPoint.SelectedIndexChanged, cmbSleeveCapHeight.SelectedIndexChanged, cmbSleeveCuffLength.SelectedIndexChanged,
            cmbSleeveCuffWidth.SelectedIndexChanged, cmbSleeveElbowCir.SelectedIndexChanged, cmbSleeveElbowDepth.SelectedIndexChanged, cmbSleeveGathers.SelectedIndexChanged, cmbSleeveHemCir.SelectedIndexChanged, cmbSleeveHemWidth.SelectedIndexChanged,
            cmbSleeveLength.SelectedIndexChanged, cmbSleevePleatWidth.SelectedIndexChanged, cmbTummyAdj.SelectedIndexChanged, cmbWaistEase.SelectedIndexChanged, cmbYokeGathers.SelectedIndexChanged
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
