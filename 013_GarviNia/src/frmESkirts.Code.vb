' frmESkirts (Deco Skirts, collection PMB06): its Load, Resize, toolbar and style list handlers, as
' frmEDresses has them for PMB05/PMB07, and its lists' and options' (modDesignerControls). The deco skirt
' styles are lower styles (LStyle, as GetPMB06Drawing and DrawPMB06 read them); the style name follows
' UStyle, so both take the pick. Its tabs join as frmEDresses' do.
Partial Public Class frmESkirts
    ''' <summary>
    ''' bIsLoading starts True so that handlers fired while the form is built and its lists are
    ''' filled return at once. Load clears it in its Finally, so it is False after Load whether or
    ''' not setup threw.
    ''' </summary>
    Private bIsLoading As Boolean = True

    ''' <summary>
    ''' Setup runs only when gbHideForm is False. The sloper button, status bar, zoom and flag
    ''' resets below run in every case.
    ''' </summary>
    Private Sub frmESkirts_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If gbHideForm = False Then
                ' Set again here so that the lists and combos filled below, and the style options
                ' set, do not run their change handlers and redraft part-way through setup.
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                udtGlobal.InterfaceStyle = 0
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name
                ' These globals are shared with the drafting routines: the active canvas is CAD1,
                ' front drawings go to CAD2 and back drawings to CAD3. Component flag 1 drafts the
                ' style, not the pocket.
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                giComponentFlag = 1
                udtStyle.CollectionName = gsCollection
                udtStyle.IsCollectionStyle = True
                Me.Text = "Deco Skirts"
                ' The garment type is 18 here and in udtDefault below. The three defaults loads
                ' read udtDefault.GarmentType, so it must be set before they run.
                giGarmentType = 18
                LoadPMB06StylesListBox()
                ' gbLoadStyle True means a saved style is being opened. The reset, the defaults
                ' and the first-item pick are then skipped, so the loaded settings and style text
                ' are kept.
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = 18
                    ResetCollectionsStructures()
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    LoadShellDefaultsRecord()
                    ' With an empty main list, LStyle and UStyle keep whatever they held.
                    ' Otherwise both take item 0; for example, a first item "A" gives LStyle =
                    ' UStyle = "A".
                    If lstMainStyles.ItemCount > 0 Then
                        udtStyleText.LStyle = lstMainStyles.GetItemText(0)
                        udtStyleText.UStyle = udtStyleText.LStyle
                    End If
                End If
                ' The combos are filled while bIsLoading is still True, so their
                ' SelectedIndexChanged handlers return without setting fields or redrafting. The
                ' style options are set last, after the symbols are loaded.
                LoadSkirtComboBoxes()
                LoadCollectionsDrawingSymbols()
                SetCollectionStyleOptions("Style")
            End If
            ' The caption names the action the button will take: when ShowSloper is False the
            ' overlay is hidden, so the button offers "Show Overlay" with the matching glyph.
            If Not udtGlobal.ShowSloper Then
                tbSloper.Caption = "Show Overlay"
                tbSloper.Glyph = My.Resources.ShowSloper
            Else
                tbSloper.Caption = "Hide Overlay"
                tbSloper.Glyph = My.Resources.HideSloper
            End If
            ' This runs even when gbHideForm skipped setup, so the status bar always shows the
            ' current UStyle when the form loads.
            frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
            frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        Catch ex As Exception
            ' Any error in setup goes to GeneralError under this method's name instead of
            ' propagating, and the Finally still runs.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            ' The cursors, zoom and flags are reset here so they hold even after an error.
            ' gbLoadStyle, gbOpenFromDesigner and gbHideForm are one-shot flags cleared for the
            ' next open, and bIsLoading is cleared last so user events act only once setup is
            ' done.
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)
            gbLoadStyle = False
            gbOpenFromDesigner = False
            gbHideForm = False
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Each of the three canvases is re-zoomed to fit after a resize, with the same 50 argument
    ''' used at Load.
    ''' </summary>
    Private Sub frmESkirts_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CAD1.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub

    ''' <summary>
    ''' One handler serves every listed toolbar button and dispatches on the clicked item's Tag. A
    ''' new button needs both an entry in Handles and a Tag that GarmentToolbars acts on.
    ''' </summary>
    Private Sub ToolbarButtons(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbHome.ItemClick, tbCharts.ItemClick, tbDefaults.ItemClick, tbGuideSheet.ItemClick, tbZoomAll.ItemClick, tbZoomWin.ItemClick, tbFullScreen.ItemClick, tbDecimal.ItemClick, tbEase.ItemClick, tbSave.ItemClick, tbPrint.ItemClick, tbHelp.ItemClick, tbSloper.ItemClick
        GarmentToolbars(e.Item.Tag)
    End Sub

    ''' <summary>
    ''' This is bound to Click despite its name. DoEvents lets pending UI messages run first, and
    ''' the active canvas is hidden while the style is redrafted, then shown again.
    ''' </summary>
    Private Sub lstStyles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStyles.Click
        If bIsLoading Then Exit Sub
        Application.DoEvents()
        gActiveCAD.Visible = False
        ' The skirt styles are lower styles, so LStyle takes the pick and UStyle copies it for the
        ' style name shown in the status bar.
        udtStyleText.LStyle = lstStyles.Text
        udtStyleText.UStyle = udtStyleText.LStyle
        SetCollectionStyleOptions("Style")
        frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
        gActiveCAD.Visible = True
    End Sub

    ' The designer's lists and options, which no first-commit handler carries: modDesignerControls sets the field each
    ' stands for, as the other designers' handlers (frmEDresses) set it, and redrafts.
    Private Sub SettingLists_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBDartPosition.SelectedIndexChanged, cmbBLDartLength.SelectedIndexChanged, cmbButton.SelectedIndexChanged, cmbCbDrop.SelectedIndexChanged, cmbCbExtension.SelectedIndexChanged, cmbCfDrop.SelectedIndexChanged,
            cmbCfExtension.SelectedIndexChanged, cmbChestEase.SelectedIndexChanged, cmbFDartPosition.SelectedIndexChanged, cmbFHemDepth.SelectedIndexChanged, cmbFLDartLength.SelectedIndexChanged, cmbFacings.SelectedIndexChanged,
            cmbFlare.SelectedIndexChanged, cmbFlareDepth.SelectedIndexChanged, cmbGodetHeight.SelectedIndexChanged, cmbGodetWidth.SelectedIndexChanged, cmbHem.SelectedIndexChanged, cmbHipDepth.SelectedIndexChanged,
            cmbHipEase.SelectedIndexChanged, cmbKickPleat.SelectedIndexChanged, cmbLPocketHeight.SelectedIndexChanged, cmbLPocketWidth.SelectedIndexChanged, cmbLYokeDepth.SelectedIndexChanged, cmbLength.SelectedIndexChanged,
            cmbLowWaist.SelectedIndexChanged, cmbNumPleats.SelectedIndexChanged, cmbPktBag.SelectedIndexChanged, cmbPktDepth.SelectedIndexChanged, cmbPktOpen.SelectedIndexChanged, cmbPleatWidth.SelectedIndexChanged,
            cmbRuffleGathers.SelectedIndexChanged, cmbRuffleWidth.SelectedIndexChanged, cmbSeams.SelectedIndexChanged, cmbSkirtGathers.SelectedIndexChanged, cmbSsDrop.SelectedIndexChanged, cmbSsMove.SelectedIndexChanged,
            cmbStretch.SelectedIndexChanged, cmbTrainLength.SelectedIndexChanged, cmbWaistEase.SelectedIndexChanged, cmbWaistband.SelectedIndexChanged, cmbZipperType.SelectedIndexChanged,
            cmbPocket1.SelectedIndexChanged, cmbPocket2.SelectedIndexChanged, cmbPocket3.SelectedIndexChanged, cmbPocket4.SelectedIndexChanged, cmbPocket5.SelectedIndexChanged, cmbPocket6.SelectedIndexChanged, cmbPocket7.SelectedIndexChanged, cmbPocket8.SelectedIndexChanged, cmbPktWidth1.SelectedIndexChanged, cmbPktWidth2.SelectedIndexChanged, cmbPktWidth3.SelectedIndexChanged, cmbPktWidth4.SelectedIndexChanged, cmbPktWidth5.SelectedIndexChanged, cmbPktWidth6.SelectedIndexChanged, cmbPktWidth7.SelectedIndexChanged, cmbPktWidth8.SelectedIndexChanged, cmbPktHeight1.SelectedIndexChanged, cmbPktHeight2.SelectedIndexChanged, cmbPktHeight3.SelectedIndexChanged, cmbPktHeight4.SelectedIndexChanged, cmbPktHeight5.SelectedIndexChanged, cmbPktHeight6.SelectedIndexChanged, cmbPktHeight7.SelectedIndexChanged, cmbPktHeight8.SelectedIndexChanged
        ' Each listed combo passes itself to SetDesignerList. Changes made during setup are
        ' ignored by the bIsLoading check.
        If bIsLoading Then Return
        SetDesignerList(CType(sender, Control))
    End Sub

    ' The tabs, as frmEDresses' tabAll handler (first commit) takes them: the Pocket tab drafts the pocket
    ' (giComponentFlag 4), the others the style; each passes its group ("PocketTab", "DetailsTab" ...).
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        ' Substring(3) drops the first three characters of the page name. A page name shorter than
        ' three characters would throw, and any page other than tabPocket resets the flag to 1.
        If bIsLoading Then Return
        giComponentFlag = If(e.Page Is tabPocket, 4, 1)
        SetCollectionStyleOptions(e.Page.Name.Substring(3) & "Tab")
    End Sub

    Private Sub StyleOptions_Click(sender As Object, e As EventArgs) Handles optBWaistDarts1.Click, optBWaistDarts2.Click, optBWaistDarts3.Click, optClosure0.Click, optClosure1.Click, optClosure2.Click, optClosure3.Click, optClosure4.Click, optClosure5.Click, optClosure6.Click,
            optClosure7.Click, optClosure8.Click, optClosure9.Click, optClosure10.Click, optClosure21.Click, optClosure22.Click, optClosure23.Click, optFWaistDarts1.Click, optFWaistDarts2.Click, optFWaistDarts3.Click,
            optFlounce1.Click, optFlounce2.Click, optFlounce3.Click, optFlounce4.Click, optFlounce5.Click, optGodetStyle1.Click, optGodetStyle2.Click, optGodetStyle3.Click, optGores1.Click, optGores2.Click,
            optHem0.Click, optHem1.Click, optHem2.Click, optHem3.Click, optHem4.Click, optHem5.Click, optHem6.Click, optHem7.Click, optHem8.Click, optHem9.Click,
            optHemShape1.Click, optHemShape2.Click, optHemShape3.Click, optHemShape4.Click, optHemShape5.Click, optHemShape6.Click, optHemShape7.Click, optHemShape8.Click, optHemShape9.Click, optHemShape10.Click,
            optHemSweep1.Click, optHemSweep2.Click, optHemSweep3.Click, optInsetPleats1.Click, optInsetPleats2.Click, optLPocket0.Click, optLPocket1.Click, optLPocket2.Click, optLPocket3.Click, optLPocket4.Click,
            optLPocket5.Click, optLPocket6.Click, optLPocket7.Click, optLPocket8.Click, optLPocket9.Click, optLPocket10.Click, optLPocket11.Click, optPanelStyle1.Click, optPanelStyle2.Click, optPanelStyle3.Click,
            optSkirtLength1.Click, optSkirtLength2.Click, optSkirtLength3.Click, optSkirtLength4.Click, optSkirtLength5.Click, optSkirtYoke1.Click, optSkirtYoke2.Click, optSkirtYoke3.Click, optSkirtYoke4.Click, optSkirtYoke5.Click,
            optSkirtYoke6.Click, optSkirtYoke7.Click, optTiers1.Click, optTiers2.Click, optTiers3.Click, optTrain0.Click, optTrain1.Click, optTrain2.Click, optTrainHem1.Click, optTrainHem2.Click,
            optTrainHem3.Click, optTrainWaist1.Click, optTrainWaist2.Click, optTrainWaist3.Click, optWaist1.Click, optWaist2.Click, optWaist3.Click, optWaist4.Click, optWaist5.Click, optWaist6.Click,
            optWaist7.Click, optWaist8.Click, optWaist9.Click, optWaist10.Click, optWaist11.Click, optWrapShape1.Click, optWrapShape2.Click, optWrapShape3.Click, optWrapShape4.Click, optWrapShape5.Click,
            optWrapShape6.Click, chkBKickPleat.CheckedChanged, chkBeltLoops.CheckedChanged, chkCbBoxPleat.CheckedChanged, chkCfBoxPleat.CheckedChanged, chkFKickPleat.CheckedChanged, chkSFPleat.CheckedChanged
        ' The senders mix option Click events with checkbox CheckedChanged events. CheckedChanged
        ' also fires when code sets Checked, so the bIsLoading check matters for those during
        ' setup.
        If bIsLoading Then Return
        ' Every sender in Handles must be a CheckEdit, or this cast throws InvalidCastException.
        SetDesignerOption(CType(sender, DevExpress.XtraEditors.CheckEdit))
    End Sub

End Class
