Partial Public Class frmSlopers
    Private bIsLoading As Boolean = True

    Private Sub frmSlopers_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If gbHideForm = False Then
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                udtGlobal.InterfaceStyle = 0
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name
                Me.Text = "Fitting Garments - Classic"
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                giGarmentType = 1
                udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)
                giComponentFlag = 1
                LoadMainStylesListBox(udtStyle.sGarmentType)
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = 1
                    ResetStructures()
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    If lstMainStyles.ItemCount > 0 Then
                        udtStyleText.UStyle = CStr(lstMainStyles.GetItemText(0))
                        GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
                    End If
                End If
                LoadSloperComboBoxes()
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

    Private Sub frmSlopers_Resize(sender As Object, e As EventArgs) Handles Me.Resize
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

    Private Sub cmbBNeckDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBNeckDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbBNeckDepth.Text) Then Return
        udtSetting.BNeckDepth = CDbl(cmbBNeckDepth.Text) / udtGlobal.dUnits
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

    Private Sub cmbChestEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChestEase.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbChestEase.Text) Then Return
        udtSetting.ChestEase = CDbl(cmbChestEase.Text) / udtGlobal.dUnits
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

    Private Sub cmbFNeckDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFNeckDepth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbFNeckDepth.Text) Then Return
        udtSetting.FNeckDepth = CDbl(cmbFNeckDepth.Text) / udtGlobal.dUnits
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

    Private Sub cmbLowWaist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLowWaist.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbLowWaist.Text) Then Return
        udtSetting.LowWaist = CDbl(cmbLowWaist.Text) / udtGlobal.dUnits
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
