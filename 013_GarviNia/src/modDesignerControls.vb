''' <summary>
''' The lists and option buttons of the Deco Skirts (frmESkirts) and Historic (frmHistoric) designers, which
''' no first-commit handler carries: each sets the field the other designers' first-commit handlers
''' (frmEDresses.2-4.vb, frmEthnic.6-8.vb) set from the control of its name, and passes on their group to the
''' designer's routines (the historic designer's, garment type 14, or the collections').
''' </summary>
Module modDesignerControls
    ' A list named otherwise than its udtSetting field (Nothing: it sets no field), or whose handler names a group.
    Private ReadOnly SettingLists As New Dictionary(Of String, String()) From {
        {"cmbArmhole", {"ArmDropSetting", ""}}, {"cmbBLDartLength", {"LBDartLength", ""}}, {"cmbBUDartLength", {"UBDartLength", ""}},
        {"cmbFLDartLength", {"LFDartLength", ""}}, {"cmbFUDartLength", {"UFDartLength", ""}}, {"cmbButton", {"ButtonWidth", ""}},
        {"cmbCollar", {"CollarWidth", ""}}, {"cmbFHemDepth", {"FrontHemDepth", ""}}, {"cmbHem", {"HemWidth", ""}},
        {"cmbKickPleat", {"KickPleatHeight", ""}}, {"cmbSkirtLength", {"SkirtFinLength", ""}}, {"cmbPktBag", {"BagDepth", ""}}, {"cmbWaistband", {"WaistbandWidth", ""}}, {"cmbTorsoCirc", {"TorsoCir", ""}},
        {"cmbFacings", {"FacingWidth", "Facings"}}, {"cmbSeams", {Nothing, "Seams"}}, {"cmbFlare", {"HemFlare", "Flare"}},
        {"cmbDartPtVert", {"DartPtVert", "RaiseWaist"}}, {"cmbLength", {Nothing, "ComboLength"}}, {"cmbBodiceLength", {Nothing, "ComboLength"}},
        {"cmbCbExtension", {"CbExtension", "CbExtension"}}, {"cmbCfExtension", {"CfExtension", "CfExtension"}},
        {"cmbFlareDepth", {"FlareDepth", "FlareDepth"}}, {"cmbLYokeDepth", {"LYokeDepth", "LYokeDepth"}},
        {"cmbFNeckDepth", {"FNeckDepth", "FNeckDepth"}}, {"cmbNeckWidth", {"NeckWidth", "NeckWidth"}},
        {"cmbShoulderHeight", {"ShoulderHeight", "ShoulderHeight"}}, {"cmbShoulderLength", {"ShoulderLength", "ShoulderLength"}},
        {"cmbShoulderPoint", {"ShoulderPoint", "ShoulderPoint"}}}

    ' An option group or check box: the udtStyle field its designer's control array is read under, and its group.
    Private ReadOnly StyleOptions As New Dictionary(Of String, String()) From {
        {"optClosure", {"LClosure", ""}}, {"optWaist", {"LWaist", "SkirtWaist"}}, {"optFWaistDarts", {"NumFWaistDarts", ""}},
        {"optBWaistDarts", {"NumBWaistDarts", ""}}, {"optSkirtLength", {"SkirtLenOption", "Length"}}, {"optHemSweep", {"HemlineSweep", "HemSweep"}},
        {"optLPocket", {"LPocket", "LPocket"}}, {"optHem", {"HemlineTreatment", "HemTreatment"}}, {"optHemShape", {"HemShape", ""}},
        {"optGodetStyle", {"GodetStyle", "GodetStyle"}}, {"optTrain", {"TrainStyle", ""}}, {"optTrainWaist", {"TrainWaist", ""}},
        {"optTrainHem", {"TrainHemline", ""}}, {"optGores", {"NumGores", "SkirtGores"}}, {"optInsetPleats", {"InsetPleats", ""}},
        {"optTiers", {"NumTiers", "NumTiers"}}, {"optFlounce", {"SkirtFlounce", "SkirtFlounce"}}, {"optPanelStyle", {"PanelStyle", "PanelStyle"}},
        {"optWrapShape", {"SkirtWrapShape", ""}}, {"optSkirtYoke", {"LYoke", ""}}, {"chkBeltLoops", {"BeltLoops", ""}},
        {"chkSFPleat", {"SsBoxPleat", "SsPleat"}}, {"chkBKickPleat", {"BKickPleat", ""}}, {"chkFKickPleat", {"FKickPleat", ""}},
        {"chkCbBoxPleat", {"CbBoxPleat", ""}}, {"chkCfBoxPleat", {"CFBoxPleat", ""}}, {"14optClosure", {"UClosure", "UClosure"}},
        {"optBClosure", {"BClosure", "BClosure"}}, {"optFNeck", {"FNeckline", "FNeck"}}, {"optFacing", {"NeckFinish", ""}},
        {"optSleeveSeam", {"SleeveSeam", "SleeveSeam"}}, {"optTabs", {"CorsetTabs", ""}}, {"chkLacing", {"LacingAdj", ""}}}

    Private Sub UpdateDesigner(sGroup As String, bSetting As Boolean)
        If giGarmentType <> 14 Then
            If bSetting Then EnableCollectionsSettingsByStyle(sGroup) Else SetCollectionStyleOptions(sGroup)
        ElseIf bSetting Then
            EnableHistoricSettingsByStyle(sGroup)
        Else
            SetHistoricStyleOptions(sGroup)
        End If
    End Sub

    ''' <summary>A designer's list picked: a number sets the field it stands for (in stored units) and redrafts.</summary>
    Friend Sub SetDesignerList(ctl As Control)
        Dim s As String() = Nothing
        If ctl.Name Like "cmbPocket#" Then SetDesignerPocket(CInt(ctl.Tag)) : Return
        If Not SettingLists.TryGetValue(ctl.Name, s) Then s = {ctl.Name.Substring(3), ""}
        ' a pocket's (Tag 1-4) or flap's (5-8) size, as frmEDresses' cmbPktWidth/Height handlers set it
        If ctl.Name Like "cmbPkt*#" Then s = {If(CInt(ctl.Tag) > 4, "UFlap", "UPocket") & ctl.Name.Substring(6, ctl.Name.Length - 7), If(CInt(ctl.Tag) > 4, "FlapSize", "PktSize")}
        Select Case ctl.Name
            Case "cmbStretch", "cmbZipperType"
                If ctl.Name = "cmbZipperType" Then udtSetting.ZipperType = CType(ctl, DevExpress.XtraEditors.ComboBoxEdit).SelectedIndex : s(1) = ""
                If ctl.Name = "cmbStretch" Then udtSetting.StretchType = CType(ctl, DevExpress.XtraEditors.ComboBoxEdit).SelectedIndex : udtStyleText.StretchFactor = ctl.Text : s(1) = "StretchType"
                UpdateDesigner(s(1), True)
                Return
        End Select
        If Not IsNumeric(ctl.Text) Then Return
        If ctl.Name = "cmbNumPleats" Then
            udtStyle.NumPleats = CInt(ctl.Text)
        ElseIf ctl.Name = "cmbSeams" Then
            udtSetting.SeamAll = CDbl(ctl.Text)
        ElseIf ctl.Name.StartsWith("cmbMisc") Then
            ' the historic accessories' sizes, as frmAccessories' lists set them
            Dim o As ValueType = udtAccess
            GetType(NewAccessorySetting).GetField(ctl.Name.Substring(7)).SetValue(o, CDbl(ctl.Text) / udtGlobal.dUnits)
            udtAccess = CType(o, NewAccessorySetting)
        ElseIf s(0) IsNot Nothing Then
            SetSettingFromCombo(ctl, s(0))
        End If
        If ctl.Name = "cmbArmhole" OrElse ctl.Name = "cmbChestEase" Then
            If ctl.Name = "cmbArmhole" Then udtSetting.Armdrop = udtSetting.ArmDropSetting
            gdBicepArmDrop = 0
            gdCapIncrement = 0
        End If
        UpdateDesigner(s(1), True)
    End Sub

    ''' <summary>
    ''' A pocket (1-4) or flap (5-8) list picked, as frmEDresses' pocket handlers take it: the slot's pocket and
    ''' its default size, then the size lists and a redraft (of the pocket while the Pocket tab is open).
    ''' </summary>
    Private Sub SetDesignerPocket(i As Integer)
        Dim dHeight, dWidth As Double
        Dim o As ValueType = udtStyle
        GetType(NewStyle).GetField("Pocket" & i).SetValue(o, cmbPocket(i).SelectedIndex)
        udtStyle = CType(o, NewStyle)
        o = udtStyleText
        GetType(NewStyleText).GetField("Pocket" & i).SetValue(o, cmbPocket(i).Text)
        udtStyleText = CType(o, NewStyleText)
        EnablePocketSettings()
        If i > 4 Then GetDefaultFlapSizes(cmbPocket(i).Text, dHeight, dWidth) : udtSetting.UFLapHeight = dHeight : udtSetting.UFlapWidth = dWidth
        If i <= 4 Then GetDefaultPocketSizes(cmbPocket(i).Text, dHeight, dWidth) : udtSetting.UPocketHeight = dHeight : udtSetting.UPocketWidth = dWidth
        cmbPocketHeight(i).Text = RoundNum(dHeight * udtGlobal.dUnits).ToString
        cmbPocketWidth(i).Text = RoundNum(dWidth * udtGlobal.dUnits).ToString
        SetCollectionsComboPocketSize()
        SetCollectionsComboFlapSize()
        SetCollectionStyleOptions(String.Empty)
    End Sub

    ''' <summary>
    ''' A designer's option button or check box clicked: its field takes the button's Tag and caption, or the
    ''' box's state; then the designer's group is redrafted.
    ''' </summary>
    Friend Sub SetDesignerOption(ctl As DevExpress.XtraEditors.CheckEdit)
        Dim sName As String = If(ctl.Name.StartsWith("opt"), ctl.Name.TrimEnd("0123456789".ToCharArray()), ctl.Name)
        Dim s As String() = Nothing
        If Not StyleOptions.TryGetValue(giGarmentType & sName, s) Then s = StyleOptions(sName)
        If sName.StartsWith("opt") Then
            SetStyleFromOption(ctl, s(0))
        Else
            Dim o As ValueType = udtStyle
            GetType(NewStyle).GetField(s(0)).SetValue(o, ctl.Checked)
            udtStyle = CType(o, NewStyle)
        End If
        If sName = "optWaist" Then udtStyleText.LWaistline = ctl.Text
        If sName = "optGores" Then udtStyle.NumFWaistDarts = udtStyle.NumGores : udtStyle.NumBWaistDarts = udtStyle.NumGores
        UpdateDesigner(s(1), False)
    End Sub
End Module
