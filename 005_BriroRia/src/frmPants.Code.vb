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
                Me.Text = "Pants - Classic"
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
                        udtStyleText.LStyle = lstMainStyles.GetItemText(0)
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

    Private Sub StyleOptions_Click(sender As Object, e As EventArgs) Handles optBWaistDarts1.Click, optBWaistDarts2.Click, optBWaistDarts3.Click, optClosure0.Click, optClosure1.Click, optClosure2.Click,
            optClosure3.Click, optClosure4.Click, optClosure5.Click, optClosure6.Click, optClosure7.Click, optClosure8.Click,
            optClosure9.Click, optClosure10.Click, optClosure15.Click, optClosure16.Click, optFWaistDarts0.Click, optFWaistDarts1.Click,
            optFWaistDarts2.Click, optFWaistDarts3.Click, optGodetStyle1.Click, optGodetStyle2.Click, optGodetStyle3.Click, optHem0.Click,
            optHem1.Click, optHem2.Click, optHem3.Click, optHem4.Click, optHem5.Click, optHem6.Click,
            optHem7.Click, optHem8.Click, optHem9.Click, optHem10.Click, optHem11.Click, optHem12.Click,
            optHem14.Click, optLDarts1.Click, optLDarts2.Click, optLDarts3.Click, optLDarts4.Click, optLPocket0.Click,
            optLPocket1.Click, optLPocket2.Click, optLPocket3.Click, optLPocket4.Click, optLPocket5.Click, optLPocket6.Click,
            optLPocket7.Click, optLPocket8.Click, optLPocket9.Click, optLPocket10.Click, optLegCut1.Click, optLegCut2.Click,
            optLegCut3.Click, optLegCut4.Click, optLegCut5.Click, optPantCut1.Click, optPantCut2.Click, optPantCut3.Click,
            optPantLength1.Click, optPantLength2.Click, optPantLength3.Click, optPantLength4.Click, optPantLength5.Click, optWaist1.Click,
            optWaist2.Click, optWaist3.Click, optWaist4.Click, optWaist5.Click, optWaist6.Click, optWaist7.Click,
            optWaist8.Click, optWaist9.Click, optWaist10.Click, optWaist11.Click, optWaist12.Click, optWaistFit1.Click,
            optWaistFit2.Click, optWaistFit3.Click, optWrapShape1.Click, optWrapShape2.Click, optWrapShape3.Click, optWrapShape4.Click,
            optWrapShape5.Click, optWrapShape6.Click, chkBeltLoops.CheckedChanged, chkPantGusset.CheckedChanged, chkSkort.CheckedChanged, chkWildCut.CheckedChanged
        If bIsLoading Then Return
        SetStyleFromControl(CType(sender, DevExpress.XtraEditors.CheckEdit))
    End Sub

    Private Sub MeasureCombos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBCrotchExt.SelectedIndexChanged, cmbBDartPosition.SelectedIndexChanged, cmbCbDrop.SelectedIndexChanged, cmbCfDrop.SelectedIndexChanged, cmbCrotchEase.SelectedIndexChanged, cmbFCrotchExt.SelectedIndexChanged,
            cmbFDartPosition.SelectedIndexChanged, cmbGodetHeight.SelectedIndexChanged, cmbGodetWidth.SelectedIndexChanged, cmbHipDepth.SelectedIndexChanged, cmbHipEase.SelectedIndexChanged, cmbHipShape.SelectedIndexChanged,
            cmbKneeDepth.SelectedIndexChanged, cmbLPocketHeight.SelectedIndexChanged, cmbLYokeDepth.SelectedIndexChanged, cmbLowWaist.SelectedIndexChanged, cmbPktDepth.SelectedIndexChanged, cmbPktHeight1.SelectedIndexChanged,
            cmbPktHeight2.SelectedIndexChanged, cmbPktHeight3.SelectedIndexChanged, cmbPktHeight4.SelectedIndexChanged, cmbPktHeight5.SelectedIndexChanged, cmbPktHeight6.SelectedIndexChanged, cmbPktHeight7.SelectedIndexChanged,
            cmbPktHeight8.SelectedIndexChanged, cmbPktOpen.SelectedIndexChanged, cmbPktWidth1.SelectedIndexChanged, cmbPktWidth2.SelectedIndexChanged, cmbPktWidth3.SelectedIndexChanged, cmbPktWidth4.SelectedIndexChanged,
            cmbPktWidth5.SelectedIndexChanged, cmbPktWidth6.SelectedIndexChanged, cmbPktWidth7.SelectedIndexChanged, cmbPktWidth8.SelectedIndexChanged, cmbPleatWidth.SelectedIndexChanged, cmbRuffleGathers.SelectedIndexChanged,
            cmbRuffleWidth.SelectedIndexChanged, cmbSsDrop.SelectedIndexChanged, cmbWaistEase.SelectedIndexChanged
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
