' Handles selection changes on the dress form's pocket, flap and measurement combo boxes, and
' copies each chosen value into the shared udtStyle, udtStyleText and udtSetting structures. Every
' handler does nothing while bIsLoading is set, so values the code pushes into the combos during
' loading are not written back. Numeric entries are shown in display units and stored after
' dividing by udtGlobal.dUnits. Pocket and flap defaults go the other way: they are multiplied by
' dUnits before being shown. After storing a value, most handlers call
' EnableCollectionsSettingsByStyle with either String.Empty or a literal string that differs per
' combo, and a few first zero gdBicepArmDrop and gdCapIncrement.
Imports CADEngineCameo.NET
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Math
Imports System.Data.OleDb
Imports GarviNia.modLIBGlobals
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing
Imports GarviNia.modCollectionsNavigation

Partial Public Class frmEDresses
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Left Pocket"


    ''' <summary>
    ''' One handler serves all four pocket combos, and the sender's Tag picks which pocket changed.
    ''' Each combo's Tag must hold its own number from 1 to 4, or the default sizes are looked up
    ''' for the wrong pocket and written to the wrong size combos.
    ''' </summary>
    Private Sub cmbPocket1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPocket1.SelectedIndexChanged, cmbPocket2.SelectedIndexChanged _
    , cmbPocket3.SelectedIndexChanged, cmbPocket4.SelectedIndexChanged

        Dim iControlNumber As Integer
        Dim sType As String = ""
        Dim dHeight, dWidth As Double

        ' Skipped while bIsLoading is set, so selections made by code during loading neither
        ' overwrite udtStyle nor replace the size combos with defaults.
        If Not bIsLoading Then

            ' CInt turns the Tag into the pocket number. A Tag of Nothing gives 0, and a Tag that
            ' is not numeric raises an InvalidCastException.
            iControlNumber = CInt(DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)

            ' All four pockets are copied, not just the one that changed, so udtStyle and
            ' udtStyleText match every pocket combo after any change. The index goes into udtStyle
            ' and the visible text into udtStyleText.
            udtStyle.Pocket1 = cmbPocket1.SelectedIndex
            udtStyleText.Pocket1 = cmbPocket1.Text
            udtStyle.Pocket2 = cmbPocket2.SelectedIndex
            udtStyleText.Pocket2 = cmbPocket2.Text
            udtStyle.Pocket3 = cmbPocket3.SelectedIndex
            udtStyleText.Pocket3 = cmbPocket3.Text
            udtStyle.Pocket4 = cmbPocket4.SelectedIndex
            udtStyleText.Pocket4 = cmbPocket4.Text

            ' sType takes the text of the changed pocket only. If the Tag is outside 1 to 4, no
            ' case matches and sType keeps its initial value for the lookup below.
            Select Case iControlNumber
                Case 1
                    sType = cmbPocket1.Text
                Case 2
                    sType = cmbPocket2.Text
                Case 3
                    sType = cmbPocket3.Text
                Case 4
                    sType = cmbPocket4.Text
            End Select

            ' Called after udtStyle already holds the new selections for all four pockets.
            Call EnablePocketSettings()

            ' The lookup's results are read back from dHeight and dWidth. These start at 0, so any
            ' value the call leaves unassigned is stored and shown as 0.
            Call GetDefaultPocketSizes(sType, dHeight, dWidth)

            ' Stored as returned by the lookup, without the dUnits conversion that is applied for
            ' display below.
            udtSetting.UPocketHeight = dHeight
            udtSetting.UPocketWidth = dWidth

            ' Defaults are converted for display by multiplying by udtGlobal.dUnits, the reverse
            ' of the division the measurement handlers apply. For example, a default height of 6
            ' with dUnits 2.54 becomes 15.24 before RoundNum. The size combos are indexed by the
            ' same Tag number, so pocket 3 writes into cmbPocketHeight(3).
            cmbPocketHeight(iControlNumber).Text = RoundNum(dHeight * udtGlobal.dUnits).ToString
            cmbPocketWidth(iControlNumber).Text = RoundNum(dWidth * udtGlobal.dUnits).ToString

            ' Both size lists are refreshed whichever pocket group changed, and
            ' SetCollectionStyleOptions runs last, after udtSetting holds the new defaults.
            Call SetCollectionsComboPocketSize()
            Call SetCollectionsComboFlapSize()

            Call SetCollectionStyleOptions(String.Empty)

        End If

    End Sub

    ''' <summary>
    ''' Follows the same flow as the pocket handler, for the combos tagged 5 to 8. Here the defaults
    ''' come from GetDefaultFlapSizes and are stored in the flap fields of udtSetting rather than
    ''' the pocket fields.
    ''' </summary>
    Private Sub cmbFlap_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPocket5.SelectedIndexChanged, cmbPocket6.SelectedIndexChanged, cmbPocket7.SelectedIndexChanged, cmbPocket8.SelectedIndexChanged

        Dim iControlNumber As Integer
        Dim sType As String = ""
        Dim dHeight, dWidth As Double

        If Not bIsLoading Then

            ' A Tag outside 5 to 8 leaves sType unchanged, because the Select Case below has no
            ' other branch.
            iControlNumber = CInt(DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag)

            udtStyle.Pocket5 = cmbPocket5.SelectedIndex
            udtStyleText.Pocket5 = cmbPocket5.Text
            udtStyle.Pocket6 = cmbPocket6.SelectedIndex
            udtStyleText.Pocket6 = cmbPocket6.Text
            udtStyle.Pocket7 = cmbPocket7.SelectedIndex
            udtStyleText.Pocket7 = cmbPocket7.Text
            udtStyle.Pocket8 = cmbPocket8.SelectedIndex
            udtStyleText.Pocket8 = cmbPocket8.Text

            Select Case iControlNumber
                Case 5
                    sType = cmbPocket5.Text
                Case 6
                    sType = cmbPocket6.Text
                Case 7
                    sType = cmbPocket7.Text
                Case 8
                    sType = cmbPocket8.Text
            End Select

            Call EnablePocketSettings()

            ' Uses the flap lookup, so the results land in UFLapHeight and UFlapWidth while
            ' UPocketHeight and UPocketWidth keep their earlier values.
            Call GetDefaultFlapSizes(sType, dHeight, dWidth)

            udtSetting.UFLapHeight = dHeight
            udtSetting.UFlapWidth = dWidth

            ' Flap defaults go into the same cmbPocketHeight and cmbPocketWidth collections at
            ' indexes 5 to 8, so those collections must hold entries for all eight numbers.
            cmbPocketHeight(iControlNumber).Text = RoundNum(dHeight * udtGlobal.dUnits).ToString
            cmbPocketWidth(iControlNumber).Text = RoundNum(dWidth * udtGlobal.dUnits).ToString

            Call SetCollectionsComboPocketSize()
            Call SetCollectionsComboFlapSize()

            Call SetCollectionStyleOptions(String.Empty)

        End If

    End Sub


#End Region

#Region " Right Armhole"

    ''' <summary>
    ''' Like most handlers below, this one parses the combo text, divides it by udtGlobal.dUnits to
    ''' get the stored value, and then calls EnableCollectionsSettingsByStyle.
    ''' </summary>
    Private Sub cmbArmhole_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbArmhole.SelectedIndexChanged
        If Not bIsLoading Then

            'check for changes to arm drop
            udtSetting.ArmDropSetting = CDbl(cmbArmhole.Text) / udtGlobal.dUnits
            ' Armdrop is given the same value as ArmDropSetting, so both fields hold the new drop
            ' before the call.
            udtSetting.Armdrop = udtSetting.ArmDropSetting

            ' These globals are zeroed before EnableCollectionsSettingsByStyle runs, so the call
            ' does not see values left over from an earlier change. The chest ease and sleeve
            ' pleat width handlers apply the same reset.
            gdBicepArmDrop = 0
            gdCapIncrement = 0

            Call EnableCollectionsSettingsByStyle(String.Empty)

        End If
    End Sub

    ''' <summary>
    ''' CDbl raises an InvalidCastException when the text is not numeric, so the combo has to offer
    ''' numbers only. For example, with dUnits 2.54 the text "5.08" stores 2.
    ''' </summary>
    Private Sub cmbBShoulderDart_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBShoulderDartLen.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.BShoulderDartLength = CDbl(cmbBShoulderDartLen.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbBustPt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDartPtHorz.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.DartPtHorz = CDbl(cmbDartPtHorz.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' CInt rounds the text to a whole number before dividing, sending halves to the even
    ''' neighbour: "2.5" becomes 2 and "3.5" becomes 4. The "/" operator then yields a Double, so
    ''' the division itself is not truncated. Train length, flare depth, hem flare and front hem
    ''' depth are parsed the same way.
    ''' </summary>
    Private Sub cmbBlousing_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBlousing.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.Blousing = CInt(cmbBlousing.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' As with blousing, only the whole number CInt produces is divided by dUnits.
    ''' </summary>
    Private Sub cmbTrainLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTrainLength.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.TrainLength = CInt(cmbTrainLength.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbPleatWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPleatWidth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.PleatWidth = CDbl(cmbPleatWidth.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbKickPleat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKickPleat.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.KickPleatHeight = CDbl(cmbKickPleat.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' The pleat count is stored as an integer with no unit conversion, and it goes into udtStyle
    ''' rather than udtSetting.
    ''' </summary>
    Private Sub cmbNumPleats_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNumPleats.SelectedIndexChanged
        If Not bIsLoading Then
            udtStyle.NumPleats = CInt(cmbNumPleats.Text)
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbRaiseWaist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRaiseWaist.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.RaiseWaist = CDbl(cmbRaiseWaist.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbSkirtGathers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSkirtGathers.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SkirtGathers = CDbl(cmbSkirtGathers.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' From here on, several handlers pass a literal string such as "CbExtension" instead of
    ''' String.Empty. That string is the only difference between their calls to
    ''' EnableCollectionsSettingsByStyle.
    ''' </summary>
    Private Sub cmbCbExtension_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCbExtension.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.CbExtension = CDbl(cmbCbExtension.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("CbExtension")
        End If
    End Sub

    Private Sub cmbCfExtension_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCfExtension.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.CfExtension = CDbl(cmbCfExtension.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("CfExtension")
        End If
    End Sub

    Private Sub cmbFacings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFacings.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.FacingWidth = CDbl(cmbFacings.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("Facings")
        End If
    End Sub

    ''' <summary>
    ''' Parsed with CInt, so a fractional flare depth is rounded before being divided by dUnits, and
    ''' the call receives "FlareDepth".
    ''' </summary>
    Private Sub cmbFlareDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFlareDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.FlareDepth = CInt(cmbFlareDepth.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("FlareDepth")
        End If
    End Sub

    Private Sub cmbFUDartLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFUDartLength.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.UFDartLength = CDbl(cmbFUDartLength.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbFLDartLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFLDartLength.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.LFDartLength = CDbl(cmbFLDartLength.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbBUDartLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBUDartLength.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.UBDartLength = CDbl(cmbBUDartLength.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbBLDartLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBLDartLength.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.LBDartLength = CDbl(cmbBLDartLength.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbDartOverride_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDartOverride.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.DartOverride = CDbl(cmbDartOverride.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Chest ease also zeroes gdBicepArmDrop and gdCapIncrement before the call, as the armhole
    ''' handler does.
    ''' </summary>
    Private Sub cmbChestEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChestEase.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.ChestEase = CDbl(cmbChestEase.Text) / udtGlobal.dUnits
            gdBicepArmDrop = 0
            gdCapIncrement = 0
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbWaistEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWaistEase.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.WaistEase = CDbl(cmbWaistEase.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbHipEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHipEase.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.HipEase = CDbl(cmbHipEase.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' HemFlare goes through CInt rounding before the division, and the call receives "Flare".
    ''' </summary>
    Private Sub cmbFlare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFlare.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.HemFlare = CInt(cmbFlare.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("Flare")
        End If
    End Sub

    Private Sub cmbFShoulderDart_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShoulderDartPos.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.ShoulderDartPos = CDbl(cmbShoulderDartPos.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbFHemDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFHemDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.FrontHemDepth = CInt(cmbFHemDepth.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbHem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHem.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.HemWidth = CDbl(cmbHem.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbHipDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHipDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.HipDepth = CDbl(cmbHipDepth.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' No udtSetting field is written from cmbLength here. The handler only passes "ComboLength" to
    ''' EnableCollectionsSettingsByStyle.
    ''' </summary>
    Private Sub cmbLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLength.SelectedIndexChanged
        If Not bIsLoading Then Call EnableCollectionsSettingsByStyle("ComboLength")
    End Sub

    Private Sub cmbButton_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbButton.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.ButtonWidth = CDbl(cmbButton.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbCollarPoints_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCollarPoints.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.CollarPoint = CDbl(cmbCollarPoints.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbCollarSpread_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCollarSpread.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.CollarSpread = CDbl(cmbCollarSpread.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbCollar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCollar.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.CollarWidth = CDbl(cmbCollar.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Writes LPocketHeight directly, a separate field from the UPocketHeight that the pocket
    ''' handlers fill with defaults.
    ''' </summary>
    Private Sub cmbLPocketHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLPocketHeight.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.LPocketHeight = CDbl(cmbLPocketHeight.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' The front neck depth handler passes "FNeckDepth", while the back neck depth handler below
    ''' passes String.Empty.
    ''' </summary>
    Private Sub cmbFNeckDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFNeckDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.FNeckDepth = CDbl(cmbFNeckDepth.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("FNeckDepth")
        End If
    End Sub

    Private Sub cmbBNeckDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBNeckDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.BNeckDepth = CDbl(cmbBNeckDepth.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbNeckPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNeckPoint.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.NeckPoint = CDbl(cmbNeckPoint.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("NeckPoint")
        End If
    End Sub

    Private Sub cmbNeckSplit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNeckSplit.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.NeckSplit = CDbl(cmbNeckSplit.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("NeckSplit")
        End If
    End Sub

    Private Sub cmbNeckWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNeckWidth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.NeckWidth = CDbl(cmbNeckWidth.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("NeckWidth")
        End If
    End Sub

    ''' <summary>
    ''' Sleeve pleat width zeroes the same two globals as the armhole and chest ease handlers before
    ''' the call.
    ''' </summary>
    Private Sub cmbSleevePleatWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleevePleatWidth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SleevePleatWidth = CDbl(cmbSleevePleatWidth.Text) / udtGlobal.dUnits
            gdBicepArmDrop = 0
            gdCapIncrement = 0
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Both ruffle handlers read both ruffle combos, so a change to either one stores the current
    ''' width and gathers together. They differ only in the string passed: String.Empty here and
    ''' "RuffleWidth" in the width handler.
    ''' </summary>
    Private Sub cmbRuffleGathers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRuffleGathers.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.RuffleWidth = CDbl(cmbRuffleWidth.Text) / udtGlobal.dUnits
            udtSetting.RuffleGathers = CDbl(cmbRuffleGathers.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbRuffleWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRuffleWidth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.RuffleWidth = CDbl(cmbRuffleWidth.Text) / udtGlobal.dUnits
            udtSetting.RuffleGathers = CDbl(cmbRuffleGathers.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("RuffleWidth")
        End If
    End Sub

    ''' <summary>
    ''' SeamAll is stored as entered, without the division by udtGlobal.dUnits that every other
    ''' numeric handler here applies.
    ''' </summary>
    Private Sub cmbSeams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeams.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SeamAll = CDbl(cmbSeams.Text)
            Call EnableCollectionsSettingsByStyle("Seams")
        End If
    End Sub

    Private Sub cmbShldBustPt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDartPtVert.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.DartPtVert = CDbl(cmbDartPtVert.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("RaiseWaist")
        End If
    End Sub

    ''' <summary>
    ''' The shoulder height, length and point handlers each pass their own setting name as the
    ''' string.
    ''' </summary>
    Private Sub cmbShoulderHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShoulderHeight.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.ShoulderHeight = CDbl(cmbShoulderHeight.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("ShoulderHeight")
        End If
    End Sub

    Private Sub cmbShoulderLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShoulderLength.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.ShoulderLength = CDbl(cmbShoulderLength.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("ShoulderLength")
        End If
    End Sub

    Private Sub cmbShoulderPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShoulderPoint.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.ShoulderPoint = CDbl(cmbShoulderPoint.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle("ShoulderPoint")
        End If
    End Sub

    Private Sub cmbSideArmPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSideArmPoint.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SideArmPoint = CDbl(cmbSideArmPoint.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbSideHipPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSideHipPoint.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SideHipPoint = CDbl(cmbSideHipPoint.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbSideWaistPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSideWaistPoint.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SideWaistPoint = CDbl(cmbSideWaistPoint.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' giComponentFlag is set to 3 before the call, so the value is in place while
    ''' EnableCollectionsSettingsByStyle runs.
    ''' </summary>
    Private Sub cmbSleeveCapHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveCapHeight.SelectedIndexChanged
        If Not bIsLoading Then
            giComponentFlag = 3

            udtSetting.SleeveCapHeight = CDbl(cmbSleeveCapHeight.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)

            ' The label is filled after the call returns, so it shows gdCapDiff as it stands at
            ' that point, rounded by RoundNum.
            lblCapEase.Text = RoundNum(gdCapDiff).ToString

        End If
    End Sub

    Private Sub cmbSleeveCuffLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveCuffLength.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SleeveCuffLength = CDbl(cmbSleeveCuffLength.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbSleeveCuffWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveCuffWidth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SleeveCuffWidth = CDbl(cmbSleeveCuffWidth.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Bound to cmbSleeveElbowCir, and it stores SleeveElbowCir after the usual division by dUnits.
    ''' </summary>
    Private Sub cmbSleeveElbow_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveElbowCir.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SleeveElbowCir = CDbl(cmbSleeveElbowCir.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Elbow depth is stored separately from the elbow circumference above, using the same
    ''' conversion.
    ''' </summary>
    Private Sub cmbSleeveElbowDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveElbowDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SleeveElbowDepth = CDbl(cmbSleeveElbowDepth.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

#End Region


End Class
