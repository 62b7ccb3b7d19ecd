' Event handlers that turn this garment form's controls into pattern settings and style choices,
' then ask the form to rebuild. Numeric combos parse their text, divide it by udtGlobal.dUnits,
' store it in udtSetting and call EnableCollectionsSettingsByStyle. List boxes and option buttons
' record the picked text or Tag in udtStyleText or udtStyle, often look up a matching tag, and
' call SetCollectionStyleOptions with the name of the area that changed. Most handlers return at
' once while bIsLoading is True, so filling controls in code does not write back into the
' settings. The sleeve-cap buttons also share gbCapEase and read gdCapDiff after the rebuild.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars

Partial Public Class frmEthnic
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The combo shows the value in display units; dividing by udtGlobal.dUnits stores it in the
    ''' unit udtSetting keeps, so text 3 with a divisor of 2 stores 1.5. CDbl throws on text that is
    ''' not a number.
    ''' </summary>
    Private Sub cmbSleeveElbowDepth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbSleeveElbowDepth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        udtSetting.SleeveElbowDepth = CDbl(cmbSleeveElbowDepth.Text) / udtGlobal.dUnits
        ' Passes an empty tag, unlike the sleeve length, stretch and pocket handlers, which pass a
        ' name for the setting they changed.
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbSleeveFlare_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbSleeveFlare.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        udtSetting.SleeveFlare = CDbl(cmbSleeveFlare.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbSleeveGathers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbSleeveGathers.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        udtSetting.SleeveGathers = CDbl(cmbSleeveGathers.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbSleeveHemWidth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbSleeveHemWidth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        udtSetting.SleeveHemWidth = CDbl(cmbSleeveHemWidth.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbSleeveLength_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbSleeveLength.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        udtSetting.SleeveLength = CDbl(cmbSleeveLength.Text) / udtGlobal.dUnits
        ' Passes "SleeveLength" rather than an empty tag, so the rebuild is told which setting
        ' moved.
        EnableCollectionsSettingsByStyle("SleeveLength")
    End Sub

    ''' <summary>
    ''' After the rebuild, lblCapEase shows gdCapDiff rounded by RoundNum, and a zero value is shown
    ''' rather than blanked as the cap buttons do.
    ''' </summary>
    Private Sub cmbSleeveHem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbSleeveHem.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtSetting.SleeveHemCir = CDbl(cmbSleeveHem.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

        lblCapEase.Text = RoundNum(gdCapDiff).ToString
    End Sub

    Private Sub cmbBYokeDepth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbBYokeDepth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        udtSetting.BYokeDepth = CDbl(cmbBYokeDepth.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbYokeGathers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbYokeGathers.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        udtSetting.YokeGathers = CDbl(cmbYokeGathers.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' Lowers the sleeve-cap ease one 0.1 step and rebuilds. The button is disabled at -0.5, and Up
    ''' is enabled again once ease drops below 0.5.
    ''' </summary>
    Private Sub cmdCapDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCapDown.Click
        udtSetting.SleeveCapEase = udtSetting.SleeveCapEase - 0.1
        ' Snaps values inside the band (-0.1, 0.1) to exactly 0 and clears the drop and increment
        ' values as well. Stepping 0.3 down three times in Double leaves about -2.8E-17 instead of
        ' 0, and this band turns that into a clean 0.
        If udtSetting.SleeveCapEase < 0.1 And udtSetting.SleeveCapEase > -0.1 Then
            udtSetting.SleeveCapEase = 0
            gdBicepArmDrop = 0
            gdCapIncrement = 0
        End If
        ' Exact equality is the only test that disables Down, so the limit is hit only when
        ' repeated steps land exactly on -0.5.
        If udtSetting.SleeveCapEase = -0.5 Then cmdCapDown.Enabled = False
        If udtSetting.SleeveCapEase < 0.5 Then cmdCapUp.Enabled = True

        ' gbCapEase is True only for the length of this one rebuild call, so the rebuild can tell
        ' the change came from the cap buttons. Other handlers rebuild with it False.
        gbCapEase = True
        EnableCollectionsSettingsByStyle("")
        gbCapEase = False
        ' gdCapDiff is read after the rebuild, which sets it. Zero clears the label instead of
        ' showing 0.
        If gdCapDiff = 0 Then
            lblCapEase.Text = String.Empty
        Else
            lblCapEase.Text = gdCapDiff.ToString
        End If
    End Sub

    ''' <summary>
    ''' Resets ease, bicep drop and cap increment to 0 and re-enables both step buttons, then
    ''' rebuilds with gbCapEase set, as the step buttons do.
    ''' </summary>
    Private Sub cmdCapReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCapReset.Click
        udtSetting.SleeveCapEase = 0
        gdBicepArmDrop = 0
        gdCapIncrement = 0
        cmdCapDown.Enabled = True
        cmdCapUp.Enabled = True
        gbCapEase = True
        EnableCollectionsSettingsByStyle("")
        gbCapEase = False
        If gdCapDiff = 0 Then
            lblCapEase.Text = String.Empty
        Else
            lblCapEase.Text = gdCapDiff.ToString
        End If
    End Sub

    ''' <summary>
    ''' Mirror of cmdCapDown: raises ease one 0.1 step, snaps near-zero values to 0, disables Up at
    ''' exactly 0.5 and enables Down once ease is above -0.5.
    ''' </summary>
    Private Sub cmdCapUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCapUp.Click
        udtSetting.SleeveCapEase = udtSetting.SleeveCapEase + 0.1
        If udtSetting.SleeveCapEase < 0.1 And udtSetting.SleeveCapEase > -0.1 Then
            udtSetting.SleeveCapEase = 0
            gdBicepArmDrop = 0
            gdCapIncrement = 0
        End If
        If udtSetting.SleeveCapEase = 0.5 Then cmdCapUp.Enabled = False
        If udtSetting.SleeveCapEase > -0.5 Then cmdCapDown.Enabled = True

        gbCapEase = True
        EnableCollectionsSettingsByStyle("")
        gbCapEase = False
        If gdCapDiff = 0 Then
            lblCapEase.Text = String.Empty
        Else
            lblCapEase.Text = gdCapDiff.ToString
        End If
    End Sub

    Private Sub cmbBTorsoDartPosition_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbBTorsoDartPos.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        udtSetting.BTorsoDartPosition = CDbl(cmbBTorsoDartPos.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' The pocket opening, depth and bag handlers have no bIsLoading check, so they also write to
    ''' udtSetting and rebuild when their combos are filled in code.
    ''' </summary>
    Private Sub cmbPktOpen_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPktOpen.SelectedIndexChanged
        udtSetting.PktOpen = CDbl(cmbPktOpen.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbPktDepth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPktDepth.SelectedIndexChanged
        udtSetting.PktDepth = CDbl(cmbPktDepth.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbPktBag_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPktBag.SelectedIndexChanged
        udtSetting.BagDepth = CDbl(cmbPktBag.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' The collar band combos and checkbox have no Handles clause here, so these three methods run
    ''' only if they are wired to events elsewhere.
    ''' </summary>
    Private Sub cmbCollarBandWidth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsLoading = True Then Exit Sub

        udtSetting.CollarBandWidth = CDbl(cmbCollarBandWidth.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbCollarBandHeight_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsLoading = True Then Exit Sub

        udtSetting.CollarBandHeight = CDbl(cmbCollarBandHeight.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' Stores the checkbox state in udtStyle and enables the width and height combos only while a
    ''' collar band is chosen, then refreshes the style options.
    ''' </summary>
    Private Sub chkCollarBand_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsLoading = True Then Exit Sub

        udtStyle.CollarBand = CBool(chkCollarBand.Checked)
        cmbCollarBandWidth.Enabled = udtStyle.CollarBand
        cmbCollarBandHeight.Enabled = udtStyle.CollarBand
        SetCollectionStyleOptions("")
    End Sub

    ''' <summary>
    ''' Despite its name, this runs for cmbBustCupAdj and sets BustCupAdj.
    ''' </summary>
    Private Sub cmbBraSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbBustCupAdj.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        udtSetting.BustCupAdj = CDbl(cmbBustCupAdj.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' Stores the list position rather than a parsed number as StretchType, and keeps the shown
    ''' text as the stretch factor label, so the order of cmbStretch items must match the values
    ''' StretchType expects.
    ''' </summary>
    Private Sub cmbStretch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbStretch.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        udtSetting.StretchType = cmbStretch.SelectedIndex
        udtStyleText.StretchFactor = cmbStretch.Text
        EnableCollectionsSettingsByStyle("StretchType")
    End Sub

    Private Sub cmbSideDartPos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbSideDartPos.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        udtSetting.SideDartPos = CDbl(cmbSideDartPos.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' Shared by height combos 1 to 4. All of them write the single UPocketHeight value and rebuild
    ''' with the "PktSize" tag.
    ''' </summary>
    Private Sub cmbPktHeight(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbPktHeight1.SelectedIndexChanged,
                cmbPktHeight2.SelectedIndexChanged,
                cmbPktHeight3.SelectedIndexChanged,
                cmbPktHeight4.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        ' The index comes from the sender's Tag and is used to read cmbPocketHeight, so each
        ' combo's Tag must be its position in that array. A blank or non-numeric Tag makes CInt
        ' throw.
        Dim iIndex As Integer = CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)
        udtSetting.UPocketHeight = CDbl(cmbPocketHeight(iIndex).Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("PktSize")
    End Sub

    ''' <summary>
    ''' Height combos 5 to 8 read the same cmbPocketHeight array by Tag but set the flap height and
    ''' pass "FlapSize".
    ''' </summary>
    Private Sub cmbFlapHeight(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbPktHeight8.SelectedIndexChanged,
                cmbPktHeight7.SelectedIndexChanged,
                cmbPktHeight6.SelectedIndexChanged,
                cmbPktHeight5.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        Dim iIndex As Integer = CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)
        udtSetting.UFLapHeight = CDbl(cmbPocketHeight(iIndex).Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("FlapSize")
    End Sub

    ''' <summary>
    ''' Width combos 1 to 4 set the pocket width from cmbPocketWidth by Tag and pass "PktSize",
    ''' matching the height handler.
    ''' </summary>
    Private Sub cmbPktWidth(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbPktWidth1.SelectedIndexChanged,
                cmbPktWidth2.SelectedIndexChanged,
                cmbPktWidth3.SelectedIndexChanged,
                cmbPktWidth4.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        Dim iIndex As Integer = CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)
        udtSetting.UPocketWidth = CDbl(cmbPocketWidth(iIndex).Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("PktSize")
    End Sub

    ''' <summary>
    ''' Width combos 5 to 8 set the flap width from cmbPocketWidth by Tag and pass "FlapSize".
    ''' </summary>
    Private Sub cmbFlapWidth(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbPktWidth8.SelectedIndexChanged,
                cmbPktWidth7.SelectedIndexChanged,
                cmbPktWidth5.SelectedIndexChanged,
                cmbPktWidth6.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        Dim iIndex As Integer = CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)
        udtSetting.UFlapWidth = CDbl(cmbPocketWidth(iIndex).Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("FlapSize")
    End Sub

    ''' <summary>
    ''' Stores the list position as ZipperType and calls EnableSettingsByStyle rather than
    ''' EnableCollectionsSettingsByStyle, which the other setting handlers here use.
    ''' </summary>
    Private Sub cmbZipperType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbZipperType.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtSetting.ZipperType = cmbZipperType.SelectedIndex
        EnableSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' Zeroes both front armhole offsets in udtSetting and in the spin edits, and clears
    ''' gbArmholeFlag, before rebuilding. The spin handlers listen to Click, so setting Value here
    ''' does not run them.
    ''' </summary>
    Private Sub btnFArmReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnFArmReset.Click
        If bIsLoading Then Exit Sub

        udtSetting.FChestLevel = 0
        udtSetting.FChestWidth = 0
        seFArmUpDown.Value = 0
        seFArmLeftRight.Value = 0
        gbArmholeFlag = False
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub btnBArmReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnBArmReset.Click
        If bIsLoading Then Exit Sub

        udtSetting.BChestLevel = 0
        udtSetting.BChestWidth = 0
        seBArmUpDown.Value = 0
        seBArmLeftRight.Value = 0
        gbArmholeFlag = False
        EnableCollectionsSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' Spin edit values are stored as they are, without dividing by udtGlobal.dUnits. gbArmholeFlag
    ''' is set so the rebuild knows an armhole offset is in use.
    ''' </summary>
    Private Sub seFArmUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles seFArmUpDown.Click
        If bIsLoading = True Then Exit Sub

        udtSetting.FChestLevel = CDbl(seFArmUpDown.Value)
        gbArmholeFlag = True
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub seFArmLeftRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles seFArmLeftRight.Click
        If bIsLoading Then Exit Sub

        udtSetting.FChestWidth = CDbl(seFArmLeftRight.Value)
        gbArmholeFlag = True
        EnableCollectionsSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' The back armhole spins follow the same pattern as the front ones and share the same
    ''' gbArmholeFlag.
    ''' </summary>
    Private Sub seBArmUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles seBArmUpDown.Click
        If bIsLoading = True Then Exit Sub

        udtSetting.BChestLevel = CDbl(seBArmUpDown.Value)
        gbArmholeFlag = True
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub seBArmLeftRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles seBArmLeftRight.Click
        If bIsLoading Then Exit Sub

        udtSetting.BChestWidth = CDbl(seBArmLeftRight.Value)
        gbArmholeFlag = True
        EnableCollectionsSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' Neck reset works like the armhole reset: both front neck offsets and spins go to 0 and
    ''' gbNeckFlag is cleared. The front and back resets share this one flag.
    ''' </summary>
    Private Sub btnFNeckReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnFNeckReset.Click
        If bIsLoading Then Exit Sub

        udtSetting.FNeckHeight = 0
        udtSetting.FNeckWidth = 0
        seFNeckUpDown.Value = 0
        seFNeckLeftRight.Value = 0
        gbNeckFlag = False
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub btnBNeckReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnBNeckReset.Click
        If bIsLoading Then Exit Sub

        udtSetting.BNeckHeight = 0
        udtSetting.BNeckWidth = 0
        seBNeckUpDown.Value = 0
        seBNeckLeftRight.Value = 0
        gbNeckFlag = False
        EnableCollectionsSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' Despite the button-style name, this handles the seFNeckUpDown spin edit. Its value is stored
    ''' unscaled and gbNeckFlag is set before the rebuild.
    ''' </summary>
    Private Sub btnFNeckUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles seFNeckUpDown.Click
        If bIsLoading = True Then Exit Sub

        udtSetting.FNeckHeight = CDbl(seFNeckUpDown.Value)
        gbNeckFlag = True
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub btnBNeckUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles seBNeckUpDown.Click
        If bIsLoading = True Then Exit Sub

        udtSetting.BNeckHeight = CDbl(seBNeckUpDown.Value)
        gbNeckFlag = True
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub btnFNeckLeftRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles seFNeckLeftRight.Click
        If bIsLoading Then Exit Sub

        udtSetting.FNeckWidth = CDbl(seFNeckLeftRight.Value)
        gbNeckFlag = True
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub btnBNeckLeftRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles seBNeckLeftRight.Click
        If bIsLoading Then Exit Sub
        udtSetting.BNeckWidth = CDbl(seBNeckLeftRight.Value)
        gbNeckFlag = True
        EnableCollectionsSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' Each toolbar item's Tag, taken as a string, picks the action that GarmentToolbars runs, so
    ''' all thirteen items share this one handler.
    ''' </summary>
    Private Sub ToolbarButtons(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles tbHome.ItemClick, tbCharts.ItemClick, tbDefaults.ItemClick, tbGuideSheet.ItemClick, tbSloper.ItemClick,
                tbZoomAll.ItemClick, tbZoomWin.ItemClick, tbFullScreen.ItemClick, tbDecimal.ItemClick, tbEase.ItemClick,
                tbSave.ItemClick, tbPrint.ItemClick, tbHelp.ItemClick
        GarmentToolbars(CStr(e.Item.Tag))
    End Sub

    ''' <summary>
    ''' Runs on Click, not on selection change. The drawing in gActiveCAD is hidden while the style
    ''' options are rebuilt and the preview image is replaced, then shown again.
    ''' </summary>
    Private Sub lstStyles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lstStyles.Click
        If bIsLoading = True Then Exit Sub

        ' Lets pending window messages run before the drawing is hidden and rebuilt.
        Application.DoEvents()
        gActiveCAD.Visible = False

        udtStyleText.UStyle = lstStyles.Text
        SetCollectionStyleOptions("Style")

        picFront.Image = Nothing
        ' The image name is the style text with spaces replaced by underscores, so a style shown
        ' as "Flared Top" loads Flared_Top.png from the collection's folder.
        udtStyle.StylePic = Replace(udtStyleText.UStyle, " ", "_")
        GetCollectionsFilePath(udtStyle.CollectionName, sImagePath)
        sImageName = sImagePath & udtStyle.StylePic & ".png"
        ' If no matching file exists, picStyle keeps its previous image, while picFront has
        ' already been cleared.
        If System.IO.File.Exists(sImageName) = True Then
            picStyle.Load(sImageName)
        End If

        ' Updates the main form's status bar with the style name.
        My.Forms.frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
        gActiveCAD.Visible = True
    End Sub

    ''' <summary>
    ''' The skirt text must be stored before GetEthnicSkirtTag runs, since that call is made with no
    ''' arguments after the assignment.
    ''' </summary>
    Private Sub lstSkirtStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lstSkirtStyle.Click
        If bIsLoading Then Exit Sub

        udtStyleText.LStyle = lstSkirtStyle.Text
        GetEthnicSkirtTag()
        SetCollectionStyleOptions("DressSkirt")
    End Sub

    ''' <summary>
    ''' Stores the sleeve text, looks up its tag, and for some garment types reloads the treatment
    ''' list before refreshing options.
    ''' </summary>
    Private Sub lstSleeveStyles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lstSleeveStyles.Click
        If bIsLoading Then Exit Sub

        udtStyleText.SleeveStyle = lstSleeveStyles.Text
        GetSleeveTag()

        ' Only garment types 16 and 19 reload a sleeve treatment list. For any other type the
        ' current list stays as it is.
        Select Case giGarmentType
            Case 16
                LoadPMB05SleeveTreatmentListBox()

            Case 19
                LoadPMB07SleeveTreatmentListBox()
        End Select

        SetCollectionStyleOptions("SleeveStyle")
    End Sub

    ''' <summary>
    ''' Cuff, collar, neckline and dart handlers all follow the same order: store the list text,
    ''' call the matching tag lookup, then refresh options with the area name.
    ''' </summary>
    Private Sub lstCuffStyles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lstCuffStyles.Click
        If bIsLoading Then Exit Sub

        udtStyleText.SleeveCuff = lstCuffStyles.Text
        GetSleeveCuffTag()
        SetCollectionStyleOptions("SleeveCuffs")
    End Sub

    Private Sub lstCollarStyles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lstCollarStyles.Click
        If bIsLoading Then Exit Sub

        udtStyleText.CollarStyle = lstCollarStyles.Text
        GetCollarTag()
        SetCollectionStyleOptions("CollarStyle")
    End Sub

    ''' <summary>
    ''' Sleeve treatment has no tag lookup; only the text is stored before the refresh.
    ''' </summary>
    Private Sub lstSleeveTreatment_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSleeveTreatment.Click
        If bIsLoading Then Exit Sub

        udtStyleText.SleeveTreatment = lstSleeveTreatment.Text
        SetCollectionStyleOptions("SleeveTreatment")
    End Sub

    Private Sub lstFrontStyles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFNeckStyles.Click
        If bIsLoading Then Exit Sub

        udtStyleText.FNeckline = lstFNeckStyles.Text
        GetFrontNeckTag()
        SetCollectionStyleOptions("FNeck")
    End Sub

    Private Sub lstBackNecklines_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lstBNeckStyles.Click
        If bIsLoading Then Exit Sub

        udtStyleText.BNeckline = lstBNeckStyles.Text
        GetBackNeckTag()
        SetCollectionStyleOptions("BNeck")
    End Sub

    Private Sub lstFrontDarts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFrontDarts.Click
        If bIsLoading Then Exit Sub

        udtStyleText.FDarts = lstFrontDarts.Text
        GetFrontDartTag()
        SetCollectionStyleOptions("FDarts")
    End Sub

    Private Sub lstBackDarts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstBackDarts.Click
        If bIsLoading Then Exit Sub

        udtStyleText.BDarts = lstBackDarts.Text
        GetBackDartTag()
        SetCollectionStyleOptions("BDarts")
    End Sub

    ''' <summary>
    ''' The two waist options share this handler: the Tag becomes the numeric waist choice and the
    ''' caption becomes its text. There is no bIsLoading check.
    ''' </summary>
    Private Sub optPantWaist1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles optWaist12.Click, optWaist3.Click
        udtStyle.LWaist = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LWaistline = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("PantWaist")
    End Sub

    Private Sub cmbPantWaistband_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbWaistband.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtSetting.WaistbandWidth = CDbl(cmbWaistband.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' Unlike the other combos, the text is converted with CInt and the quotient is rounded to an
    ''' Integer with banker's rounding, so 45 with a divisor of 2 gives 22.5, which is stored as 22.
    ''' </summary>
    Private Sub cmbPantHemCir_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbHemCir.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtSetting.PantHemCir = CInt(CInt(cmbHemCir.Text) / udtGlobal.dUnits)
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbPantKneeDepth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbKneeDepth.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtSetting.KneeDepth = CDbl(cmbKneeDepth.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbCrotchEase_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbCrotchEase.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtSetting.CrotchEase = CDbl(cmbCrotchEase.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    ''' <summary>
    ''' Each option's Tag gives the number of front torso darts, 0 to 4 by its name. CInt throws if
    ''' a Tag is missing.
    ''' </summary>
    Private Sub optFTorsoDartsBtns(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFTorsoDarts0.Click, optFTorsoDarts1.Click, optFTorsoDarts2.Click, optFTorsoDarts3.Click, optFTorsoDarts4.Click
        udtStyle.NumFTorsoDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        SetCollectionStyleOptions("NumFTorsoDarts")
    End Sub

    ''' <summary>
    ''' Same as the front dart options, for the back torso darts.
    ''' </summary>
    Private Sub optBTorsoDartBtns(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBTorsoDarts0.Click, optBTorsoDarts1.Click, optBTorsoDarts2.Click, optBTorsoDarts3.Click, optBTorsoDarts4.Click
        udtStyle.NumBTorsoDarts = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        SetCollectionStyleOptions("NumBTorsoDarts")
    End Sub
End Class
