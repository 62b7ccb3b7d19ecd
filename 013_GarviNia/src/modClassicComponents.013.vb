''' <summary>
''' The neckline, sleeve, cuff, collar and pocket controls of the classic screens, 013's five (frmBlouses,
''' frmDresses, frmJackets, frmJumpsuits, frmSheaths) and 005's six (frmBlouses, frmDresses, frmJackets,
''' frmJumpsuits, frmInfants, frmToddlers): each screen's handler passes its control and calls the one
''' routine here. The pocket lists are read through the shared cmbPocket(), cmbPocketHeight() and
''' cmbPocketWidth() arrays and the band sizes through cmbCollarBandWidth/Height, which the screens'
''' Load...ControlArrays aim at the screen's own controls.
''' </summary>
Module modClassicComponents
    ''' <summary>
    ''' The sleeve, collar and pocket tabs draft their component (giComponentFlag 3, 2, 4), a dress's skirt
    ''' tab or a jumpsuit's pants tab (tabLower) its lower part (5); the other tabs draft the style.
    ''' </summary>
    Friend Sub SetComponentTab(page As DevExpress.XtraTab.XtraTabPage, tabSleeve As DevExpress.XtraTab.XtraTabPage, tabCollar As DevExpress.XtraTab.XtraTabPage, tabPocket As DevExpress.XtraTab.XtraTabPage, Optional tabLower As DevExpress.XtraTab.XtraTabPage = Nothing)
        If page Is tabLower Then
            giComponentFlag = 5
            SetStyleOptions(If(giGarmentType = 3, "DressSkirtTab", "PantsTab"))
        ElseIf page Is tabSleeve Then
            giComponentFlag = 3
            SetStyleOptions("SleeveTab")
        ElseIf page Is tabCollar Then
            giComponentFlag = 2
            SetStyleOptions("CollarTab")
        ElseIf page Is tabPocket Then
            giComponentFlag = 4
            SetStyleOptions("PocketTab")
        ElseIf giComponentFlag <> 1 Then
            giComponentFlag = 1
            SetStyleOptions(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' A control of 005's screens, by its name: the neckline, skirt, sleeve, cuff, collar and pocket lists,
    ''' the back neckline buttons and the sleeve and collar tabs' option groups, boxes and measurement boxes
    ''' (named otherwise than their fields); and 013's screens' lists named otherwise than their fields,
    ''' which set the fields the collection screens' handlers (frmEDresses) set from them.
    ''' </summary>
    Friend Sub SetComponentFromControl(ctl As Control)
        Dim chk As DevExpress.XtraEditors.CheckEdit = TryCast(ctl, DevExpress.XtraEditors.CheckEdit)
        Select Case ctl.Name.TrimEnd("0123456789".ToCharArray())
            Case "lstFNeckStyles"
                udtStyleText.FNeckline = ctl.Text
                GetFrontNeckTag()
                SetStyleOptions("FNeck")
            Case "lstBNeckStyles"
                udtStyleText.BNeckline = ctl.Text
                GetBackNeckTag()
                SetStyleOptions("BNeck")
            Case "lstSkirtStyles"
                udtStyleText.LStyle = ctl.Text
                GetDressSkirtTag()
                SetStyleOptions("DressSkirt")
            Case "lstSleeveStyles" : SetSleeveFromList(ctl)
            Case "lstSleeveCuffs" : SetCuffFromList(ctl)
            Case "lstCollarStyles" : SetCollarFromList(ctl)
            Case "cmbPocket" : SetPocketFromCombos(CInt(ctl.Tag))
            Case "optBNeck" : SetStyleFieldFromOption(chk, "BNeckline", "BNeck")
            Case "optCollarLine" : SetStyleFieldFromOption(chk, "CollarStyleLine", "CollarStyle")
            Case "optLapel" : SetStyleFieldFromOption(chk, "LapelStyle", "LapelStyle")
            Case "optNotchType" : SetStyleFieldFromOption(chk, "NotchShape", String.Empty)
            Case "optShawlNotchType" : SetStyleFieldFromOption(chk, "NotchShape", "ShawlNotchShape")
            Case "optRollType" : SetStyleFieldFromOption(chk, "CollarRollType", String.Empty)
            Case "optPlacket" : SetStyleFieldFromOption(chk, "SleevePlacket", String.Empty)
            Case "optSleeveGodet" : SetStyleFieldFromOption(chk, "SleeveGodetStyle", String.Empty)
            Case "optSlvLength" : SetStyleFieldFromOption(chk, "SleeveLenOption", "SleeveLength")
            Case "optUnderarmSeam" : SetStyleFieldFromOption(chk, "SleeveSeam", "SleeveSeam")
            Case "chkCollarBand" : SetCollarBandFromCheck(chk)
            Case "chkDetachable" : SetStyleFieldFromCheck(chk, "SleeveDetachable", "SleeveConvertible")
            Case "chkSleeveGusset" : SetStyleFieldFromCheck(chk, "SleeveGusset", String.Empty)
            Case "cmbSleeveFlare" : SetSettingFromBox(ctl, "SleeveFlare")
            Case "cmbCollar" : SetSettingFromBox(ctl, "CollarWidth")
            Case "cmbCollarPoints" : SetSettingFromBox(ctl, "CollarPoint")
            Case "cmbPktBag" : SetSettingFromBox(ctl, "BagDepth")
            Case "cmbArmhole" : SetSettingFromBox(ctl, "ArmDropSetting")
            Case "cmbBShoulderDartLen" : SetSettingFromBox(ctl, "BShoulderDartLength")
            Case "cmbBTorsoDartPos" : SetSettingFromBox(ctl, "BTorsoDartPosition")
            Case "cmbKickPleat" : SetSettingFromBox(ctl, "KickPleatHeight")
            Case "cmbFacings" : SetSettingFromBox(ctl, "FacingWidth")
            Case "cmbFUDartLength" : SetSettingFromBox(ctl, "UFDartLength")
            Case "cmbFLDartLength" : SetSettingFromBox(ctl, "LFDartLength")
            Case "cmbBUDartLength" : SetSettingFromBox(ctl, "UBDartLength")
            Case "cmbBLDartLength" : SetSettingFromBox(ctl, "LBDartLength")
            Case "cmbFHemDepth" : SetSettingFromBox(ctl, "FrontHemDepth")
            Case "cmbHem" : SetSettingFromBox(ctl, "HemWidth")
            Case "cmbButton" : SetSettingFromBox(ctl, "ButtonWidth")
            Case "cmbHemCir" : SetSettingFromBox(ctl, "PantHemCir")
            Case "cmbFlare"
                If IsNumeric(ctl.Text) Then SetSettingFromCombo(ctl, "HemFlare") : EnableSettingsByStyle("Flare")
            Case "cmbLength", "cmbSkirtLength" : If IsNumeric(ctl.Text) Then EnableSettingsByStyle("ComboLength")
            Case "cmbNumPleats"
                If IsNumeric(ctl.Text) Then udtStyle.NumPleats = CInt(ctl.Text) : EnableSettingsByStyle(String.Empty)
            Case "cmbStretch"
                udtSetting.StretchType = CType(ctl, DevExpress.XtraEditors.ComboBoxEdit).SelectedIndex
                udtStyleText.StretchFactor = ctl.Text
                EnableSettingsByStyle("StretchType")
            Case "cmbZipperType"
                udtSetting.ZipperType = CType(ctl, DevExpress.XtraEditors.ComboBoxEdit).SelectedIndex
                EnableSettingsByStyle(String.Empty)
        End Select
    End Sub

    Friend Sub SetSleeveFromList(lst As Control)
        udtStyleText.SleeveStyle = lst.Text
        GetSleeveTag()
        SetStyleOptions("SleeveStyle")
    End Sub

    Friend Sub SetCuffFromList(lst As Control)
        udtStyleText.SleeveCuff = lst.Text
        GetSleeveCuffTag()
        SetStyleOptions("SleeveCuffs")
    End Sub

    Friend Sub SetCollarFromList(lst As Control)
        udtStyleText.CollarStyle = lst.Text
        GetCollarTag()
        SetStyleOptions("CollarStyle")
    End Sub

    ''' <summary>
    ''' A pocket list changed: the eight lists (1-4 pockets, 5-8 flaps) set udtStyle, and the changed slot
    ''' (iPocket, the list's Tag) takes its default size.
    ''' </summary>
    Friend Sub SetPocketFromCombos(ByVal iPocket As Integer)
        Dim dHeight, dWidth As Double
        udtStyle.Pocket1 = cmbPocket(1).SelectedIndex : udtStyleText.Pocket1 = cmbPocket(1).Text
        udtStyle.Pocket2 = cmbPocket(2).SelectedIndex : udtStyleText.Pocket2 = cmbPocket(2).Text
        udtStyle.Pocket3 = cmbPocket(3).SelectedIndex : udtStyleText.Pocket3 = cmbPocket(3).Text
        udtStyle.Pocket4 = cmbPocket(4).SelectedIndex : udtStyleText.Pocket4 = cmbPocket(4).Text
        udtStyle.Pocket5 = cmbPocket(5).SelectedIndex : udtStyleText.Pocket5 = cmbPocket(5).Text
        udtStyle.Pocket6 = cmbPocket(6).SelectedIndex : udtStyleText.Pocket6 = cmbPocket(6).Text
        udtStyle.Pocket7 = cmbPocket(7).SelectedIndex : udtStyleText.Pocket7 = cmbPocket(7).Text
        udtStyle.Pocket8 = cmbPocket(8).SelectedIndex : udtStyleText.Pocket8 = cmbPocket(8).Text
        giComponentFlag = 4
        EnablePocketSettings()
        If iPocket > 4 Then
            GetDefaultFlapSizes(cmbPocket(iPocket).Text, dHeight, dWidth)
        Else
            GetDefaultPocketSizes(cmbPocket(iPocket).Text, dHeight, dWidth)
        End If
        cmbPocketHeight(iPocket).Text = RoundNum(dHeight * udtGlobal.dUnits).ToString
        cmbPocketWidth(iPocket).Text = RoundNum(dWidth * udtGlobal.dUnits).ToString
        EnableSettingsByStyle(If(iPocket > 4, "FlapSize", "PktSize"))
    End Sub

    Friend Sub SetCollarBandFromCheck(chk As DevExpress.XtraEditors.CheckEdit)
        udtStyle.CollarBand = chk.Checked
        ' The band sizes are usable only with a band; the collar routine (key "CollarStyle") would clear the band again.
        cmbCollarBandWidth.Enabled = udtStyle.CollarBand
        cmbCollarBandHeight.Enabled = udtStyle.CollarBand
        SetStyleOptions(String.Empty)
    End Sub

    ''' <summary>A measurement box: a number sets udtSetting's sField (in stored units) and redrafts.</summary>
    Friend Sub SetSettingFromBox(cmb As Control, sField As String)
        If Not IsNumeric(cmb.Text) Then Return
        SetSettingFromCombo(cmb, sField)
        EnableSettingsByStyle(String.Empty)
    End Sub

End Module
