' Sloper screen with the widest set of controls of the three sloper forms. Only this screen has
' bust cup, dart override, dart point, side hip and side waist lists, bra shape options and a
' third waist fit option. Load hands the style list, sloper toolbar item and the three CAD views
' to LoadSloperScreen. Every other handler forwards its sender, or a toolbar item's Tag, to a
' shared routine. bIsLoading is True from construction until Load's Finally clears it, and those
' handlers return while it is set, so changes made while the screen is filled are not treated as
' edits. The Finally block also restores the cursors, zooms the views and clears gbLoadStyle and
' gbHideForm.
Partial Public Class frmWSlopers
    ''' <summary>
    ''' Set to True from construction, so no handler can act before Load has run. It is cleared only
    ''' in Load's Finally block, even when LoadSloperScreen throws.
    ''' </summary>
    Private bIsLoading As Boolean = True

    Private Sub frmWSlopers_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' With gbHideForm set, LoadSloperScreen is not called. The Finally block still clears
            ' gbHideForm, so the skip applies to this one load only.
            If gbHideForm = False Then
                bIsLoading = True
                LoadSloperScreen(Me, lstMainStyles, tbSloper, CAD1, CAD2, CAD3)
            End If
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Resetting the cursor in Finally means any cursor set before loading is put back
            ' whether the load succeeds or fails. The main form's cursor is reset too.
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            ' Each of the three views is zoomed here, after the fill. The Resize handler below
            ' zooms them again whenever the form changes size.
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)
            ' Both globals are cleared after every load, so a value set for one screen cannot
            ' carry over to the next.
            gbLoadStyle = False
            gbHideForm = False
            bIsLoading = False
        End Try
    End Sub

    Private Sub frmWSlopers_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CAD1.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub

    Private Sub lstMainStyles_Click(sender As Object, e As EventArgs) Handles lstMainStyles.Click
        If bIsLoading Then Return
        ' Clicks made while the list is being filled are ignored by the guard above, so only a
        ' user's choice of style reaches SloperStyleClick.
        SloperStyleClick(lstMainStyles)
    End Sub

    Private Sub tabDrawings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabDrawings.SelectedIndexChanged
        Try
            ' Only the summary tab does anything here: DisplaySummaries(1) refills it each time
            ' the tab is selected. An error is reported through GeneralError instead of being
            ' passed on.
            If tabDrawings.SelectedTab Is tpSummary Then DisplaySummaries(1)
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub ToolbarButtons(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbHome.ItemClick, tbCharts.ItemClick, tbDefaults.ItemClick, tbSave.ItemClick, tbPrint.ItemClick, tbSloper.ItemClick, tbZoomAll.ItemClick, tbZoomWin.ItemClick, tbFullScreen.ItemClick, tbDecimal.ItemClick, tbEase.ItemClick, tbHelp.ItemClick
        ' All twelve toolbar items share this handler. Each item's Tag string names the action
        ' that GarmentToolbars carries out.
        GarmentToolbars(CStr(e.Item.Tag))
    End Sub

    Private Sub SettingLists_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbArmhole.SelectedIndexChanged, cmbBCrotchExt.SelectedIndexChanged, cmbBDartPosition.SelectedIndexChanged, cmbBLDartLength.SelectedIndexChanged, cmbBNeckDepth.SelectedIndexChanged, cmbBShoulderDart.SelectedIndexChanged,
            cmbBUDartLength.SelectedIndexChanged, cmbBustCupAdj.SelectedIndexChanged, cmbCbDrop.SelectedIndexChanged, cmbCfDrop.SelectedIndexChanged, cmbChestEase.SelectedIndexChanged, cmbCrotchEase.SelectedIndexChanged,
            cmbCrotchWidth.SelectedIndexChanged, cmbDartOverride.SelectedIndexChanged, cmbDartPtHorz.SelectedIndexChanged, cmbDartPtVert.SelectedIndexChanged, cmbFCrotchExt.SelectedIndexChanged, cmbFDartPosition.SelectedIndexChanged,
            cmbFLDartLength.SelectedIndexChanged, cmbFNeckDepth.SelectedIndexChanged, cmbFUDartLength.SelectedIndexChanged, cmbHipDepth.SelectedIndexChanged, cmbHipEase.SelectedIndexChanged, cmbHipShape.SelectedIndexChanged,
            cmbInseamLength.SelectedIndexChanged, cmbLength.SelectedIndexChanged, cmbLowWaist.SelectedIndexChanged, cmbNeckPoint.SelectedIndexChanged, cmbNeckWidth.SelectedIndexChanged, cmbPantHemMove.SelectedIndexChanged,
            cmbSeams.SelectedIndexChanged, cmbShoulderHeight.SelectedIndexChanged, cmbShoulderLength.SelectedIndexChanged, cmbShoulderPoint.SelectedIndexChanged, cmbSideArmPoint.SelectedIndexChanged, cmbSideHipPoint.SelectedIndexChanged,
            cmbSideWaistPoint.SelectedIndexChanged, cmbSsDrop.SelectedIndexChanged, cmbSsMove.SelectedIndexChanged, cmbWaistEase.SelectedIndexChanged
        If bIsLoading Then Return
        ' One handler covers every setting list, including the bust cup, dart point and side point
        ' lists that only this screen has. The sender tells SloperListChanged which list changed.
        SloperListChanged(CType(sender, Control))
    End Sub

    Private Sub Options_CheckedChanged(sender As Object, e As EventArgs) Handles chkWildCut.CheckedChanged, optBWaistDarts1.CheckedChanged, optBWaistDarts2.CheckedChanged, optBWaistDarts3.CheckedChanged, optBraShape0.CheckedChanged, optBraShape1.CheckedChanged,
            optBraShape2.CheckedChanged, optBraShape3.CheckedChanged, optBraShape4.CheckedChanged, optFWaistDarts1.CheckedChanged, optFWaistDarts2.CheckedChanged, optFWaistDarts3.CheckedChanged,
            optLeotardLeg1.CheckedChanged, optLeotardLeg2.CheckedChanged, optLeotardLeg3.CheckedChanged, optLeotardLeg4.CheckedChanged, optWaistFit1.CheckedChanged, optWaistFit2.CheckedChanged,
            optWaistFit3.CheckedChanged
        If bIsLoading Then Return
        ' Grouped options such as the five bra shapes raise this event for the option losing its
        ' check as well as the one gaining it, so SloperOptionChanged can run twice for one click.
        SloperOptionChanged(CType(sender, CheckEdit))
    End Sub

    Private Sub ShapeBoxes_EditValueChanged(sender As Object, e As EventArgs) Handles seFArmUpDown.EditValueChanged, seFArmLeftRight.EditValueChanged, seBArmUpDown.EditValueChanged, seBArmLeftRight.EditValueChanged,
            seFPantUpDown.EditValueChanged, seFPantLeftRight.EditValueChanged, seBPantUpDown.EditValueChanged, seBPantLeftRight.EditValueChanged
        If bIsLoading Then Return
        ' A spin box raises EditValueChanged on each step of its value, so SloperShapeChanged runs
        ' once for every increment.
        SloperShapeChanged(CType(sender, SpinEdit))
    End Sub

    Private Sub ShapeResets_Click(sender As Object, e As EventArgs) Handles btnFArmReset.Click, btnBArmReset.Click, btnFPantReset.Click, btnBPantReset.Click
        If bIsLoading Then Return
        ' The button passed in is the only thing that tells SloperShapeReset which of the four
        ' shape pairs to reset: front arm, back arm, front pant or back pant.
        SloperShapeReset(CType(sender, Control))
    End Sub

End Class
