''' <summary>
''' Sets up and drives the accessories garment design form, with CAD1 as the active canvas and CAD2
''' and CAD3 as the front and back drawing canvases. Load resets the pocket and flap choices unless
''' a saved style is being opened, fills the style list and combos, and applies the style options.
''' Size combos divide the shown value by udtGlobal.dUnits, store it in shared setting records, then
''' call EnableSettingsByStyle or SetStyleOptions to redraw. Most handlers return early while
''' bIsLoading is set, and only the Finally block of Load clears it, so filling controls during load
''' does not trigger recalculation.
''' </summary>
Public Class frmAccessories
    ''' <summary>
    ''' Starts True so that events raised while the form is built and while Load fills its controls
    ''' are ignored by the guarded handlers.
    ''' </summary>
    Private bIsLoading As Boolean = True

    Private Sub frmAccessories_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' When gbHideForm is set, the setup is skipped, but the Finally block still runs: it
            ' clears gbHideForm, gbLoadStyle and bIsLoading and zooms the canvases.
            If (gbHideForm) Then
                Return
            End If

            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            udtGlobal.InterfaceStyle = 0

            gsFormFlag = Me.Name
            gsHelpFlag = Me.Name
            Me.Text = "Accessories - Classic"

            ' Later drawing calls target gActiveCAD, so this must be set before any drawing below.
            gActiveCAD = CAD1

            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3

            ' Garment type 9 gives the type name that filters which styles are listed.
            giGarmentType = 9

            udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)
            giComponentFlag = 1

            ' Only a fresh open resets the selections, and each index 0 pairs with its "No Pocket"
            ' or "No Flap" text. Slots 1 to 4 and LPocket are pockets and slots 5 to 8 are flaps.
            If (gbLoadStyle = False) Then
                udtStyle.LPocket = 0
                udtStyle.Pocket1 = 0
                udtStyle.Pocket2 = 0
                udtStyle.Pocket3 = 0
                udtStyle.Pocket4 = 0
                udtStyle.Pocket5 = 0
                udtStyle.Pocket6 = 0
                udtStyle.Pocket7 = 0
                udtStyle.Pocket8 = 0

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

            ' The list must be filled before item 0 is read below, or the first style would come
            ' from a stale list.
            LoadMainStylesListBox(udtStyle.sGarmentType)
            ' A fresh open takes the first style of this library's own list.
            If (gbLoadStyle = False) Then
                udtStyleText.UStyle = lstMainStyles.GetItemText(0)
                GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            End If
            AccessoriesFactorySettings()
            LoadAccessoriesComboBoxes()

            gbArmholeFlag = False
            gbCrotchToolFlag = False
            LoadDrawingSymbolFiles()
            SetStyleOptions("Style")
            ' The And applies only to Pocket1, so a flap (Pocket5 > 0) is drawn even when no saved
            ' style was loaded. On a fresh open Pocket5 was just reset to 0, so nothing is drawn
            ' then. The pocket is drawn on CAD3, and gActiveCAD is then set back to CAD1 so later
            ' drawing goes to the main canvas.
            If (gbLoadStyle = True And udtStyle.Pocket1 > 0) Or (udtStyle.Pocket5 > 0) Then
                gActiveCAD = CAD3
                DrawPocket()
                gActiveCAD = CAD1
            End If
        Catch ex As Exception
            ' Reports the failing method's name together with the exception.
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default

            ' Each canvas is zoomed to fit after a delay of 50, both here and on every resize.
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)
            ' Clearing these shared flags means the next form opened starts fresh, whether or not
            ' Load succeeded.
            gbLoadStyle = False
            gbHideForm = False
            bIsLoading = False
        End Try
    End Sub
    Private Sub frmAccessories_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CAD1.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub

    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        ' Lengths are collected from the selection only while a save is in progress.
        If gbSaveClickedFlag Then
            GetSelectedLengths()
        End If
    End Sub

    Private Sub tabPatterns_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        Try
            ' The tab at index 0 shows no summary. Any later tab passes its index to
            ' DisplaySummaries.
            Dim iTab As Integer = e.Page.TabIndex
            Select Case iTab

                Case Is > 0
                    DisplaySummaries(iTab)

            End Select
        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

    Private Sub cmbSeams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeams.SelectedIndexChanged

        ' This handler has no bIsLoading guard, so it also runs while the form loads. The value is
        ' stored as shown, without dividing by dUnits. CDbl throws on text that is not a number.
        udtSetting.SeamAll = CDbl(cmbSeams.Text)

        EnableSettingsByStyle("Seams")
    End Sub
    Private Sub cmbLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLength.SelectedIndexChanged
        If bIsLoading Then
            Exit Sub
        End If

        ' The shown value is turned into internal units. For example, text "10" with dUnits 2
        ' stores 5.
        udtAccess.Length = CDbl(cmbLength.Text) / udtGlobal.dUnits
        EnableSettingsByStyle("")

    End Sub
    Private Sub cmbHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHeight.SelectedIndexChanged
        If bIsLoading Then
            Exit Sub
        End If

        udtAccess.Height = CDbl(cmbHeight.Text) / udtGlobal.dUnits

        EnableSettingsByStyle("")

    End Sub
    Private Sub cmbDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDepth.SelectedIndexChanged
        If bIsLoading Then
            Exit Sub
        End If

        udtAccess.Depth = CDbl(cmbDepth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle("")

    End Sub

    Private Sub cmbWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWidth.SelectedIndexChanged
        If bIsLoading Then
            Exit Sub
        End If
        udtAccess.Width = CDbl(cmbWidth.Text) / udtGlobal.dUnits
        EnableSettingsByStyle("")

    End Sub
    Private Sub cmbDiameter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDiameter.SelectedIndexChanged
        If bIsLoading Then
            Exit Sub
        End If
        udtAccess.Diameter = CDbl(cmbDiameter.Text) / udtGlobal.dUnits
        EnableSettingsByStyle("")

    End Sub
    Private Sub cmbCircum_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCircum.SelectedIndexChanged
        If bIsLoading Then
            Exit Sub
        End If
        udtAccess.Circum = CDbl(cmbCircum.Text) / udtGlobal.dUnits
        EnableSettingsByStyle("")

    End Sub

    Private Sub cmbPocket1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPocket1.SelectedIndexChanged
        Dim sStyle As String = ""
        Dim dHeight As Double = 0R
        Dim dWidth As Double = 0R

        If (bIsLoading) Then
            Exit Sub
        End If

        ' The sender's Tag picks the slot in the cmbPocketHeight and cmbPocketWidth arrays. Slot 1
        ' belongs to the pocket and slot 5 to the flap.
        Dim iInt As Integer = CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)
        ' The selected index is the style code. Index 0 (no pocket) disables the size combos.
        udtStyle.Pocket1 = Me.cmbPocket1.SelectedIndex
        udtStyleText.Pocket1 = Me.cmbPocket1.Text

        Select Case udtStyle.Pocket1
            Case 0
                Me.cmbPktHeight1.Enabled = False
                Me.cmbPktWidth1.Enabled = False

            Case Else
                Me.cmbPktHeight1.Enabled = True
                Me.cmbPktWidth1.Enabled = True
        End Select

        ' sStyle stays empty unless the Tag is 1, so the default-size lookup then gets an empty
        ' style name.
        If iInt = 1 Then
            sStyle = Me.cmbPocket1.Text
        End If
        GetDefaultPocketSizes(sStyle, dHeight, dWidth)

        ' Defaults are kept in internal units and shown multiplied by dUnits and rounded. For
        ' example, a height of 5 with dUnits 2 shows RoundNum(10).
        udtSetting.UPocketHeight = dHeight : udtSetting.UPocketWidth = dWidth
        cmbPocketHeight(iInt).Text = RoundNum(dHeight * udtGlobal.dUnits).ToString
        cmbPocketWidth(iInt).Text = RoundNum(dWidth * udtGlobal.dUnits).ToString

        ' Both the pocket and flap sizes are re-read from the displayed text, so PktHeight1/5 and
        ' PktWidth1/5 stay in step whichever combo changed. Because the text was rounded, the
        ' stored values can differ slightly from the raw defaults.
        udtSetting.PktHeight1 = CDbl(cmbPocketHeight(1).Text) / udtGlobal.dUnits
        udtSetting.PktHeight5 = CDbl(cmbPocketHeight(5).Text) / udtGlobal.dUnits
        udtSetting.PktWidth1 = CDbl(cmbPocketWidth(1).Text) / udtGlobal.dUnits
        udtSetting.PktWidth5 = CDbl(cmbPocketWidth(5).Text) / udtGlobal.dUnits

        ' Component flag 4 is set before SetStyleOptions rebuilds the style.
        giComponentFlag = 4
        SetStyleOptions("")
    End Sub
    ''' <summary>
    ''' Works like the pocket handler, but for the flap combo (Tag 5). It uses the flap defaults and
    ''' writes UFLapHeight and UFlapWidth.
    ''' </summary>
    Private Sub cmbFlap1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPocket5.SelectedIndexChanged
        Dim sStyle As String = ""
        Dim dHeight As Double = 0R
        Dim dWidth As Double = 0R

        If (bIsLoading) Then
            Exit Sub
        End If

        Dim iInt As Integer = CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)
        udtStyle.Pocket5 = Me.cmbPocket5.SelectedIndex

        udtStyleText.Pocket5 = Me.cmbPocket5.Text

        Select Case udtStyle.Pocket5
            Case 0
                Me.cmbPktHeight5.Enabled = False
                Me.cmbPktWidth5.Enabled = False

            Case Else
                Me.cmbPktHeight5.Enabled = True
                Me.cmbPktWidth5.Enabled = True
        End Select


        If iInt = 5 Then
            sStyle = Me.cmbPocket5.Text
        End If

        GetDefaultFlapSizes(sStyle, dHeight, dWidth)

        udtSetting.UFLapHeight = dHeight : udtSetting.UFlapWidth = dWidth
        cmbPocketHeight(iInt).Text = RoundNum(dHeight * udtGlobal.dUnits).ToString
        cmbPocketWidth(iInt).Text = RoundNum(dWidth * udtGlobal.dUnits).ToString

        udtSetting.PktHeight1 = CDbl(cmbPocketHeight(1).Text) / udtGlobal.dUnits
        udtSetting.PktHeight5 = CDbl(cmbPocketHeight(5).Text) / udtGlobal.dUnits
        udtSetting.PktWidth1 = CDbl(cmbPocketWidth(1).Text) / udtGlobal.dUnits
        udtSetting.PktWidth5 = CDbl(cmbPocketWidth(5).Text) / udtGlobal.dUnits

        giComponentFlag = 4
        SetStyleOptions("")
    End Sub

    Private Sub cmbPktHeight(sender As Object, e As EventArgs) Handles cmbPktHeight1.SelectedIndexChanged
        If (bIsLoading) Then
            Exit Sub
        End If

        Dim iInt As Integer = CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)

        ' A size edit only refreshes the enabled settings through EnableSettingsByStyle, while a
        ' type change calls SetStyleOptions.
        udtSetting.UPocketHeight = CDbl(cmbPocketHeight(iInt).Text) / udtGlobal.dUnits

        udtSetting.PktHeight1 = CDbl(cmbPocketHeight(1).Text) / udtGlobal.dUnits
        udtSetting.PktWidth1 = CDbl(cmbPocketWidth(1).Text) / udtGlobal.dUnits

        giComponentFlag = 4
        EnableSettingsByStyle("")

    End Sub
    Private Sub cmbFlapHeight(sender As Object, e As EventArgs) Handles cmbPktHeight5.SelectedIndexChanged
        If (bIsLoading) Then
            Exit Sub
        End If

        Dim iInt As Integer = CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)

        ' The value is read from the slot picked by the Tag. Then only the flap pair (slot 5) is
        ' refreshed.
        udtSetting.UFLapHeight = CDbl(cmbPocketHeight(iInt).Text) / udtGlobal.dUnits

        udtSetting.PktHeight5 = CDbl(cmbPocketHeight(5).Text) / udtGlobal.dUnits
        udtSetting.PktWidth5 = CDbl(cmbPocketWidth(5).Text) / udtGlobal.dUnits

        giComponentFlag = 4
        EnableSettingsByStyle("")
    End Sub
    Private Sub cmbPktWidth(sender As Object, e As EventArgs) Handles cmbPktWidth1.SelectedIndexChanged
        If (bIsLoading) Then
            Exit Sub
        End If
        Dim iInt As Integer = CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)

        ' Same pattern as the height handler: the value comes from the Tag's slot, and the pocket
        ' pair (slot 1) is re-read.
        udtSetting.UPocketWidth = CDbl(cmbPocketWidth(iInt).Text) / udtGlobal.dUnits

        udtSetting.PktHeight1 = CDbl(cmbPocketHeight(1).Text) / udtGlobal.dUnits
        udtSetting.PktWidth1 = CDbl(cmbPocketWidth(1).Text) / udtGlobal.dUnits

        giComponentFlag = 4
        EnableSettingsByStyle("")
    End Sub
    Private Sub cmbFlapWidth(sender As Object, e As EventArgs) Handles cmbPktWidth5.SelectedIndexChanged
        If (bIsLoading) Then
            Exit Sub
        End If
        Dim iInt As Integer = CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)

        ' The flap width comes from the Tag's slot, and the flap pair (slot 5) is refreshed.
        udtSetting.UFlapWidth = CDbl(cmbPocketWidth(iInt).Text) / udtGlobal.dUnits

        udtSetting.PktHeight5 = CDbl(cmbPocketHeight(5).Text) / udtGlobal.dUnits
        udtSetting.PktWidth5 = CDbl(cmbPocketWidth(5).Text) / udtGlobal.dUnits

        giComponentFlag = 4
        EnableSettingsByStyle("")
    End Sub
    ''' <summary>
    ''' A single handler serves every toolbar button. The clicked item's Tag string tells
    ''' GarmentToolbars which action to run.
    ''' </summary>
    Private Sub ToolbarButtons(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbHome.ItemClick, tbCharts.ItemClick, tbDefaults.ItemClick, tbGuideSheet.ItemClick, tbZoomAll.ItemClick,
         tbZoomWin.ItemClick, tbFullScreen.ItemClick, tbDecimal.ItemClick, tbEase.ItemClick, tbSloper.ItemClick, tbSave.ItemClick, tbPrint.ItemClick, tbHelp.ItemClick
        GarmentToolbars(CStr(e.Item.Tag))
    End Sub
    ''' <summary>
    ''' Wired to Click rather than a selection-change event, so it runs on every click, even on the
    ''' item already selected.
    ''' </summary>
    Private Sub lstMainStyles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstMainStyles.Click
        If (bIsLoading) Then
            Return
        End If
        ' Pending messages are processed first. The active canvas is then hidden while
        ' SetStyleOptions rebuilds the style and shown again afterwards.
        Application.DoEvents()
        gActiveCAD.Visible = False
        udtStyleText.UStyle = lstMainStyles.Text
        GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
        SetStyleOptions("Style")
        frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
        gActiveCAD.Visible = True
    End Sub
    Private Sub chkSort_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkSort.ItemClick
        If (bIsLoading) Then
            Return
        End If
        ' The sort choice is stored globally before the list is reloaded, so the reload uses the
        ' new order.
        gbSortAlphabet = chkSort.Checked
        LoadMainStylesListBox(udtStyle.sGarmentType)
    End Sub
End Class
