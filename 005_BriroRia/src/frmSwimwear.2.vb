' Drives the classic swimwear pattern form: the load handler sets skin, global flags, the three
' CAD views and garment type 12, then fills list, combos and symbol files before applying the
' "Style" options. Style option clicks copy each CheckEdit's Tag and Text into udtStyle and
' udtStyleText and pass a key to SetSwimwearStyleOptions or SetStyleOptions. Combo and spin edits
' write into udtSetting and then call EnableSettingsByStyle. The shared bIsLoading flag keeps
' those handlers idle during setup, and the Finally block clears it together with gbLoadStyle and
' gbHideForm.
#Region "Option Statements"
Option Explicit On
Option Strict On
#End Region

Partial Public Class frmSwimwear
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Setup runs only when gbHideForm is False, while the reminder check, zoom requests and
    ''' overlay button update run either way. Finally clears gbLoadStyle, gbHideForm and bIsLoading
    ''' whether or not setup threw, so a failed load leaves no flag set and later edits are
    ''' processed.
    ''' </summary>
    Private Sub frmSwimwear_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If gbHideForm = False Then
                'this flag will stop combo boxes from processing changes during the load routine
                bIsLoading = True

                ' The skin is applied before any controls are filled, and InterfaceStyle is forced
                ' to 0 on every visible load.
                LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
                udtGlobal.InterfaceStyle = 0

                'set form and help file flags
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name

                'set text
                Me.Text = "Swimwear - Classic"

                'initialize CAD components
                gActiveCAD = CAD1
                ' The views are stored in globals so code outside this form can reach them; CAD1
                ' becomes the active view.
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3

                'initialize global variable
                giGarmentType = 12

                'defaults and style structures
                udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)

                'set default flags
                giComponentFlag = 1

                'load listboxes
                LoadMainStylesListBox(udtStyle.sGarmentType)

                ' Only when gbLoadStyle is False are the structures reset and the fit and design
                ' default records read; otherwise the structures keep their current contents when
                ' the combos are filled.
                If gbLoadStyle = False Then
                    'set default garment type
                    udtDefault.GarmentType = 12

                    'reset structures
                    ResetStructures()

                    'load databases
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    ' Both records are read for the same garment type 12 set just above, and they
                    ' are read after ResetStructures.
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                End If

                'Load combo boxes
                LoadSwimwearComboBoxes()

                LoadDrawingSymbolFiles()

                ' The "Style" options are applied last, after the list, combos and drawing symbol
                ' files are loaded.
                Call SetSwimwearStyleOptions("Style")

                ' If(x, False, True) is the same as Not x, so the styleline group is hidden
                ' whenever gbToddlerChart is True.
                grpStyleline.Visible = If(gbToddlerChart, False, True)
            End If
            'if fit defaults record has not been set, launch reminder form
            If CheckforFitDefaultsRecord() = False And udtReminders.SetFitDefaults Then
                ' Because And is not short-circuiting, udtReminders.SetFitDefaults is read even
                ' when a fit record exists; reminder number 7 is set before Reminders(1) is
                ' called, and its result lands in iResponse, which is not read here.
                udtReminders.Reminder = 7
                iResponse = Reminders(1)
            End If

            ' Zoom is requested here and again in Finally, so the views are zoomed even if setup
            ' threw.
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)

            ' The caption and glyph show the action a click would take: hide when the overlay is
            ' shown, show when it is hidden.
            If udtGlobal.ShowSloper = False Then
                tbSloper.Caption = "Show Overlay"
                tbSloper.Glyph = My.Resources.ShowSloper
            ElseIf udtGlobal.ShowSloper Then
                tbSloper.Caption = "Hide Overlay"
                tbSloper.Glyph = My.Resources.HideSloper
            End If
        Catch ex As Exception
            ' Cursors are reset before GeneralError so the form and main window show the default
            ' cursor during the error report.
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default

            ' The current method name is taken by reflection and passed with the exception, so the
            ' report names this handler.
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        Finally
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default

            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)

            ' Clearing these flags here means a later Load sees default values unless a caller
            ' sets them again.
            gbLoadStyle = False
            gbHideForm = False

            bIsLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Each resize asks all three views to zoom to their extents again.
    ''' </summary>
    Private Sub frmSwimwear_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        CAD1.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub

    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        ' Lengths are collected from the selection only while gbSaveClickedFlag is set; other
        ' selections are ignored.
        If gbSaveClickedFlag Then
            GetSelectedLengths()
        End If
    End Sub

    Private Sub tabPatterns_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        Try
            ' The page's TabIndex, not its position in the tab control, picks the summary; a page
            ' with TabIndex 0 shows none.
            Dim index As Integer = e.Page.TabIndex

            If index > 0 Then
                DisplaySummaries(index)
            End If
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    Private Sub chkCircle1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCircle1.Click, optCircle2.Click, optCircle3.Click, optCircle4.Click
        ' The Tag of each option holds its numeric value and must convert with CInt; this handler
        ' alone calls SetStyleOptions rather than SetSwimwearStyleOptions.
        udtStyle.CircleType = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.CircleType = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("CircleType")
    End Sub

    ''' <summary>
    ''' Despite the name, these handlers are bound to Click, so they run only on user clicks, not on
    ''' checked-state changes made in code.
    ''' </summary>
    Private Sub optBodiceStyle1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBodiceStyle1.Click, optBodiceStyle2.Click, optBodiceStyle3.Click, optBodiceStyle4.Click
        udtStyle.BodiceStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.BodiceStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetSwimwearStyleOptions("BodiceStyle")
    End Sub

    Private Sub optFDarts(ByVal sender As Object, ByVal e As System.EventArgs) Handles optStyleline1.Click, optStyleline2.Click, optStyleline3.Click
        udtStyle.Styleline = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.Styleline = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetSwimwearStyleOptions("Styleline")
    End Sub

    ''' <summary>
    ''' For example, clicking an option whose Tag is 3 stores 3 in LeotardLegStyle and its caption
    ''' in the text structure.
    ''' </summary>
    Private Sub optLegCut1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optLegCut1.Click, optLegCut2.Click, optLegCut3.Click, optLegCut4.Click, optLegCut5.Click
        udtStyle.LeotardLegStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LeotardLegStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetSwimwearStyleOptions("LeotardLegStyle")
    End Sub

    ''' <summary>
    ''' The value goes to LStyle while the key passed on is "PantyStyle".
    ''' </summary>
    Private Sub PantyBtns_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optPanties1.Click, optPanties2.Click, optPanties3.Click, optPanties4.Click
        udtStyle.LStyle = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetSwimwearStyleOptions("PantyStyle")
    End Sub

    Private Sub cmbSeams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSeams.SelectedIndexChanged
        ' The empty-text check keeps CDbl from failing on a cleared combo; the seam value is
        ' stored without dividing by dUnits.
        If bIsLoading = False AndAlso cmbSeams.Text <> String.Empty Then
            udtSetting.SeamAll = CDbl(cmbSeams.Text)
            EnableSettingsByStyle("Seams")
        End If
    End Sub

    Private Sub cmbStrapWidth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStrapWidth.SelectedIndexChanged
        If bIsLoading = False Then
            ' The displayed value is divided by dUnits before storing, so with dUnits of 2 a
            ' choice of 3 stores 1.5.
            udtSetting.StrapWidth = CDbl(cmbStrapWidth.Text) / udtGlobal.dUnits
            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbCrotchWidth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCrotchWidth.SelectedIndexChanged
        If bIsLoading = False Then
            udtSetting.CrotchWidth = CDbl(cmbCrotchWidth.Text) / udtGlobal.dUnits
            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbFNeckDepth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFNeckDepth.SelectedIndexChanged
        If bIsLoading = False Then
            udtSetting.FNeckDepth = CDbl(cmbFNeckDepth.Text) / udtGlobal.dUnits
            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbBNeckDepth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBNeckDepth.SelectedIndexChanged
        If bIsLoading = False Then
            udtSetting.BNeckDepth = CDbl(cmbBNeckDepth.Text) / udtGlobal.dUnits
            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbStretch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStretch.SelectedIndexChanged
        If bIsLoading = False Then
            ' StretchType is the list position, so reordering the combo items changes the stored
            ' values; the text is kept for display.
            udtSetting.StretchType = cmbStretch.SelectedIndex
            udtStyleText.StretchFactor = cmbStretch.Text
            EnableSettingsByStyle("StretchType")
        End If
    End Sub

    Private Sub cmbRuffleWidth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRuffleWidth.SelectedIndexChanged
        If bIsLoading = False Then
            udtSetting.RuffleWidth = CDbl(cmbRuffleWidth.Text) / udtGlobal.dUnits
            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    'Panel boxes buttons
    Private Sub btnFArmReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFArmReset.Click
        ' Assigning Value in code does not raise Click, which the spin handlers listen to, so the
        ' settings are zeroed here directly.
        If bIsLoading = False Then
            udtSetting.FChestLevel = 0
            udtSetting.FChestWidth = 0

            seFArmUpDown.Value = 0
            seFArmLeftRight.Value = 0

            ' gbArmholeFlag is shared by front and back, so resetting one side clears it even if
            ' the other side still holds offsets.
            gbArmholeFlag = False

            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub btnBArmReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBArmReset.Click
        If bIsLoading = False Then
            udtSetting.BChestLevel = 0
            udtSetting.BChestWidth = 0

            seBArmUpDown.Value = 0
            seBArmLeftRight.Value = 0

            gbArmholeFlag = False

            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub seFArmUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles seFArmUpDown.Click
        If bIsLoading = False Then
            ' The spin value is read on Click and stored as entered, with no dUnits scaling.
            udtSetting.FChestLevel = Convert.ToDouble(seFArmUpDown.Value)
            gbArmholeFlag = True
            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub seFArmLeftRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles seFArmLeftRight.Click
        If bIsLoading = False Then
            udtSetting.FChestWidth = Convert.ToDouble(seFArmLeftRight.Value)
            gbArmholeFlag = True
            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub seBArmUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles seBArmUpDown.Click
        If bIsLoading = False Then
            udtSetting.BChestLevel = Convert.ToDouble(seBArmUpDown.Value)
            gbArmholeFlag = True
            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub seBArmLeftRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles seBArmLeftRight.Click
        If bIsLoading = False Then
            udtSetting.BChestWidth = Convert.ToDouble(seBArmLeftRight.Value)
            gbArmholeFlag = True
            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub btnFNeckReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFNeckReset.Click
        If bIsLoading = False Then
            udtSetting.FNeckHeight = 0
            udtSetting.FNeckWidth = 0

            seFNeckUpDown.Value = 0
            seFNeckLeftRight.Value = 0

            ' gbNeckFlag is likewise shared by both sides and set True again by any of the four
            ' neck spin handlers.
            gbNeckFlag = False

            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub btnBNeckReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBNeckReset.Click
        If bIsLoading = False Then
            udtSetting.BNeckHeight = 0
            udtSetting.BNeckWidth = 0

            seBNeckUpDown.Value = 0
            seBNeckLeftRight.Value = 0

            gbNeckFlag = False

            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub btnFNeckUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles seFNeckUpDown.Click
        If bIsLoading = False Then
            ' Height comes from the up/down editor and width from the left/right editor, matching
            ' what the reset buttons zero.
            udtSetting.FNeckHeight = Convert.ToDouble(seFNeckUpDown.Value)
            gbNeckFlag = True
            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub btnBNeckUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles seBNeckUpDown.Click
        If bIsLoading = False Then
            udtSetting.BNeckHeight = Convert.ToDouble(seBNeckUpDown.Value)
            gbNeckFlag = True
            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub btnFNeckLeftRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles seFNeckLeftRight.Click
        If bIsLoading = False Then
            udtSetting.FNeckWidth = Convert.ToDouble(seFNeckLeftRight.Value)
            gbNeckFlag = True
            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub btnBNeckLeftRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles seBNeckLeftRight.Click
        If bIsLoading = False Then
            udtSetting.BNeckWidth = Convert.ToDouble(seBNeckLeftRight.Value)
            gbNeckFlag = True
            EnableSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub ToolbarButtons(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbHome.ItemClick, tbDefaults.ItemClick, tbCharts.ItemClick, tbSloper.ItemClick, tbGuideSheet.ItemClick, tbEase.ItemClick, tbFullScreen.ItemClick, tbDecimal.ItemClick, tbZoomAll.ItemClick, tbZoomWin.ItemClick, tbSave.ItemClick, tbPrint.ItemClick, tbHelp.ItemClick
        ' Each toolbar item's Tag string tells GarmentToolbars which action to run, so a new
        ' button needs a Tag it recognizes.
        GarmentToolbars(CStr(e.Item.Tag))
    End Sub

    Private Sub lstMainStyles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMainStyles.Click
        If bIsLoading = False Then
            ' Pending messages are processed before the active view is hidden; it stays hidden
            ' while the style is rebuilt and is shown after the status bar is updated.
            Application.DoEvents()

            gActiveCAD.Visible = False

            udtStyleText.UStyle = lstMainStyles.Text

            ' The selected list text and udtStyle.UStyle go to GetMainStyleTag before
            ' SetStyleOptions("Style") runs.
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)

            SetStyleOptions("Style")
            'update top graphic to indicate when command is completed
            frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle

            gActiveCAD.Visible = True
        End If
    End Sub

    Private Sub chkSort_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkSort.ItemClick
        If Not bIsLoading Then
            ' The sort choice is stored globally and the list is refilled for the current garment
            ' type.
            gbSortAlphabet = chkSort.Checked
            LoadMainStylesListBox(udtStyle.sGarmentType)
        End If
    End Sub
End Class
