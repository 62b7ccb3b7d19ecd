Partial Public Class frmFoundation
    Private bIsLoading As Boolean = True

    Private Sub frmFoundation_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If gbHideForm = False Then
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                udtGlobal.InterfaceStyle = 0
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name
                Me.Text = "Foundation - Classic"
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                giGarmentType = 10
                udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)
                giComponentFlag = 1
                LoadMainStylesListBox(udtStyle.sGarmentType)
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = 10
                    ResetStructures()
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    LoadBodywearDefaultsRecord(udtDefault.GarmentType)
                    If lstMainStyles.ItemCount > 0 Then
                        udtStyleText.UStyle = lstMainStyles.GetItemText(0)
                        GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
                    End If
                End If
                LoadFoundationComboBoxes()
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

    Private Sub frmFoundation_Resize(sender As Object, e As EventArgs) Handles Me.Resize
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

    Private Sub optBNeck_Click(sender As Object, e As EventArgs) Handles optBNeck8.Click, optBNeck9.Click
        If bIsLoading Then Return
        udtStyle.BNeckline = OptionValue(sender)
        udtStyleText.BNeckline = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("BNeck")
    End Sub

    Private Sub optBraBack_Click(sender As Object, e As EventArgs) Handles optBraBack1.Click, optBraBack2.Click, optBraBack20.Click
        If bIsLoading Then Return
        udtStyle.BraBackStyle = OptionValue(sender)
        udtStyleText.BraBackStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("BraBack")
    End Sub

    Private Sub optBraSeam_Click(sender As Object, e As EventArgs) Handles optBraSeam1.Click, optBraSeam2.Click
        If bIsLoading Then Return
        udtStyle.BraCupSeam = OptionValue(sender)
        udtStyleText.BraCupSeam = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("BraSeam")
    End Sub

    Private Sub optBraShape_Click(sender As Object, e As EventArgs) Handles optBraShape0.Click, optBraShape1.Click, optBraShape2.Click, optBraShape3.Click, optBraShape4.Click
        If bIsLoading Then Return
        udtStyle.BraCupShape = OptionValue(sender)
        udtStyleText.BraCupShape = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("BraCupShape")
    End Sub

    Private Sub optBraStyleline_Click(sender As Object, e As EventArgs) Handles optBraStyleline1.Click, optBraStyleline2.Click, optBraStyleline3.Click
        If bIsLoading Then Return
        udtStyle.Styleline = OptionValue(sender)
        udtStyleText.Styleline = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("BraStyleline")
    End Sub

    Private Sub optClosure_Click(sender As Object, e As EventArgs) Handles optClosure1.Click, optClosure2.Click, optClosure3.Click, optClosure4.Click, optClosure5.Click, optClosure6.Click
        If bIsLoading Then Return
        udtStyle.BraClosure = OptionValue(sender)
        udtStyleText.BraClosure = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("BraClosure")
    End Sub

    Private Sub optLeotardLegStyle_Click(sender As Object, e As EventArgs) Handles optLeotardLegStyle1.Click, optLeotardLegStyle2.Click, optLeotardLegStyle3.Click, optLeotardLegStyle4.Click, optLeotardLegStyle5.Click, optLeotardLegStyle6.Click
        If bIsLoading Then Return
        udtStyle.LeotardLegStyle = OptionValue(sender)
        udtStyleText.LeotardLegStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LeotardLegStyle")
    End Sub

    Private Sub optLowerBraBand_Click(sender As Object, e As EventArgs) Handles optLowerBraBand1.Click, optLowerBraBand2.Click
        If bIsLoading Then Return
        udtStyle.BraLowerBand = OptionValue(sender)
        udtStyleText.BraLowerBand = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("LowerBraBand")
    End Sub

    Private Sub optNumCupSeams_Click(sender As Object, e As EventArgs) Handles optNumCupSeams1.Click, optNumCupSeams2.Click
        If bIsLoading Then Return
        udtStyle.BraNumCupSeams = OptionValue(sender)
        udtStyleText.BraNumCupSeams = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("NumCupSeams")
    End Sub

    Private Sub optStrapStyle_Click(sender As Object, e As EventArgs) Handles optStrapStyle0.Click, optStrapStyle1.Click, optStrapStyle2.Click
        If bIsLoading Then Return
        udtStyle.StrapStyle = OptionValue(sender)
        udtStyleText.StrapStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("StrapStyle")
    End Sub

    Private Sub optUpperCup_Click(sender As Object, e As EventArgs) Handles optUpperCup1.Click, optUpperCup2.Click, optUpperCup3.Click
        If bIsLoading Then Return
        udtStyle.BraUpperCupStyle = OptionValue(sender)
        udtStyleText.BraUpperCupStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("UpperCup")
    End Sub

    Private Sub chkCrotchPanel_CheckedChanged(sender As Object, e As EventArgs) Handles chkCrotchPanel.CheckedChanged
        If bIsLoading Then Return
        udtStyle.CrotchPanel = chkCrotchPanel.Checked
        SetStyleOptions("CrotchPanel")
    End Sub

    Private Sub chkMastectomy_CheckedChanged(sender As Object, e As EventArgs) Handles chkMastectomy.CheckedChanged
        If bIsLoading Then Return
        udtStyle.Mastectomy = chkMastectomy.Checked
        EnableSettingsByStyle("Mastectomy")
    End Sub

    Private Sub chkNursing_CheckedChanged(sender As Object, e As EventArgs) Handles chkNursing.CheckedChanged
        If bIsLoading Then Return
        udtStyle.NursingStyle = chkNursing.Checked
        EnableSettingsByStyle("Nursing")
    End Sub

    Private Sub MeasureCombos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBStrapOffset.SelectedIndexChanged, cmbBraBand.SelectedIndexChanged, cmbBraHeight.SelectedIndexChanged, cmbCbWaistDepth.SelectedIndexChanged, cmbCfLength.SelectedIndexChanged, cmbCfWaistDepth.SelectedIndexChanged,
            cmbChestEase.SelectedIndexChanged, cmbCrotchWidth.SelectedIndexChanged, cmbDartOverride.SelectedIndexChanged, cmbFStrapOffset.SelectedIndexChanged, cmbHipEase.SelectedIndexChanged, cmbStrapWidth.SelectedIndexChanged,
            cmbWaistEase.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(CType(sender, Control).Text) Then Return
        SetSettingFromCombo(CType(sender, Control))
        EnableSettingsByStyle(String.Empty)
    End Sub

    ''' <summary>The bra combos named after their setting less its Bra (cmbCbHeight sets BraCbHeight).</summary>
    Private Sub BraCombos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCbHeight.SelectedIndexChanged, cmbCfHeight.SelectedIndexChanged, cmbCfWidth.SelectedIndexChanged, cmbUnderarmHeight.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(CType(sender, Control).Text) Then Return
        SetSettingFromCombo(CType(sender, Control), "Bra" & CType(sender, Control).Name.Substring(3))
        EnableSettingsByStyle(String.Empty)
    End Sub

    ''' <summary>The Bra Stretch Type lists (cmbBraStretch(0..4): upper cup, lower cup, back, band, straps) set their stretch and its text; "BraStretch" takes its reduction.</summary>
    Private Sub cmbBraStretch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBraStretch0.SelectedIndexChanged, cmbBraStretch1.SelectedIndexChanged, cmbBraStretch2.SelectedIndexChanged, cmbBraStretch3.SelectedIndexChanged, cmbBraStretch4.SelectedIndexChanged
        Dim cmb = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)
        If bIsLoading Or cmb.SelectedIndex < 0 Then Return
        Select Case Array.IndexOf(cmbBraStretch, cmb)
            Case 0 : udtSetting.BraStretchType0 = cmb.SelectedIndex : udtStyleText.BraStretch0 = cmb.Text
            Case 1 : udtSetting.BraStretchType1 = cmb.SelectedIndex : udtStyleText.BraStretch1 = cmb.Text
            Case 2 : udtSetting.BraStretchType2 = cmb.SelectedIndex : udtStyleText.BraStretch2 = cmb.Text
            Case 3 : udtSetting.BraStretchType3 = cmb.SelectedIndex : udtStyleText.BraStretch3 = cmb.Text
            Case 4 : udtSetting.BraStretchType4 = cmb.SelectedIndex : udtStyleText.BraStretch4 = cmb.Text
        End Select
        EnableSettingsByStyle("BraStretch")
    End Sub

    Private Sub cmbSeams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeams.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSeams.Text) Then Return
        udtSetting.SeamAll = CDbl(cmbSeams.Text)
        ' The Seams group (SetComboSeamAllowance) also sets the hem width lists, which this screen has
        ' none of (cmbHemWidth is another screen's or Nothing): its unit conversion, then the redraft.
        If udtGlobal.iUnits = 1 Then udtSetting.SeamAll = ConvertCMIN(udtSetting.SeamAll)
        EnableSettingsByStyle(String.Empty)
    End Sub

End Class
