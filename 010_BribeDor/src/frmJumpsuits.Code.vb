Partial Public Class frmJumpsuits
    Private bIsLoading As Boolean = True

    Private Sub frmJumpsuits_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If gbHideForm = False Then
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                udtGlobal.InterfaceStyle = 0
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name
                Me.Text = "Jumpsuits - Men"
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                giGarmentType = 5
                udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)
                giComponentFlag = 1
                LoadMainStylesListBox(udtStyle.sGarmentType)
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = 5
                    ResetStructures()
                    ' the men's jumpsuit is drafted in one piece, its pants on from the bodice (the Waistline button is hidden),
                    ' so its bodice takes the No Waistline length, not the reset's Waist Length
                    udtStyle.ULength = CInt(optBodLength0.Tag)
                    udtStyleText.ULength = optBodLength0.Text
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    If lstMainStyles.ItemCount > 0 Then
                        udtStyleText.UStyle = lstMainStyles.GetItemText(0)
                        GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
                    End If
                End If
                LoadDrawingSymbolFiles()
                SetStyleOptions("Style")
                LoadJumpsuitComboBoxes()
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

    Private Sub frmJumpsuits_Resize(sender As Object, e As EventArgs) Handles Me.Resize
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
        ElseIf e.Page Is tabPants Then
            giComponentFlag = 5
            SetStyleOptions(String.Empty)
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
        SetPocketsFromCombos(CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag))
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

    Private Sub optBWaistDarts_Click(sender As Object, e As EventArgs) Handles optBWaistDarts1.Click, optBWaistDarts2.Click, optBWaistDarts3.Click
        If bIsLoading Then Return
        udtStyle.NumBWaistDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        SetStyleOptions("NumBWaistDarts")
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
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub optFTorsoDarts_Click(sender As Object, e As EventArgs) Handles optFTorsoDarts0.Click, optFTorsoDarts1.Click, optFTorsoDarts2.Click
        If bIsLoading Then Return
        udtStyle.NumFTorsoDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        SetStyleOptions("NumFTorsoDarts")
    End Sub

    Private Sub optFWaistDarts_Click(sender As Object, e As EventArgs) Handles optFWaistDarts1.Click, optFWaistDarts2.Click, optFWaistDarts3.Click
        If bIsLoading Then Return
        udtStyle.NumFWaistDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        SetStyleOptions("NumFWaistDarts")
    End Sub

    Private Sub optHem_Click(sender As Object, e As EventArgs) Handles optHem0.Click, optHem1.Click, optHem2.Click, optHem3.Click, optHem4.Click, optHem5.Click
        If bIsLoading Then Return
        udtStyle.PantsHemline = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.PantsHemline = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("PantHem")
    End Sub

    Private Sub optLapel_Click(sender As Object, e As EventArgs) Handles optLapel1.Click, optLapel2.Click, optLapel3.Click
        If bIsLoading Then Return
        udtStyle.LapelStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LapelStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LapelStyle")
    End Sub

    Private Sub optLegCut_Click(sender As Object, e As EventArgs) Handles optLegCut1.Click, optLegCut2.Click, optLegCut3.Click, optLegCut4.Click, optLegCut5.Click
        If bIsLoading Then Return
        udtStyle.PantLegStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.PantLegStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("PantLegStyle")
    End Sub

    Private Sub optLeotardLegCut_Click(sender As Object, e As EventArgs) Handles optLeotardLegCut1.Click, optLeotardLegCut2.Click, optLeotardLegCut3.Click, optLeotardLegCut4.Click
        If bIsLoading Then Return
        udtStyle.LeotardLegStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LeotardLegStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub optPantCut_Click(sender As Object, e As EventArgs) Handles optPantCut1.Click, optPantCut2.Click, optPantCut3.Click
        If bIsLoading Then Return
        udtStyle.CrotchCut = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.CrotchCut = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub optPantLength_Click(sender As Object, e As EventArgs) Handles optPantLength1.Click, optPantLength2.Click, optPantLength3.Click, optPantLength4.Click, optPantLength5.Click
        If bIsLoading Then Return
        udtStyle.PantLenOption = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.PantLenOption = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("Length")
    End Sub

    Private Sub optPlacket_Click(sender As Object, e As EventArgs) Handles optPlacket0.Click, optPlacket1.Click, optPlacket2.Click, optPlacket3.Click
        If bIsLoading Then Return
        udtStyle.SleevePlacket = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SleevePlacket = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub optRollType_Click(sender As Object, e As EventArgs) Handles optRollType1.Click, optRollType2.Click, optRollType3.Click, optRollType4.Click
        If bIsLoading Then Return
        udtStyle.CollarRollType = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.CollarRollType = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub optShawlNotchType_Click(sender As Object, e As EventArgs) Handles optShawlNotchType1.Click, optShawlNotchType2.Click, optShawlNotchType3.Click
        If bIsLoading Then Return
        udtStyle.NotchShape = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.NotchShape = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("ShawlNotchShape")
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
        If bIsLoading OrElse gbSetCollars Then Return
        udtStyle.CollarBand = chkCollarBand.Checked
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub chkDetachable_CheckedChanged(sender As Object, e As EventArgs) Handles chkDetachable.CheckedChanged
        If bIsLoading Then Return
        udtStyle.SleeveDetachable = chkDetachable.Checked
        SetStyleOptions("SleeveConvertible")
    End Sub

    Private Sub chkFKickPleat_CheckedChanged(sender As Object, e As EventArgs) Handles chkFKickPleat.CheckedChanged
        If bIsLoading Then Return
        udtStyle.FKickPleat = chkFKickPleat.Checked
        SetStyleOptions("FKickPleat")
    End Sub

    Private Sub chkFYoke_CheckedChanged(sender As Object, e As EventArgs) Handles chkFYoke.CheckedChanged
        If bIsLoading Then Return
        udtStyle.FYoke = chkFYoke.Checked
        SetStyleOptions("FYokes")
    End Sub

    Private Sub chkPantGusset_CheckedChanged(sender As Object, e As EventArgs) Handles chkPantGusset.CheckedChanged
        If bIsLoading Then Return
        udtStyle.PantGusset = chkPantGusset.Checked
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub chkShoulderPlacket_CheckedChanged(sender As Object, e As EventArgs) Handles chkShoulderPlacket.CheckedChanged
        If bIsLoading Then Return
        udtStyle.ShoulderPlacket = chkShoulderPlacket.Checked
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub chkSleeveGusset_CheckedChanged(sender As Object, e As EventArgs) Handles chkSleeveGusset.CheckedChanged
        If bIsLoading Then Return
        udtStyle.SleeveGusset = chkSleeveGusset.Checked
        SetStyleOptions(String.Empty)
    End Sub

    Private Sub StyleOptions_Click(sender As Object, e As EventArgs) Handles optBClosure0.Click, optBClosure1.Click, optBClosure2.Click, optBClosure3.Click, optBClosure4.Click, optBDarts0.Click,
            optBDarts1.Click, optBDarts2.Click, optBDarts3.Click, optBDarts4.Click, optBDarts5.Click, optBDarts6.Click,
            optBDarts7.Click, optBDarts8.Click, optBDarts9.Click, optFDarts0.Click, optFDarts1.Click, optFDarts2.Click,
            optFDarts3.Click, optFDarts4.Click, optHemShape1.Click, optHemShape2.Click, optHemShape3.Click, optHemShape4.Click,
            optHemShape5.Click, optHemShape6.Click, optHemShape7.Click, optLPocket0.Click, optLPocket1.Click, optLPocket2.Click,
            optLPocket3.Click, optLPocket4.Click, optLPocket5.Click, optLPocket6.Click, optLPocket7.Click, optLPocket8.Click,
            optLPocket9.Click, optLPocket10.Click, optLapelShape1.Click, optLapelShape2.Click, optSleeveHemShape1.Click, optSleeveHemShape2.Click,
            optSleeveHemShape3.Click, optSleeveHemShape4.Click, optWaistFit1.Click, optWaistFit2.Click, optWaistFit3.Click
        If bIsLoading Then Return
        SetStyleOptions(SetStyleFromOption(CType(sender, DevExpress.XtraEditors.CheckEdit)))
    End Sub

    Private Sub MeasureCombos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBCrotchExt.SelectedIndexChanged, cmbBNeckDepth.SelectedIndexChanged, cmbBTorsoDartPosition.SelectedIndexChanged, cmbBYokeDepth.SelectedIndexChanged, cmbCasingWidth.SelectedIndexChanged, cmbCbExtension.SelectedIndexChanged,
            cmbCfExtension.SelectedIndexChanged, cmbChestEase.SelectedIndexChanged, cmbCollarBandHeight.SelectedIndexChanged, cmbCollarBandWidth.SelectedIndexChanged, cmbCollarSpread.SelectedIndexChanged, cmbCrotchEase.SelectedIndexChanged,
            cmbCrotchWidth.SelectedIndexChanged, cmbDartWidth.SelectedIndexChanged, cmbFCrotchExt.SelectedIndexChanged, cmbFNeckDepth.SelectedIndexChanged, cmbFTorsoDartPosition.SelectedIndexChanged, cmbFYokeDepth.SelectedIndexChanged,
            cmbHipDepth.SelectedIndexChanged, cmbHipEase.SelectedIndexChanged, cmbHipShape.SelectedIndexChanged, cmbKneeDepth.SelectedIndexChanged, cmbLPocketHeight.SelectedIndexChanged, cmbLapelAngle.SelectedIndexChanged,
            cmbLapelWidth.SelectedIndexChanged, cmbNeckPoint.SelectedIndexChanged, cmbNeckSplit.SelectedIndexChanged, cmbNeckWidth.SelectedIndexChanged, cmbNotchAngle.SelectedIndexChanged, cmbNotchDepth.SelectedIndexChanged,
            cmbNotchPoint.SelectedIndexChanged, cmbNotchWidth.SelectedIndexChanged, cmbPantHemMove.SelectedIndexChanged, cmbPeakDepth.SelectedIndexChanged, cmbPktDepth.SelectedIndexChanged, cmbPktHeight1.SelectedIndexChanged,
            cmbPktHeight2.SelectedIndexChanged, cmbPktHeight3.SelectedIndexChanged, cmbPktHeight4.SelectedIndexChanged, cmbPktHeight5.SelectedIndexChanged, cmbPktHeight6.SelectedIndexChanged, cmbPktHeight7.SelectedIndexChanged,
            cmbPktHeight8.SelectedIndexChanged, cmbPktOpen.SelectedIndexChanged, cmbPktWidth1.SelectedIndexChanged, cmbPktWidth2.SelectedIndexChanged, cmbPktWidth3.SelectedIndexChanged, cmbPktWidth4.SelectedIndexChanged,
            cmbPktWidth5.SelectedIndexChanged, cmbPktWidth6.SelectedIndexChanged, cmbPktWidth7.SelectedIndexChanged, cmbPktWidth8.SelectedIndexChanged, cmbPleatWidth.SelectedIndexChanged, cmbRaiseWaist.SelectedIndexChanged,
            cmbShoulderDartPos.SelectedIndexChanged, cmbShoulderHeight.SelectedIndexChanged, cmbShoulderLength.SelectedIndexChanged, cmbShoulderPoint.SelectedIndexChanged, cmbSideArmPoint.SelectedIndexChanged, cmbSleeveCapHeight.SelectedIndexChanged,
            cmbSleeveCuffLength.SelectedIndexChanged, cmbSleeveCuffWidth.SelectedIndexChanged, cmbSleeveElbowCir.SelectedIndexChanged, cmbSleeveElbowDepth.SelectedIndexChanged, cmbSleeveHemCir.SelectedIndexChanged, cmbSleeveHemWidth.SelectedIndexChanged,
            cmbSleeveLength.SelectedIndexChanged, cmbSleevePleatWidth.SelectedIndexChanged, cmbWaistEase.SelectedIndexChanged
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
