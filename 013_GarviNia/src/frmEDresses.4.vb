' Event handlers for the collection settings and style lists on the dress form. Each numeric combo
' converts its text to stored units by dividing by udtGlobal.dUnits, writes the result into
' udtSetting and calls EnableCollectionsSettingsByStyle. Some calls pass a key naming the setting
' that changed; the rest pass an empty string. Style list clicks copy the chosen text into
' udtStyleText, usually run a tag lookup, then call SetCollectionStyleOptions with a key for that
' list. Most handlers check bIsLoading first, so filling the controls during load does not write
' settings or trigger recomputes. The cap ease buttons step udtSetting.SleeveCapEase and set
' gbCapEase only while the recompute runs, then show gdCapDiff.
Imports DevExpress.XtraEditors

Partial Public Class frmEDresses
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Collections Settings "

    ''' <summary>
    ''' The combo text must parse as a number, because CDbl raises on anything else; the guard skips
    ''' everything while controls are being filled.
    ''' </summary>
    Private Sub cmbSleeveFlare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveFlare.SelectedIndexChanged

        If Not bIsLoading Then
            ' Dividing by dUnits stores the value in internal units, e.g. a text of 3 with a
            ' dUnits of 2 stores 1.5.
            udtSetting.SleeveFlare = CDbl(cmbSleeveFlare.Text) / udtGlobal.dUnits
            ' An empty key asks for a general recompute that names no particular setting.
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    Private Sub cmbSleeveGathers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveGathers.SelectedIndexChanged

        If Not bIsLoading Then
            udtSetting.SleeveGathers = CDbl(cmbSleeveGathers.Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    Private Sub cmbSleeveHemWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveHemWidth.SelectedIndexChanged

        If Not bIsLoading Then
            udtSetting.SleeveHemWidth = CDbl(cmbSleeveHemWidth.Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    Private Sub cmbSleeveLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveLength.SelectedIndexChanged

        If Not bIsLoading Then
            udtSetting.SleeveLength = CDbl(cmbSleeveLength.Text) / udtGlobal.dUnits
            ' The "SleeveLength" key tells the recompute which setting changed.
            EnableCollectionsSettingsByStyle("SleeveLength")
        End If

    End Sub

    Private Sub cmbSleeveHem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveHem.SelectedIndexChanged

        If Not bIsLoading Then
            ' Hem circumference goes through the same unit conversion as the other sleeve combos.
            udtSetting.SleeveHemCir = CDbl(cmbSleeveHem.Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle(String.Empty)
            'Sleeve Cap Recalculates to attemp to maintain the bicep ease.
            lblCapEase.Text = RoundNum(gdCapDiff).ToString
        End If

    End Sub

    Private Sub cmbFYokeDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFYokeDepth.SelectedIndexChanged

        If Not bIsLoading Then
            udtSetting.FYokeDepth = CDbl(cmbFYokeDepth.Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    Private Sub cmbBYokeDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBYokeDepth.SelectedIndexChanged

        If Not bIsLoading Then
            udtSetting.BYokeDepth = CDbl(cmbBYokeDepth.Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    Private Sub cmbLYokeDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLYokeDepth.SelectedIndexChanged

        If Not bIsLoading Then
            udtSetting.LYokeDepth = CDbl(cmbLYokeDepth.Text) / udtGlobal.dUnits
            ' Only the lower yoke depth passes its own key; the front and back yoke depths pass an
            ' empty key.
            EnableCollectionsSettingsByStyle("LYokeDepth")
        End If

    End Sub

    Private Sub cmbYokeGathers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbYokeGathers.SelectedIndexChanged

        If Not bIsLoading Then
            udtSetting.YokeGathers = CDbl(cmbYokeGathers.Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Steps the sleeve cap ease down by 0.1 and refreshes the pattern and the cap difference
    ''' label.
    ''' </summary>
    Private Sub cmdCapDown_Click(sender As Object, e As EventArgs) Handles cmdCapDown.Click

        udtSetting.SleeveCapEase -= 0.1
        ' Repeated 0.1 steps in Double do not always land exactly on zero, so anything strictly
        ' between -0.1 and 0.1 snaps to 0, and the bicep drop and cap increment are cleared with
        ' it.
        If udtSetting.SleeveCapEase < 0.1 And udtSetting.SleeveCapEase > -0.1 Then
            udtSetting.SleeveCapEase = 0
            gdBicepArmDrop = 0
            gdCapIncrement = 0
        End If

        ' -0.5 is the lower stop, so the down button is disabled there.
        If udtSetting.SleeveCapEase = -0.5 Then
            cmdCapDown.Enabled = False
        End If

        ' Any value below the 0.5 upper stop allows stepping up again.
        If udtSetting.SleeveCapEase < 0.5 Then
            cmdCapUp.Enabled = True
        End If

        ' gbCapEase is True only while this recompute runs; recomputes started by other handlers
        ' see it False.
        gbCapEase = True
        EnableCollectionsSettingsByStyle(String.Empty)
        gbCapEase = False

        ' A zero difference shows as a blank label; otherwise the unrounded value is shown.
        If gdCapDiff = 0 Then
            lblCapEase.Text = String.Empty
        Else
            lblCapEase.Text = gdCapDiff.ToString
        End If

    End Sub

    ''' <summary>
    ''' Puts the cap ease back to zero and clears the bicep drop and cap increment.
    ''' </summary>
    Private Sub cmdCapReset_Click(sender As Object, e As EventArgs) Handles cmdCapReset.Click

        udtSetting.SleeveCapEase = 0
        gdBicepArmDrop = 0
        gdCapIncrement = 0
        ' Zero lies inside the -0.5 to 0.5 range, so both step buttons are enabled again.
        cmdCapDown.Enabled = True
        cmdCapUp.Enabled = True

        gbCapEase = True
        EnableCollectionsSettingsByStyle(String.Empty)
        gbCapEase = False

        If gdCapDiff = 0 Then
            lblCapEase.Text = String.Empty
        Else
            lblCapEase.Text = gdCapDiff.ToString
        End If

    End Sub

    ''' <summary>
    ''' Steps the sleeve cap ease up by 0.1; mirrors cmdCapDown_Click, with 0.5 as the upper stop.
    ''' </summary>
    Private Sub cmdCapUp_Click(sender As Object, e As EventArgs) Handles cmdCapUp.Click

        udtSetting.SleeveCapEase += 0.1
        ' The same near-zero snap as the down button, so stepping back and forth returns to an
        ' exact 0.
        If udtSetting.SleeveCapEase < 0.1 And udtSetting.SleeveCapEase > -0.1 Then
            udtSetting.SleeveCapEase = 0
            gdBicepArmDrop = 0
            gdCapIncrement = 0
        End If

        If udtSetting.SleeveCapEase = 0.5 Then
            cmdCapUp.Enabled = False
        End If

        If udtSetting.SleeveCapEase > -0.5 Then
            cmdCapDown.Enabled = True
        End If

        gbCapEase = True
        EnableCollectionsSettingsByStyle(String.Empty)
        gbCapEase = False

        If gdCapDiff = 0 Then
            lblCapEase.Text = String.Empty
        Else
            lblCapEase.Text = gdCapDiff.ToString
        End If

    End Sub

    ''' <summary>
    ''' The back torso dart position is converted to stored units like the other numeric combos.
    ''' </summary>
    Private Sub cmbBTorsoDartPosition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBTorsoDartPos.SelectedIndexChanged

        If Not bIsLoading Then
            udtSetting.BTorsoDartPosition = CDbl(cmbBTorsoDartPos.Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' The pocket opening, depth and bag handlers have no bIsLoading check, so they store and
    ''' recompute whenever their selection changes, including while the form is loading.
    ''' </summary>
    Private Sub cmbPktOpen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktOpen.SelectedIndexChanged

        udtSetting.PktOpen = CDbl(cmbPktOpen.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle(String.Empty)

    End Sub

    Private Sub cmbPktDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktDepth.SelectedIndexChanged

        udtSetting.PktDepth = CDbl(cmbPktDepth.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle(String.Empty)

    End Sub

    Private Sub cmbPktBag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPktBag.SelectedIndexChanged

        udtSetting.BagDepth = CDbl(cmbPktBag.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle(String.Empty)

    End Sub

    ''' <summary>
    ''' The collar band width is converted to stored units only while not loading.
    ''' </summary>
    Private Sub cmbCollarBandWidth_SelectedIndexChanged(sender As Object, e As EventArgs)

        If Not bIsLoading Then
            udtSetting.CollarBandWidth = CDbl(cmbCollarBandWidth.Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    Private Sub cmbCollarBandHeight_SelectedIndexChanged(sender As Object, e As EventArgs)

        If Not bIsLoading Then
            udtSetting.CollarBandHeight = CDbl(cmbCollarBandHeight.Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' The width and height combos follow the check box, so band sizes can be edited only while a
    ''' collar band is selected.
    ''' </summary>
    Private Sub chkCollarBand_CheckedChanged(sender As Object, e As EventArgs)

        If Not bIsLoading Then
            udtStyle.CollarBand = chkCollarBand.Checked
            cmbCollarBandWidth.Enabled = udtStyle.CollarBand
            cmbCollarBandHeight.Enabled = udtStyle.CollarBand
            ' A collar band is a style choice, so it goes through SetCollectionStyleOptions rather
            ' than the settings recompute.
            SetCollectionStyleOptions(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Stores the bust cup adjustment from cmbBustCupAdj in stored units.
    ''' </summary>
    Private Sub cmbBraSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBustCupAdj.SelectedIndexChanged

        If Not bIsLoading Then
            udtSetting.BustCupAdj = CDbl(cmbBustCupAdj.Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' The stretch choice is stored as its list position, not as a number, so it depends on the
    ''' order of the combo items; the display text is kept separately in udtStyleText.
    ''' </summary>
    Private Sub cmbStretch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStretch.SelectedIndexChanged

        If Not bIsLoading Then
            udtSetting.StretchType = cmbStretch.SelectedIndex
            udtStyleText.StretchFactor = cmbStretch.Text
            EnableCollectionsSettingsByStyle("StretchType")
        End If

    End Sub

    Private Sub cmbSideDartPos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSideDartPos.SelectedIndexChanged

        If Not bIsLoading Then
            udtSetting.SideDartPos = CDbl(cmbSideDartPos.Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' One handler serves four height combos; each combo's Tag holds its index into cmbPocketHeight
    ''' and must convert to an Integer, so Tag 2 reads cmbPocketHeight(2).
    ''' </summary>
    Private Sub cmbPktHeight(sender As Object, e As EventArgs) Handles cmbPktHeight1.SelectedIndexChanged, cmbPktHeight2.SelectedIndexChanged, cmbPktHeight3.SelectedIndexChanged, cmbPktHeight4.SelectedIndexChanged

        If Not bIsLoading Then
            Dim iIndex As Integer = CInt(DirectCast(sender, ComboBoxEdit).Tag)
            ' All four combos write the same UPocketHeight field, so the most recent change wins.
            udtSetting.UPocketHeight = CDbl(cmbPocketHeight(iIndex).Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle("PktSize")
        End If

    End Sub

    ''' <summary>
    ''' Combos 5 to 8 of the same height array hold flap sizes; they write UFLapHeight and pass the
    ''' "FlapSize" key.
    ''' </summary>
    Private Sub cmbFlapHeight(sender As Object, e As EventArgs) Handles cmbPktHeight5.SelectedIndexChanged, cmbPktHeight6.SelectedIndexChanged, cmbPktHeight7.SelectedIndexChanged, cmbPktHeight8.SelectedIndexChanged

        If Not bIsLoading Then
            Dim iIndex As Integer = CInt(DirectCast(sender, ComboBoxEdit).Tag)
            udtSetting.UFLapHeight = CDbl(cmbPocketHeight(iIndex).Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle("FlapSize")
        End If

    End Sub

    ''' <summary>
    ''' Pocket widths work like pocket heights, indexing cmbPocketWidth through the sender's Tag.
    ''' </summary>
    Private Sub cmbPktWidth(sender As Object, e As EventArgs) Handles cmbPktWidth1.SelectedIndexChanged, cmbPktWidth2.SelectedIndexChanged, cmbPktWidth3.SelectedIndexChanged, cmbPktWidth4.SelectedIndexChanged

        If Not bIsLoading Then
            Dim iIndex As Integer = CInt(DirectCast(sender, ComboBoxEdit).Tag)
            udtSetting.UPocketWidth = CDbl(cmbPocketWidth(iIndex).Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle("PktSize")
        End If

    End Sub

    ''' <summary>
    ''' Flap widths read from cmbPocketWidth via the Tag of combos 5 to 8.
    ''' </summary>
    Private Sub cmbFlapWidth(sender As Object, e As EventArgs) Handles cmbPktWidth5.SelectedIndexChanged, cmbPktWidth6.SelectedIndexChanged, cmbPktWidth7.SelectedIndexChanged, cmbPktWidth8.SelectedIndexChanged

        If Not bIsLoading Then
            Dim iIndex As Integer = CInt(DirectCast(sender, ComboBoxEdit).Tag)
            udtSetting.UFlapWidth = CDbl(cmbPocketWidth(iIndex).Text) / udtGlobal.dUnits
            EnableCollectionsSettingsByStyle("FlapSize")
        End If

    End Sub

    ''' <summary>
    ''' The zipper type is stored as the selected index and recomputed through EnableSettingsByStyle
    ''' rather than the collections variant.
    ''' </summary>
    Private Sub cmbZipperType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbZipperType.SelectedIndexChanged

        If Not bIsLoading Then
            udtSetting.ZipperType = cmbZipperType.SelectedIndex
            EnableSettingsByStyle(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Clears the front armhole level and width offsets and their spin edits, and marks the armhole
    ''' as not adjusted.
    ''' </summary>
    Private Sub btnFArmReset_Click(sender As Object, e As EventArgs) Handles btnFArmReset.Click

        If bIsLoading = False Then
            udtSetting.FChestLevel = 0
            udtSetting.FChestWidth = 0
            seFArmUpDown.Value = 0
            seFArmLeftRight.Value = 0
            ' gbArmholeFlag is shared by front and back, so a reset on either side clears it.
            gbArmholeFlag = False
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    Private Sub btnBArmReset_Click(sender As Object, e As EventArgs) Handles btnBArmReset.Click

        If bIsLoading = False Then
            udtSetting.BChestLevel = 0
            udtSetting.BChestWidth = 0
            seBArmUpDown.Value = 0
            seBArmLeftRight.Value = 0
            gbArmholeFlag = False
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Spin edit values are stored as they are, without the dUnits conversion the combos use, and
    ''' set the armhole flag so the recompute sees a manual adjustment.
    ''' </summary>
    Private Sub seFArmUpDown_Click(sender As Object, e As EventArgs) Handles seFArmUpDown.Click

        If bIsLoading = False Then
            udtSetting.FChestLevel = Convert.ToDouble(seFArmUpDown.Value)
            gbArmholeFlag = True
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' The front left-right spin edit sets the armhole width offset.
    ''' </summary>
    Private Sub seFArmLeftRight_Click(sender As Object, e As EventArgs) Handles seFArmLeftRight.Click

        If bIsLoading = False Then
            udtSetting.FChestWidth = Convert.ToDouble(seFArmLeftRight.Value)
            gbArmholeFlag = True
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Back counterpart of the front up-down handler.
    ''' </summary>
    Private Sub seBArmUpDown_Click(sender As Object, e As EventArgs) Handles seBArmUpDown.Click

        If bIsLoading = False Then
            udtSetting.BChestLevel = Convert.ToDouble(seBArmUpDown.Value)
            gbArmholeFlag = True
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    Private Sub seBArmLeftRight_Click(sender As Object, e As EventArgs) Handles seBArmLeftRight.Click

        If bIsLoading = False Then
            udtSetting.BChestWidth = Convert.ToDouble(seBArmLeftRight.Value)
            gbArmholeFlag = True
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Clears the front neck offsets and spin edits; like the armhole, gbNeckFlag is shared by
    ''' front and back, so it is cleared here.
    ''' </summary>
    Private Sub btnFNeckReset_Click(sender As Object, e As EventArgs) Handles btnFNeckReset.Click

        If bIsLoading = False Then
            udtSetting.FNeckHeight = 0
            udtSetting.FNeckWidth = 0
            seFNeckUpDown.Value = 0
            seFNeckLeftRight.Value = 0
            gbNeckFlag = False
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    Private Sub btnBNeckReset_Click(sender As Object, e As EventArgs) Handles btnBNeckReset.Click

        If bIsLoading = False Then
            udtSetting.BNeckHeight = 0
            udtSetting.BNeckWidth = 0
            seBNeckUpDown.Value = 0
            seBNeckLeftRight.Value = 0
            gbNeckFlag = False
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Neck spin edits store their raw value and set gbNeckFlag before the recompute.
    ''' </summary>
    Private Sub btnFNeckUpDown_Click(sender As Object, e As EventArgs) Handles seFNeckUpDown.Click

        If bIsLoading = False Then
            udtSetting.FNeckHeight = Convert.ToDouble(seFNeckUpDown.Value)
            gbNeckFlag = True
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    Private Sub btnBNeckUpDown_Click(sender As Object, e As EventArgs) Handles seBNeckUpDown.Click

        If bIsLoading = False Then
            udtSetting.BNeckHeight = Convert.ToDouble(seBNeckUpDown.Value)
            gbNeckFlag = True
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    Private Sub btnFNeckLeftRight_Click(sender As Object, e As EventArgs) Handles seFNeckLeftRight.Click

        If bIsLoading = False Then
            udtSetting.FNeckWidth = Convert.ToDouble(seFNeckLeftRight.Value)
            gbNeckFlag = True
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Back neck width follows the same pattern as the front.
    ''' </summary>
    Private Sub btnBNeckLeftRight_Click(sender As Object, e As EventArgs) Handles seBNeckLeftRight.Click

        If bIsLoading = False Then
            udtSetting.BNeckWidth = Convert.ToDouble(seBNeckLeftRight.Value)
            gbNeckFlag = True
            EnableCollectionsSettingsByStyle(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Every toolbar button goes through one handler; the clicked item's Tag selects the action in
    ''' GarmentToolbars.
    ''' </summary>
    Private Sub ToolbarButtons(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbHome.ItemClick, tbCharts.ItemClick, tbDefaults.ItemClick, tbGuideSheet.ItemClick, tbZoomAll.ItemClick, tbZoomWin.ItemClick, tbFullScreen.ItemClick, tbDecimal.ItemClick, tbEase.ItemClick, tbSave.ItemClick, tbPrint.ItemClick, tbHelp.ItemClick, tbSloper.ItemClick

        GarmentToolbars(e.Item.Tag)

    End Sub

    ''' <summary>
    ''' Hides the CAD view while the style changes and shows it again once the options, picture and
    ''' status text are updated.
    ''' </summary>
    Private Sub lstStyles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStyles.Click

        If Not bIsLoading Then
            ' Lets pending window messages run before the CAD view is hidden.
            Application.DoEvents()
            gActiveCAD.Visible = False
            udtStyleText.UStyle = lstStyles.Text
            SetCollectionStyleOptions("Style")
            picFront.Image = Nothing
            ' The picture name is the style text with spaces replaced by underscores, so "A Line"
            ' looks for A_Line.png.
            udtStyle.StylePic = Replace(udtStyleText.UStyle, " ", "_")
            GetCollectionsFilePath(udtStyle.CollectionName, sImagePath)
            ' The path is a plain concatenation, so sImagePath must already end with a folder
            ' separator.
            sImageName = sImagePath & udtStyle.StylePic & ".png"
            ' When the picture file is absent, picStyle keeps whatever it showed before.
            If System.IO.File.Exists(sImageName) Then
                picStyle.Load(sImageName)
            End If
            frmMain.sbStyleName.Caption = "Style Name: " + udtStyleText.UStyle
            gActiveCAD.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The skirt tag is looked up before the options run under the "DressSkirt" key.
    ''' </summary>
    Private Sub lstSkirtStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstSkirtStyle.Click

        If Not bIsLoading Then
            udtStyleText.LStyle = lstSkirtStyle.Text
            GetDropSkirtTag()
            SetCollectionStyleOptions("DressSkirt")
        End If

    End Sub

    ''' <summary>
    ''' The sleeve treatment list is reloaded only for the PMB05 and PMB07 garment types, after the
    ''' sleeve tag lookup and before the style options are set.
    ''' </summary>
    Private Sub lstSleeveStyles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstSleeveStyles.Click

        If Not bIsLoading Then
            udtStyleText.SleeveStyle = lstSleeveStyles.Text
            GetSleeveTag()
            Select Case giGarmentType
                Case enumGarmentType.PMB05
                    LoadPMB05SleeveTreatmentListBox()
                Case enumGarmentType.PMB07
                    LoadPMB07SleeveTreatmentListBox()
            End Select
            SetCollectionStyleOptions("SleeveStyle")
        End If

    End Sub

    ''' <summary>
    ''' Cuff, collar, neckline and dart lists each store their text, look up their tag, then set
    ''' options under their own key.
    ''' </summary>
    Private Sub lstCuffStyles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstCuffStyles.Click

        If Not bIsLoading Then
            udtStyleText.SleeveCuff = lstCuffStyles.Text
            GetSleeveCuffTag()
            SetCollectionStyleOptions("SleeveCuffs")
        End If

    End Sub

    Private Sub lstCollarStyles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstCollarStyles.Click

        If Not bIsLoading Then
            udtStyleText.CollarStyle = lstCollarStyles.Text
            GetCollarTag()
            SetCollectionStyleOptions("CollarStyle")
        End If

    End Sub

    ''' <summary>
    ''' Sleeve treatment has no tag lookup; only its text is stored.
    ''' </summary>
    Private Sub lstSleeveTreatment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstSleeveTreatment.Click

        If Not bIsLoading Then
            udtStyleText.SleeveTreatment = lstSleeveTreatment.Text
            SetCollectionStyleOptions("SleeveTreatment")
        End If

    End Sub

    Private Sub lstFrontStyles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstFNeckStyles.Click

        If Not bIsLoading Then
            udtStyleText.FNeckline = lstFNeckStyles.Text
            GetFrontNeckTag()
            SetCollectionStyleOptions("FNeck")
        End If

    End Sub

    Private Sub lstBackNecklines_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstBNeckStyles.Click

        If Not bIsLoading Then
            udtStyleText.BNeckline = lstBNeckStyles.Text
            GetBackNeckTag()
            SetCollectionStyleOptions("BNeck")
        End If

    End Sub

    Private Sub lstFrontDarts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstFrontDarts.Click

        If Not bIsLoading Then
            udtStyleText.FDarts = lstFrontDarts.Text
            GetFrontDartTag()
            SetCollectionStyleOptions("FDarts")
        End If

    End Sub

    Private Sub lstBackDarts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstBackDarts.Click

        If Not bIsLoading Then
            udtStyleText.BDarts = lstBackDarts.Text
            GetBackDartTag()
            SetCollectionStyleOptions("BDarts")
        End If

    End Sub

    ''' <summary>
    ''' The clicked option button's Tag gives the number of front torso darts; there is no
    ''' bIsLoading check here.
    ''' </summary>
    Private Sub optFTorsoDartsBtns(sender As Object, e As EventArgs) Handles optFTorsoDarts0.Click, optFTorsoDarts1.Click, optFTorsoDarts2.Click, optFTorsoDarts3.Click, optFTorsoDarts4.Click
        udtStyle.NumFTorsoDarts = CInt(DirectCast(sender, CheckEdit).Tag)
        SetCollectionStyleOptions("NumFTorsoDarts")
    End Sub

    ''' <summary>
    ''' Back counterpart of the front torso dart buttons, storing NumBTorsoDarts.
    ''' </summary>
    Private Sub optBTorsoDartBtns(ByVal sender As Object, ByVal e As EventArgs) Handles optBTorsoDarts0.Click, optBTorsoDarts1.Click, optBTorsoDarts2.Click, optBTorsoDarts3.Click, optBTorsoDarts4.Click
        udtStyle.NumBTorsoDarts = CInt(DirectCast(sender, CheckEdit).Tag)
        SetCollectionStyleOptions("NumBTorsoDarts")
    End Sub

#End Region

End Class
