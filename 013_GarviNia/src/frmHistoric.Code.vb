' frmHistoric (the historic collections PMB01-PMB04, garment type 14): its Load, Resize, toolbar, style
' list and other lists' and options' handlers, as frmEDresses has them, with the historic routines:
' LoadPMB0nStylesListBox, LoadHistoricComboBoxes, SetHistoricStyleOptions (which drafts through
' UpdateHistoricStyle).
Partial Public Class frmHistoric
    ''' <summary>
    ''' As on the skirts form, this is True until Load's Finally clears it, so list and option
    ''' handlers return during setup.
    ''' </summary>
    Private bIsLoading As Boolean = True

    ''' <summary>
    ''' Load sets the shared drafting globals for garment type 14 and picks the style list loader by
    ''' collection. On a fresh open it resets and loads the defaults, then fills the combos and
    ''' symbols and drafts through SetHistoricStyleOptions("Style").
    ''' </summary>
    Private Sub frmHistoric_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If gbHideForm = False Then
                bIsLoading = True
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                udtGlobal.InterfaceStyle = 0
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3
                giComponentFlag = 1
                udtStyle.CollectionName = gsCollection
                udtStyle.IsCollectionStyle = True
                giGarmentType = 14
                ' The title is built from udtStyle.CollectionDescription, so that must already
                ' hold the chosen collection's text when the form loads.
                Me.Text = "Historic - " & udtStyle.CollectionDescription
                ' Only PMB01 to PMB04 have a loader. Any other collection name matches no Case,
                ' and no style list is loaded.
                Select Case udtStyle.CollectionName
                    Case "PMB01" : LoadPMB01StylesListBox()
                    Case "PMB02" : LoadPMB02StylesListBox()
                    Case "PMB03" : LoadPMB03StylesListBox()
                    Case "PMB04" : LoadPMB04StylesListBox()
                End Select
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = 14
                    ResetCollectionsStructures()
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    LoadShellDefaultsRecord()
                    ' Unlike the skirts form, only UStyle is set from the first main-list item. An
                    ' empty list leaves UStyle as it was.
                    If lstMainStyles.ItemCount > 0 Then udtStyleText.UStyle = lstMainStyles.GetItemText(0)
                End If
                ' The combos are filled while bIsLoading is True, so their handlers skip
                ' redrafting until setup ends.
                LoadHistoricComboBoxes()
                LoadCollectionsDrawingSymbols()
                SetHistoricStyleOptions("Style")
            End If
            ' The caption offers the opposite of the current overlay state: hidden gives "Show
            ' Overlay".
            If Not udtGlobal.ShowSloper Then
                tbSloper.Caption = "Show Overlay"
                tbSloper.Glyph = My.Resources.ShowSloper
            Else
                tbSloper.Caption = "Hide Overlay"
                tbSloper.Glyph = My.Resources.HideSloper
            End If
            frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
            frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        Catch ex As Exception
            ' Errors are reported under this method's name, and the Finally below still runs.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            ' The flags, cursors and zoom are reset in the Finally so that they hold after an
            ' error too, with bIsLoading cleared last.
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
    ''' Re-zooms all three canvases to fit whenever the form is resized.
    ''' </summary>
    Private Sub frmHistoric_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CAD1.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub

    ''' <summary>
    ''' One handler for the listed toolbar buttons, dispatched on the item's Tag. This form lists no
    ''' tbDecimal, so that button's clicks are not routed here.
    ''' </summary>
    Private Sub ToolbarButtons(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbHome.ItemClick, tbCharts.ItemClick, tbDefaults.ItemClick, tbGuideSheet.ItemClick, tbZoomAll.ItemClick, tbZoomWin.ItemClick, tbFullScreen.ItemClick, tbEase.ItemClick, tbSave.ItemClick, tbPrint.ItemClick, tbHelp.ItemClick, tbSloper.ItemClick
        GarmentToolbars(e.Item.Tag)
    End Sub

    ''' <summary>
    ''' Bound to Click. The active canvas is hidden while SetHistoricStyleOptions redrafts with the
    ''' new UStyle, then shown again.
    ''' </summary>
    Private Sub lstStyles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStyles.Click
        If bIsLoading Then Exit Sub
        Application.DoEvents()
        gActiveCAD.Visible = False
        udtStyleText.UStyle = lstStyles.Text
        SetHistoricStyleOptions("Style")
        frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
        gActiveCAD.Visible = True
    End Sub

    ' The designer's lists and options, which no first-commit handler carries: modDesignerControls sets the field each
    ' stands for, as the other designers' handlers (frmEDresses) set it, and redrafts.
    Private Sub SettingLists_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbArmhole.SelectedIndexChanged, cmbBLDartLength.SelectedIndexChanged, cmbBNeckDepth.SelectedIndexChanged, cmbBUDartLength.SelectedIndexChanged, cmbBodiceGathers.SelectedIndexChanged, cmbBodiceLength.SelectedIndexChanged,
            cmbBustCupAdj.SelectedIndexChanged, cmbButton.SelectedIndexChanged, cmbCbWaistDepth.SelectedIndexChanged, cmbCfLength.SelectedIndexChanged, cmbCfWaistDepth.SelectedIndexChanged, cmbChestEase.SelectedIndexChanged,
            cmbCollar.SelectedIndexChanged, cmbCrotchEase.SelectedIndexChanged, cmbDartOverride.SelectedIndexChanged, cmbDartPtHorz.SelectedIndexChanged, cmbDartPtVert.SelectedIndexChanged, cmbFLDartLength.SelectedIndexChanged,
            cmbFNeckDepth.SelectedIndexChanged, cmbFUDartLength.SelectedIndexChanged, cmbFacings.SelectedIndexChanged, cmbFlare.SelectedIndexChanged, cmbGodetHeight.SelectedIndexChanged, cmbGodetWidth.SelectedIndexChanged,
            cmbHem.SelectedIndexChanged, cmbHipEase.SelectedIndexChanged, cmbMiscCircum.SelectedIndexChanged, cmbMiscDepth.SelectedIndexChanged, cmbMiscHeight.SelectedIndexChanged, cmbMiscLength.SelectedIndexChanged,
            cmbMiscWidth.SelectedIndexChanged, cmbNeckWidth.SelectedIndexChanged, cmbRaiseWaist.SelectedIndexChanged, cmbRuffleGathers.SelectedIndexChanged, cmbRuffleWidth.SelectedIndexChanged, cmbSeams.SelectedIndexChanged,
            cmbShoulderHeight.SelectedIndexChanged, cmbShoulderLength.SelectedIndexChanged, cmbShoulderPoint.SelectedIndexChanged, cmbSkirtLength.SelectedIndexChanged, cmbSideArmPoint.SelectedIndexChanged, cmbSideHipPoint.SelectedIndexChanged, cmbSideWaistPoint.SelectedIndexChanged,
            cmbSkirtGathers.SelectedIndexChanged, cmbSleeveCapHeight.SelectedIndexChanged, cmbSleeveCuffLength.SelectedIndexChanged, cmbSleeveCuffWidth.SelectedIndexChanged, cmbSleeveElbowCir.SelectedIndexChanged, cmbSleeveElbowDepth.SelectedIndexChanged,
            cmbSleeveFlare.SelectedIndexChanged, cmbSleeveGathers.SelectedIndexChanged, cmbTorsoCirc.SelectedIndexChanged, cmbWaistEase.SelectedIndexChanged, cmbZipperType.SelectedIndexChanged
        ' Each listed combo passes itself to SetDesignerList once setup has finished.
        If bIsLoading Then Return
        SetDesignerList(CType(sender, Control))
    End Sub

    Private Sub StyleOptions_Click(sender As Object, e As EventArgs) Handles optBClosure0.Click, optBClosure1.Click, optBClosure2.Click, optBClosure3.Click, optBClosure5.Click, optBClosure16.Click, optBClosure20.Click, optClosure0.Click, optClosure1.Click, optClosure3.Click,
            optClosure15.Click, optClosure17.Click, optClosure18.Click, optFNeck1.Click, optFNeck2.Click, optFNeck3.Click, optFNeck5.Click, optFNeck6.Click, optFNeck28.Click, optFNeck37.Click,
            optFacing0.Click, optFacing1.Click, optFacing2.Click, optFacing3.Click, optHemSweep1.Click, optHemSweep2.Click, optHemSweep11.Click, optSleeveSeam7.Click, optSleeveSeam8.Click, optSleeveSeam9.Click,
            optTabs1.Click, optTabs2.Click, chkLacing.CheckedChanged
        ' The senders include chkLacing's CheckedChanged, which also fires when code sets it.
        ' Every sender must be a CheckEdit for the cast below.
        If bIsLoading Then Return
        SetDesignerOption(CType(sender, DevExpress.XtraEditors.CheckEdit))
    End Sub

    ''' <summary>
    ''' The sender matches at most one list, so one branch runs per click. It stores the picked
    ''' text, calls the matching Get*Tag, then redrafts with that list's group name ("SleeveStyle",
    ''' "SleeveCuffs" or "CollarStyle").
    ''' </summary>
    Private Sub ComponentLists_Click(sender As Object, e As EventArgs) Handles lstSleeveStyles.Click, lstSleeveCuffs.Click, lstCollarStyles.Click
        If bIsLoading Then Return
        If sender Is lstSleeveStyles Then udtStyleText.SleeveStyle = lstSleeveStyles.Text : GetSleeveTag() : SetHistoricStyleOptions("SleeveStyle")
        If sender Is lstSleeveCuffs Then udtStyleText.SleeveCuff = lstSleeveCuffs.Text : GetSleeveCuffTag() : SetHistoricStyleOptions("SleeveCuffs")
        If sender Is lstCollarStyles Then udtStyleText.CollarStyle = lstCollarStyles.Text : GetCollarTag() : SetHistoricStyleOptions("CollarStyle")
    End Sub

End Class
