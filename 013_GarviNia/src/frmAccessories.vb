Public Class frmAccessories
    ''' <summary>
    ''' Starts True so change events raised while the designer and load code fill the combos are
    ''' ignored; the Finally block of the Load handler sets it to False.
    ''' </summary>
    Private bIsLoading As Boolean = True
    Private Sub frmAccessories_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Exit Sub here still runs the Finally block, so the one-shot flags are cleared and
            ' bIsLoading drops to False even when the form is hidden.
            If gbHideForm Then Exit Sub
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            udtGlobal.InterfaceStyle = e_InterfaceFormat.Standard
            gsFormFlag = Me.Name
            gsHelpFlag = Me.Name
            Me.Text = "Accessories - Classic"
            giGarmentType = e_Garment.Bag
            udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)
            giComponentFlag = e_ComponentFlag.All
            ' Defaults are set only for a new style; a loaded style keeps the pocket and flap
            ' values it already holds.
            If gbLoadStyle = False Then
                'Select the main garment style - in this case bathwrap
                udtStyle.UStyle = 1
                udtStyleText.UStyle = "Bath Wrap"
                'Set the pockets to no pocket
                udtStyle.LPocket = e_Pocket.None
                udtStyle.Pocket1 = e_Pocket.None
                udtStyle.Pocket2 = e_Pocket.None
                udtStyle.Pocket3 = e_Pocket.None
                udtStyle.Pocket4 = e_Pocket.None
                udtStyle.Pocket5 = e_Pocket.None
                udtStyle.Pocket6 = e_Pocket.None
                udtStyle.Pocket7 = e_Pocket.None
                udtStyle.Pocket8 = e_Pocket.None
                udtStyleText.LPocket = "No Pocket"
                udtStyleText.Pocket1 = "No Pocket"
                udtStyleText.Pocket2 = "No Pocket"
                udtStyleText.Pocket3 = "No Pocket"
                udtStyleText.Pocket4 = "No Pocket"
                udtStyleText.Pocket5 = "No Flap"
                udtStyleText.Pocket6 = "No Flap"
                udtStyleText.Pocket7 = "No Flap"
                udtStyleText.Pocket8 = "No Flap"
            End If
            'Load the Main Style List Box
            LoadMainStylesListBox(udtStyle.sGarmentType)
            'Factory settings
            AccessoriesFactorySettings()
            'Set the comboboxes to the factory settings
            LoadAccessoriesComboBoxes()
            'Set these flags for Bath Tools later
            gbArmholeFlag = False
            gbCrotchToolFlag = False
            ' call the function to loadsymbol files.
            LoadDrawingSymbolFiles()
            'need to set up the display options for single pattern garments
            Call SetStyleOptions("Style")
            'Now draw the garment
            If gbLoadStyle = True And udtStyle.Pocket1 > e_Pocket.None Or udtStyle.Pocket5 > e_Pocket.None Then
                'Draw the Pocket
                gActiveCAD = CAD3
                ' DrawPocket draws on whatever gActiveCAD points to, so CAD3 is made active for
                ' the pocket and CAD1 is restored right after.
                Call DrawPocket()
                gActiveCAD = CAD1
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            ' This block runs after success, after an error and after the early exit, so the
            ' cursors, zoom and global flags are always restored.
            Me.Cursor = Cursors.Default
            ' The main form's cursor is reset as well, because the busy cursor may have been set
            ' there.
            frmMain.Cursor = Cursors.Default
            ' Each view is asked for a delayed zoom-all so the drawings fit the panels once layout
            ' has settled.
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)
            ' These flags apply to one opening only; clearing them makes the next opening start
            ' from the Bath Wrap defaults unless they are set again.
            gbLoadStyle = False
            gbOpenFromDesigner = False
            gbHideForm = False
            bIsLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' The panels change size with the form, so each view is zoomed again to fit.
    ''' </summary>
    Private Sub frmAccessories_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        CAD1.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub
    Private Sub cmbSeams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSeams.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' CDbl throws on empty or non-numeric text. SeamAll takes the shown number; for metric
        ' units SetComboSeamAllowance, run by EnableSettingsByStyle, turns it into inches.
        udtSetting.SeamAll = CDbl(cmbSeams.Text)
        Call EnableSettingsByStyle("Seams")
    End Sub
    Private Sub cmbLength_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLength.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        'Bath Wrap Pattern - Length in the Main Fabric Block
        udtAccess.Length = CDbl(cmbLength.Text) / udtGlobal.dUnits
        Call EnableSettingsByStyle("")
    End Sub
    Private Sub cmbHeight_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHeight.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        'Bath Wrap Pattern - Height in the Main Fabric Block
        udtAccess.Height = CDbl(cmbHeight.Text) / udtGlobal.dUnits
        Call EnableSettingsByStyle("")
    End Sub
    Private Sub cmbDepth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDepth.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        'Bath Wrap Pattern - Depth in the Main Fabric Block
        udtAccess.Depth = CDbl(cmbDepth.Text) / udtGlobal.dUnits
        Call EnableSettingsByStyle("")
    End Sub
    Private Sub cmbWidth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWidth.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        'Bath Wrap Pattern - Width in the Main Fabric Block
        udtAccess.Width = CDbl(cmbWidth.Text) / udtGlobal.dUnits
        Call EnableSettingsByStyle("")
    End Sub
    Private Sub cmbCircum_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCircum.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        'Bath Wrap Pattern - Circumference for the Soccer Pattern
        udtAccess.Circum = CDbl(cmbCircum.Text) / udtGlobal.dUnits
        Call EnableSettingsByStyle("")
    End Sub
    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        'Need to read the selected dimension or object
        If gbSaveClickedFlag = True Then
            ' Selected lengths are read only while a save is in progress.
            Call GetSelectedLengths()
        End If
    End Sub
    Private Sub tabPatterns_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        Try
            ' The summary is chosen by the page's TabIndex property, not by its position in the
            ' tab strip.
            Dim index As Integer = e.Page.TabIndex
            Call DisplaySummaries(index)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    Private Sub cmbPocket1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPocket1.SelectedIndexChanged
        Dim sPocket As String = ""
        Dim dPocketHeight As Double, dPocketWidth As Double
        If bIsLoading Then Exit Sub
        Dim iCurrPktNum As Integer
        ' The combo Tag ("1" or "5") picks the slot in cmbPocketHeight and cmbPocketWidth; a combo
        ' without a numeric Tag fails this conversion.
        iCurrPktNum = CType(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag, Integer)
        udtStyle.Pocket1 = cmbPocket1.SelectedIndex
        udtStyleText.Pocket1 = cmbPocket1.Text
        'Enable or Disable Pocket Settings
        Select Case udtStyle.Pocket1
            Case Is <> e_Pocket.None
                'enable
                cmbPktHeight1.Enabled = True
                cmbPktWidth1.Enabled = True
            Case Else
                cmbPktHeight1.Enabled = False
                cmbPktWidth1.Enabled = False
        End Select
        ' sPocket stays empty unless the sender's Tag equals e_Pocket.One.
        If iCurrPktNum = e_Pocket.One Then sPocket = cmbPocket1.Text
        Call GetDefaultPocketSizes(sPocket, dPocketHeight, dPocketWidth)
        udtSetting.UPocketHeight = dPocketHeight
        udtSetting.UPocketWidth = dPocketWidth
        'Based on the selection, select the showing height and width
        cmbPocketHeight(iCurrPktNum).Text = RoundNum(dPocketHeight * udtGlobal.dUnits).ToString
        cmbPocketWidth(iCurrPktNum).Text = RoundNum(dPocketWidth * udtGlobal.dUnits).ToString
        ' Both slots are re-read from their combos so the pocket and flap values stay in step
        ' whichever one changed.
        udtSetting.PktHeight1 = CDbl(cmbPocketHeight(e_Pocket.One).Text) / udtGlobal.dUnits
        udtSetting.PktHeight5 = CDbl(cmbPocketHeight(e_Pocket.Five).Text) / udtGlobal.dUnits
        udtSetting.PktWidth1 = CDbl(cmbPocketWidth(e_Pocket.One).Text) / udtGlobal.dUnits
        udtSetting.PktWidth5 = CDbl(cmbPocketWidth(e_Pocket.Five).Text) / udtGlobal.dUnits
        'flag that will be used to redraw the pocket in the draw routines
        giComponentFlag = e_ComponentFlag.Pocket
        Call SetStyleOptions("")
    End Sub
    Private Sub cmbFlap1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPocket5.SelectedIndexChanged
        Dim sPocket As String = ""
        Dim dFlapHeight As Double, dFlapWidth As Double
        If bIsLoading Then Exit Sub
        Dim iCurrPocketNum As Integer
        iCurrPocketNum = CType(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag, Integer)
        udtStyle.Pocket5 = cmbPocket5.SelectedIndex
        udtStyleText.Pocket5 = cmbPocket5.Text
        'Enable or Disable Pocket Settings
        Select Case udtStyle.Pocket5
            Case Is <> e_Pocket.None
                'enable
                cmbPktHeight5.Enabled = True
                cmbPktWidth5.Enabled = True
            Case Else
                cmbPktHeight5.Enabled = False
                cmbPktWidth5.Enabled = False
        End Select
        If iCurrPocketNum = e_Pocket.Five Then sPocket = cmbPocket5.Text
        GetDefaultFlapSizes(sPocket, dFlapHeight, dFlapWidth)
        udtSetting.UFLapHeight = dFlapHeight
        udtSetting.UFlapWidth = dFlapWidth
        ' The flap sizes go into the slot named by this combo's Tag, which is "5" for cmbPocket5.
        cmbPocketHeight(iCurrPocketNum).Text = RoundNum(dFlapHeight * udtGlobal.dUnits).ToString
        cmbPocketWidth(iCurrPocketNum).Text = RoundNum(dFlapWidth * udtGlobal.dUnits).ToString
        udtSetting.PktHeight1 = CDbl(cmbPocketHeight(e_Pocket.One).Text) / udtGlobal.dUnits
        udtSetting.PktHeight5 = CDbl(cmbPocketHeight(e_Pocket.Five).Text) / udtGlobal.dUnits
        udtSetting.PktWidth1 = CDbl(cmbPocketWidth(e_Pocket.One).Text) / udtGlobal.dUnits
        udtSetting.PktWidth5 = CDbl(cmbPocketWidth(e_Pocket.Five).Text) / udtGlobal.dUnits
        'flag that will be used to redraw the pocket in the draw routines
        giComponentFlag = e_ComponentFlag.Pocket
        Call SetStyleOptions("")
    End Sub
    Private Sub cmbPktHeight(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPktHeight1.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        Dim iCurrPocketNum As Integer
        iCurrPocketNum = CType(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag, Integer)
        ' Only the slot-1 fields are refreshed here; the flap fields keep their last values.
        udtSetting.UPocketHeight = CDbl(cmbPocketHeight(iCurrPocketNum).Text) / udtGlobal.dUnits
        udtSetting.PktHeight1 = CDbl(cmbPocketHeight(e_Pocket.One).Text) / udtGlobal.dUnits
        udtSetting.PktWidth1 = CDbl(cmbPocketWidth(e_Pocket.One).Text) / udtGlobal.dUnits
        'flag that will be used to redraw the pocket in the draw routines
        giComponentFlag = e_ComponentFlag.Pocket
        Call EnableSettingsByStyle("")
    End Sub
    Private Sub cmbFlapHeight(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPktHeight5.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        Dim iCurrPocketNum As Integer
        iCurrPocketNum = CType(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag, Integer)
        ' Only the slot-5 fields are refreshed here; the pocket fields keep their last values.
        udtSetting.UFLapHeight = CDbl(cmbPocketHeight(iCurrPocketNum).Text) / udtGlobal.dUnits
        udtSetting.PktHeight5 = CDbl(cmbPocketHeight(e_Pocket.Five).Text) / udtGlobal.dUnits
        udtSetting.PktWidth5 = CDbl(cmbPocketWidth(e_Pocket.Five).Text) / udtGlobal.dUnits
        'flag that will be used to redraw the pocket in the draw routines
        giComponentFlag = e_ComponentFlag.Pocket
        Call EnableSettingsByStyle("")
    End Sub
    Private Sub cmbPktWidth(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPktWidth1.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        Dim iCurrPocketNum As Integer
        iCurrPocketNum = CType(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag, Integer)
        udtSetting.UPocketWidth = CDbl(cmbPocketWidth(iCurrPocketNum).Text) / udtGlobal.dUnits
        udtSetting.PktHeight1 = CDbl(cmbPocketHeight(e_Pocket.One).Text) / udtGlobal.dUnits
        udtSetting.PktWidth1 = CDbl(cmbPocketWidth(e_Pocket.One).Text) / udtGlobal.dUnits
        'flag that will be used to redraw the pocket in the draw routines
        giComponentFlag = e_ComponentFlag.Pocket
        Call EnableSettingsByStyle("")
    End Sub
    Private Sub cmbFlapWidth(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPktWidth5.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        Dim iCurrPocketNum As Integer
        iCurrPocketNum = CType(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag, Integer)
        udtSetting.UFlapWidth = CDbl(cmbPocketWidth(iCurrPocketNum).Text) / udtGlobal.dUnits
        udtSetting.PktHeight5 = CDbl(cmbPocketHeight(e_Pocket.Five).Text) / udtGlobal.dUnits
        udtSetting.PktWidth5 = CDbl(cmbPocketWidth(e_Pocket.Five).Text) / udtGlobal.dUnits
        'flag that will be used to redraw the pocket in the draw routines
        giComponentFlag = e_ComponentFlag.Pocket
        Call EnableSettingsByStyle("")
    End Sub
    Private Sub ToolbarButtons(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbHome.ItemClick, tbCharts.ItemClick, tbDefaults.ItemClick, tbGuideSheet.ItemClick, tbSloper.ItemClick, tbHelp.ItemClick, tbDecimal.ItemClick, tbEase.ItemClick, tbFullScreen.ItemClick, tbPrint.ItemClick, tbSave.ItemClick, tbZoomAll.ItemClick, tbZoomWin.ItemClick
        ' Each button's Tag string selects the action, so a Tag changed in the designer must match
        ' what GarmentToolbars expects.
        Call GarmentToolbars(CStr(e.Item.Tag))
    End Sub
    ''' <summary>
    ''' This is wired to SelectedIndexChanged, so a selection changed by the mouse or the keyboard runs it.
    ''' </summary>
    Private Sub lstMainStyles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMainStyles.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' Stop the event from generating too many times
        System.Windows.Forms.Application.DoEvents()
        'Make the pattern invisible
        gActiveCAD.Visible = False
        'Main style description
        udtStyleText.UStyle = lstMainStyles.Text
        'Main style tag
        Call GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
        'Re-set the style options
        Call SetStyleOptions("Style")
        'Show the current style on the status bar Component
        frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
        'Make the pattern visible again
        gActiveCAD.Visible = True
    End Sub
    Private Sub chkSort_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkSort.ItemClick
        'sorts the listbox into alphabetical order - the other toolbar selections revert to original layout
        If bIsLoading Then Exit Sub
        gbSortAlphabet = chkSort.Checked
        Call LoadMainStylesListBox(udtStyle.sGarmentType)
    End Sub

End Class
