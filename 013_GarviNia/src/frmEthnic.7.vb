' Handles selection changes on the form's measurement and style combo boxes. Each handler copies
' the chosen value into the shared udtSetting or udtStyle records, then asks the form to
' re-evaluate its style-dependent settings. Every handler first returns when bIsLoading is set, so
' values put into the combos while the form is being filled do not flow back into the records.
' Numeric entries are shown in display units and divided by udtGlobal.dUnits before they are
' stored; pocket and flap defaults go the other way and are multiplied by dUnits for display. The
' pocket and flap handlers are each shared by four combos told apart by their Tag; the other
' handlers call EnableCollectionsSettingsByStyle with an empty key or a short name for the changed
' field.
Imports System
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient


Partial Public Class frmEthnic
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shared by the four pocket combos. It records all four selections, looks up default sizes for
    ''' the pocket style chosen in the combo that raised the event, shows those sizes in that
    ''' pocket's height and width combos, and then rebuilds the size lists and style options.
    ''' </summary>
    Private Sub cmbPocket1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPocket1.SelectedIndexChanged, cmbPocket2.SelectedIndexChanged, _
       cmbPocket3.SelectedIndexChanged, cmbPocket4.SelectedIndexChanged

        Dim sType As String = ""
        Dim dHeight As Double
        Dim dWidth As Double
        Dim iTag As Integer

        ' The bIsLoading guard stops this handler, like every other handler here, from writing
        ' partly loaded combo values into the records while the form fills its controls.
        If bIsLoading Then Exit Sub

        ' The Tag on each pocket combo holds its slot number, 1 to 4. The same number selects the
        ' style text below and indexes cmbPocketHeight and cmbPocketWidth. A Tag of Nothing
        ' converts to 0, which matches no Case.
        iTag = CType(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag, Integer)

        ' All four pockets are copied, not just the sender, so udtStyle (indexes) and udtStyleText
        ' (display text) always mirror the current state of every pocket combo after any one of
        ' them changes.
        udtStyle.Pocket1 = cmbPocket1.SelectedIndex
        udtStyleText.Pocket1 = cmbPocket1.Text
        udtStyle.Pocket2 = cmbPocket2.SelectedIndex
        udtStyleText.Pocket2 = cmbPocket2.Text
        udtStyle.Pocket3 = cmbPocket3.SelectedIndex
        udtStyleText.Pocket3 = cmbPocket3.Text
        udtStyle.Pocket4 = cmbPocket4.SelectedIndex
        udtStyleText.Pocket4 = cmbPocket4.Text

        ' If the tag matches no case, sType stays as the empty string, and that empty string is
        ' what gets passed to GetDefaultPocketSizes.
        Select Case iTag
            Case 1
                sType = cmbPocket1.Text
            Case 2
                sType = cmbPocket2.Text
            Case 3
                sType = cmbPocket3.Text
            Case 4
                sType = cmbPocket4.Text
        End Select
        ' EnablePocketSettings runs before the size lookup, so any enabling or disabling of pocket
        ' controls happens before their text is overwritten below.
        EnablePocketSettings()

        ' dHeight and dWidth start at 0 and are read back after this call, so the lookup is
        ' expected to fill them in stored units. They land in the single UPocketHeight and
        ' UPocketWidth fields, whichever pocket changed.
        GetDefaultPocketSizes(sType, dHeight, dWidth)
        udtSetting.UPocketHeight = dHeight
        udtSetting.UPocketWidth = dWidth

        ' Stored values are converted to display units and rounded. For example, a default height
        ' of 3 with dUnits of 2 shows RoundNum(6) in the height combo for this pocket slot.
        cmbPocketHeight(iTag).Text = RoundNum(dHeight * udtGlobal.dUnits).ToString
        cmbPocketWidth(iTag).Text = RoundNum(dWidth * udtGlobal.dUnits).ToString


        ' Both the pocket and the flap size lists are refreshed, even though only a pocket
        ' changed, and then the style options are recomputed with an empty key.
        SetCollectionsComboPocketSize()
        SetCollectionsComboFlapSize()

        SetCollectionStyleOptions("")


    End Sub

    ''' <summary>
    ''' Mirror of the pocket handler for the four flap combos, whose Tags are 5 to 8. The same tag
    ''' indexes cmbPocketHeight and cmbPocketWidth, so those collections must accept indexes up to
    ''' 8.
    ''' </summary>
    Private Sub cmbFlap_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPocket5.SelectedIndexChanged, _
       cmbPocket6.SelectedIndexChanged, cmbPocket7.SelectedIndexChanged, cmbPocket8.SelectedIndexChanged
        Dim sType As String = ""
        Dim dHeight As Double
        Dim dWidth As Double
        Dim iTag As Integer

        If bIsLoading Then Exit Sub

        iTag = CType(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag, Integer)

        udtStyle.Pocket5 = cmbPocket5.SelectedIndex
        udtStyleText.Pocket5 = cmbPocket5.Text
        udtStyle.Pocket6 = cmbPocket6.SelectedIndex
        udtStyleText.Pocket6 = cmbPocket6.Text
        udtStyle.Pocket7 = cmbPocket7.SelectedIndex
        udtStyleText.Pocket7 = cmbPocket7.Text
        udtStyle.Pocket8 = cmbPocket8.SelectedIndex
        udtStyleText.Pocket8 = cmbPocket8.Text

        Select Case iTag
            Case 5
                sType = cmbPocket5.Text
            Case 6
                sType = cmbPocket6.Text
            Case 7
                sType = cmbPocket7.Text
            Case 8
                sType = cmbPocket8.Text
        End Select

        EnablePocketSettings()

        ' Defaults come from the flap lookup instead of the pocket lookup. They are kept in
        ' UFLapHeight and UFlapWidth, so pocket and flap defaults do not overwrite each other.
        GetDefaultFlapSizes(sType, dHeight, dWidth)

        udtSetting.UFLapHeight = dHeight
        udtSetting.UFlapWidth = dWidth
        ' The displayed value is the stored default times dUnits, rounded, exactly as in the
        ' pocket handler.
        cmbPocketHeight(iTag).Text = RoundNum(dHeight * udtGlobal.dUnits).ToString
        cmbPocketWidth(iTag).Text = RoundNum(dWidth * udtGlobal.dUnits).ToString

        SetCollectionsComboPocketSize()
        SetCollectionsComboFlapSize()

        SetCollectionStyleOptions("")
    End Sub

    ''' <summary>
    ''' Like the handlers below, this converts the combo text from display units to stored units.
    ''' CDbl throws if the text is empty or not numeric. For example, a text of 10 with dUnits of 2
    ''' stores 5.
    ''' </summary>
    Private Sub cmbArmhole_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbArmhole.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.ArmDropSetting = CDbl(cmbArmhole.Text) / udtGlobal.dUnits
        ' Armdrop is set to the same value as ArmDropSetting, so the two agree right after a
        ' change.
        udtSetting.Armdrop = udtSetting.ArmDropSetting
        ' Clears the shared gdBicepArmDrop and gdCapIncrement before the refresh. The chest ease
        ' and sleeve pleat width handlers clear the same pair.
        gdBicepArmDrop = 0
        gdCapIncrement = 0

        ' An empty key asks EnableCollectionsSettingsByStyle for its general refresh. Some
        ' handlers below pass a field name instead.
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbBShoulderDart_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBShoulderDartLen.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.BShoulderDartLength = CDbl(cmbBShoulderDartLen.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbBustPt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDartPtHorz.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.DartPtHorz = CDbl(cmbDartPtHorz.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbBlousing_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBlousing.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' The text is rounded to a whole number before dividing, and the quotient is rounded
        ' again, so the stored blousing is an integer. CInt rounds halves to even: with dUnits of
        ' 2, a text of 5 gives 2.5 and stores 2, and a text of 7 gives 3.5 and stores 4.
        udtSetting.Blousing = CInt(CInt(cmbBlousing.Text) / udtGlobal.dUnits)
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbKickPleat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKickPleat.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.KickPleatHeight = CDbl(cmbKickPleat.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbNumPleats_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNumPleats.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' The pleat count is stored as typed, without unit conversion, in udtStyle rather than
        ' udtSetting.
        udtStyle.NumPleats = CInt(cmbNumPleats.Text)
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbRaiseWaist_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRaiseWaist.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.RaiseWaist = CDbl(cmbRaiseWaist.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbSkirtGathers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsLoading Then Exit Sub
        udtSetting.SkirtGathers = CDbl(cmbSkirtGathers.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbCbExtension_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCbExtension.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.CbExtension = CDbl(cmbCbExtension.Text) / udtGlobal.dUnits

        ' The key CbExtension names the changed field for the refresh. The other keyed handlers
        ' below follow the same pattern.
        EnableCollectionsSettingsByStyle("CbExtension")

    End Sub
    Private Sub cmbCfExtension_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCfExtension.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtSetting.CfExtension = CDbl(cmbCfExtension.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("CfExtension")


    End Sub

    Private Sub cmbFacings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFacings.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.FacingWidth = CDbl(cmbFacings.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("Facings")
    End Sub

    Private Sub cmbFlareDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFlareDepth.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' Flare depth uses the same double integer rounding as blousing, so fractional entries are
        ' lost.
        udtSetting.FlareDepth = CInt(CInt(cmbFlareDepth.Text) / udtGlobal.dUnits)

        EnableCollectionsSettingsByStyle("FlareDepth")

    End Sub

    Private Sub cmbSsDrop_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsLoading Then Exit Sub
        udtSetting.SsDrop = CDbl(cmbSsDrop.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("SsDrop")
    End Sub


    Private Sub cmbLowWaist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsLoading Then Exit Sub
        udtSetting.LowWaist = CDbl(cmbLowWaist.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

    End Sub

    Private Sub cmbSkirtLength_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSkirtLength.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' No value is stored here. The change only triggers the refresh with the ComboLength key,
        ' which cmbLength also uses.
        EnableCollectionsSettingsByStyle("ComboLength")

    End Sub

    Private Sub cmbFUDartLength_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFUDartLength.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.UFDartLength = CDbl(cmbFUDartLength.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

    End Sub

    Private Sub cmbFLDartLength_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFLDartLength.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.LFDartLength = CDbl(cmbFLDartLength.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

    End Sub

    Private Sub cmbBUDartLength_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBUDartLength.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.UBDartLength = CDbl(cmbBUDartLength.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

    End Sub

    Private Sub cmbBLDartLength_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBLDartLength.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.LBDartLength = CDbl(cmbBLDartLength.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

    End Sub

    Private Sub cmbDartOverride_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDartOverride.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.DartOverride = CDbl(cmbDartOverride.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

    End Sub

    Private Sub cmbChestEase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChestEase.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.ChestEase = CDbl(cmbChestEase.Text) / udtGlobal.dUnits
        ' Chest ease clears the same two shared values as the armhole handler before refreshing.
        gdBicepArmDrop = 0
        gdCapIncrement = 0

        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbWaistEase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWaistEase.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.WaistEase = CDbl(cmbWaistEase.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

    End Sub

    Private Sub cmbHipEase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHipEase.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.HipEase = CDbl(cmbHipEase.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")


    End Sub

    Private Sub cmbFlare_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFlare.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' HemFlare is rounded to an integer in the same way as blousing and flare depth.
        udtSetting.HemFlare = CInt(CInt(cmbFlare.Text) / udtGlobal.dUnits)

        EnableCollectionsSettingsByStyle("Flare")


    End Sub

    Private Sub cmbFShoulderDart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbShoulderDartPos.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.ShoulderDartPos = CDbl(cmbShoulderDartPos.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

    End Sub
    Private Sub cmbFHemDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFHemDepth.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' Front hem depth also goes through the double CInt rounding and is stored as a whole
        ' number.
        udtSetting.FrontHemDepth = CInt(CInt(cmbFHemDepth.Text) / udtGlobal.dUnits)
        EnableCollectionsSettingsByStyle("")


    End Sub


    Private Sub cmbHem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHem.SelectedIndexChanged

        If bIsLoading Then Exit Sub
        udtSetting.HemWidth = CDbl(cmbHem.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

    End Sub

    Private Sub cmbHipDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHipDepth.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.HipDepth = CDbl(cmbHipDepth.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")


    End Sub

    Private Sub cmbLength_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLength.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' Like the skirt length combo, this stores nothing and only requests the ComboLength
        ' refresh.
        EnableCollectionsSettingsByStyle("ComboLength")
    End Sub

    Private Sub cmbButton_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbButton.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.ButtonWidth = CDbl(cmbButton.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")


    End Sub

    Private Sub cmbCollarPoints_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCollarPoints.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.CollarPoint = CDbl(cmbCollarPoints.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")


    End Sub

    Private Sub cmbCollarSpread_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCollarSpread.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.CollarSpread = CDbl(cmbCollarSpread.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")


    End Sub

    Private Sub cmbCollar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCollar.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.CollarWidth = CDbl(cmbCollar.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")


    End Sub


    Private Sub cmbLPocketHeight_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLPocketHeight.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.LPocketHeight = CDbl(cmbLPocketHeight.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

    End Sub

    Private Sub cmbFNeckDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFNeckDepth.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.FNeckDepth = CDbl(cmbFNeckDepth.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("FNeckDepth")

    End Sub

    Private Sub cmbBNeckDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBNeckDepth.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.BNeckDepth = CDbl(cmbBNeckDepth.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

    End Sub

    Private Sub cmbNeckPoint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNeckPoint.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.NeckPoint = CDbl(cmbNeckPoint.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("NeckPoint")

    End Sub

    Private Sub cmbNeckSplit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNeckSplit.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.NeckSplit = CDbl(cmbNeckSplit.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("NeckSplit")

    End Sub

    Private Sub cmbNeckWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNeckWidth.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.NeckWidth = CDbl(cmbNeckWidth.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("NeckWidth")
    End Sub

    Private Sub cmbSleevePleatWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSleevePleatWidth.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.SleevePleatWidth = CDbl(cmbSleevePleatWidth.Text) / udtGlobal.dUnits
        ' Sleeve pleat width is the third input that clears gdBicepArmDrop and gdCapIncrement.
        gdBicepArmDrop = 0
        gdCapIncrement = 0
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbRuffleGathers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRuffleGathers.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' Both ruffle values are re-read from their combos, so a change to either one leaves the
        ' stored width and gathers consistent with what is on screen.
        udtSetting.RuffleWidth = CDbl(cmbRuffleWidth.Text) / udtGlobal.dUnits
        udtSetting.RuffleGathers = CDbl(cmbRuffleGathers.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
    End Sub

    Private Sub cmbRuffleWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRuffleWidth.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.RuffleWidth = CDbl(cmbRuffleWidth.Text) / udtGlobal.dUnits
        udtSetting.RuffleGathers = CDbl(cmbRuffleGathers.Text) / udtGlobal.dUnits
        ' Only the width change passes a key; a change to the gathers refreshes with an empty key.
        EnableCollectionsSettingsByStyle("RuffleWidth")
    End Sub

    Private Sub cmbSeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSeams.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.SeamAll = CDbl(cmbSeams.Text)
        EnableCollectionsSettingsByStyle("Seams")
    End Sub

    Private Sub cmbShldBustPt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDartPtVert.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.DartPtVert = CDbl(cmbDartPtVert.Text) / udtGlobal.dUnits
        ' The vertical dart point change passes the RaiseWaist key to the refresh, while the raise
        ' waist combo itself passes an empty key.
        EnableCollectionsSettingsByStyle("RaiseWaist")
    End Sub
    Private Sub cmbShoulderHeight_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbShoulderHeight.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.ShoulderHeight = CDbl(cmbShoulderHeight.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("ShoulderHeight")
    End Sub

    Private Sub cmbShoulderLength_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbShoulderLength.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.ShoulderLength = CDbl(cmbShoulderLength.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("ShoulderLength")
    End Sub

    Private Sub cmbShoulderPoint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbShoulderPoint.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.ShoulderPoint = CDbl(cmbShoulderPoint.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("ShoulderPoint")

    End Sub


    Private Sub cmbSideArmPoint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSideArmPoint.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.SideArmPoint = CDbl(cmbSideArmPoint.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")


    End Sub

    Private Sub cmbSideHipPoint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSideHipPoint.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.SideHipPoint = CDbl(cmbSideHipPoint.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

    End Sub

    Private Sub cmbSideWaistPoint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSideWaistPoint.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.SideWaistPoint = CDbl(cmbSideWaistPoint.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")


    End Sub

    Private Sub cmbSleeveCapHeight_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSleeveCapHeight.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' giComponentFlag is set to 3 before the refresh, so that call sees this value.
        giComponentFlag = 3
        udtSetting.SleeveCapHeight = CDbl(cmbSleeveCapHeight.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")
        ' The label is written after the refresh, so it shows gdCapDiff, rounded, as it stands
        ' once EnableCollectionsSettingsByStyle has returned.
        lblCapEase.Text = RoundNum(gdCapDiff).ToString

    End Sub

    Private Sub cmbSleeveCuffLength_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSleeveCuffLength.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.SleeveCuffLength = CDbl(cmbSleeveCuffLength.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")

    End Sub

    Private Sub cmbSleeveCuffWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSleeveCuffWidth.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtSetting.SleeveCuffWidth = CDbl(cmbSleeveCuffWidth.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")


    End Sub

    Private Sub cmbSleeveElbow_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSleeveElbowCir.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' Elbow circumference is stored in stored units and then refreshed with an empty key, the
        ' same pattern as most handlers here.
        udtSetting.SleeveElbowCir = CDbl(cmbSleeveElbowCir.Text) / udtGlobal.dUnits
        EnableCollectionsSettingsByStyle("")


    End Sub


End Class
