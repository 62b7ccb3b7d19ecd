Partial Public Class frmInfants
    Private bIsLoading As Boolean = True

    Private Sub frmInfants_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The designer makes this maximized screen auto-sized (GrowAndShrink); Mono sizes such a form by its
        ' preferred size, which leaves out the panel docked to fill it (8 x 52), so the screen shrank and was
        ' maximized again without end and never came up.
        AutoSize = False
        Try
            If gbHideForm = False Then
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                udtGlobal.InterfaceStyle = 0
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name
                Me.Text = "Infants - Classic"
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                giGarmentType = 13
                udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)
                giComponentFlag = 1
                LoadMainStylesListBox(udtStyle.sGarmentType)
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = 13
                    ResetStructures()
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    If lstMainStyles.ItemCount > 0 Then
                        udtStyleText.UStyle = lstMainStyles.GetItemText(0)
                        GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
                    End If
                End If
                LoadInfantComboBoxes()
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

    Private Sub frmInfants_Resize(sender As Object, e As EventArgs) Handles Me.Resize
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

    Private Sub StyleOptions_Click(sender As Object, e As EventArgs) Handles optLPocket0.Click, optLPocket1.Click, optLPocket2.Click, optLPocket3.Click, optLPocket4.Click
        If bIsLoading Then Return
        SetStyleFromControl(CType(sender, DevExpress.XtraEditors.CheckEdit))
    End Sub

    Private Sub MeasureCombos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBCrotchExt.SelectedIndexChanged, cmbBNeckDepth.SelectedIndexChanged, cmbCollarBandHeight.SelectedIndexChanged, cmbCollarBandWidth.SelectedIndexChanged, cmbCrotchEase.SelectedIndexChanged, cmbCrotchWidth.SelectedIndexChanged,
            cmbFCrotchExt.SelectedIndexChanged, cmbFNeckDepth.SelectedIndexChanged, cmbFootLength.SelectedIndexChanged, cmbLPocketHeight.SelectedIndexChanged, cmbLPocketWidth.SelectedIndexChanged, cmbNeckPoint.SelectedIndexChanged,
            cmbNeckWidth.SelectedIndexChanged, cmbPktDepth.SelectedIndexChanged, cmbPktHeight1.SelectedIndexChanged, cmbPktHeight2.SelectedIndexChanged, cmbPktHeight3.SelectedIndexChanged, cmbPktHeight4.SelectedIndexChanged,
            cmbPktHeight5.SelectedIndexChanged, cmbPktHeight6.SelectedIndexChanged, cmbPktHeight7.SelectedIndexChanged, cmbPktHeight8.SelectedIndexChanged, cmbPktOpen.SelectedIndexChanged, cmbPktWidth1.SelectedIndexChanged,
            cmbPktWidth2.SelectedIndexChanged, cmbPktWidth3.SelectedIndexChanged, cmbPktWidth4.SelectedIndexChanged, cmbPktWidth5.SelectedIndexChanged, cmbPktWidth6.SelectedIndexChanged, cmbPktWidth7.SelectedIndexChanged,
            cmbPktWidth8.SelectedIndexChanged, cmbRuffleGathers.SelectedIndexChanged, cmbRuffleWidth.SelectedIndexChanged, cmbSkirtGathers.SelectedIndexChanged, cmbSleeveCapHeight.SelectedIndexChanged, cmbSleeveCuffLength.SelectedIndexChanged,
            cmbSleeveCuffWidth.SelectedIndexChanged, cmbSleeveGathers.SelectedIndexChanged, cmbSleeveHemCir.SelectedIndexChanged, cmbSleeveLength.SelectedIndexChanged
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
