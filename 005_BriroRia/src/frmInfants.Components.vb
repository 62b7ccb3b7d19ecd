Partial Public Class frmInfants

    ''' <summary>The sleeve, collar and pocket tabs draft their component (giComponentFlag 3, 2, 4) as SetComponentTab sets it, through the screen's own routine.</summary>
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        If bIsLoading Then Return
        Dim iFlag As Integer = If(e.Page Is tabSleeve, 3, If(e.Page Is tabCollar, 2, If(e.Page Is tabPocket, 4, 1)))
        If iFlag = 1 And giComponentFlag = 1 Then Return
        giComponentFlag = iFlag
        SetInfantStyleOptions(Choose(iFlag, String.Empty, "CollarTab", "SleeveTab", "PocketTab").ToString)
    End Sub

    Private Sub Components_Changed(sender As Object, e As EventArgs) Handles cmbCollar.SelectedIndexChanged, cmbPktBag.SelectedIndexChanged, lstFNeckStyles.Click, lstSleeveStyles.Click, lstSleeveCuffs.Click, lstCollarStyles.Click,
            cmbPocket1.SelectedIndexChanged, cmbPocket2.SelectedIndexChanged, cmbPocket3.SelectedIndexChanged, cmbPocket4.SelectedIndexChanged, cmbPocket5.SelectedIndexChanged, cmbPocket6.SelectedIndexChanged,
            cmbPocket7.SelectedIndexChanged, cmbPocket8.SelectedIndexChanged, optUnderarmSeam1.Click, optUnderarmSeam2.Click
        If bIsLoading OrElse gbLoadStyle Then Return
        Dim ctl As Control = CType(sender, Control)
        ' The neckline, sleeve, cuff, collar and underarm seam take the screen's own routine of their group.
        Select Case ctl.Name.TrimEnd("0123456789".ToCharArray())
            Case "lstFNeckStyles" : udtStyleText.FNeckline = ctl.Text : GetFrontNeckTag() : SetInfantStyleOptions("FNeck")
            Case "lstSleeveStyles" : udtStyleText.SleeveStyle = ctl.Text : GetSleeveTag() : SetInfantStyleOptions("SleeveStyle")
            Case "lstSleeveCuffs" : udtStyleText.SleeveCuff = ctl.Text : GetSleeveCuffTag() : SetInfantStyleOptions("SleeveCuffs")
            Case "lstCollarStyles" : udtStyleText.CollarStyle = ctl.Text : GetCollarTag() : SetInfantStyleOptions("CollarStyle")
            Case "optUnderarmSeam" : SetStyleFromOption(CType(ctl, DevExpress.XtraEditors.CheckEdit), "SleeveSeam") : SetInfantStyleOptions("SleeveSeam")
            Case Else : SetComponentFromControl(ctl)
        End Select
    End Sub

    ''' <summary>
    ''' The infant screen's closure, hem and skirt buttons: each sets its style field (the button's Tag and caption) and takes
    ''' the infant routine of its group (SetInfantStyleOptions), as the screen's start does for its style.
    ''' </summary>
    Private Sub InfantOptions_Click(sender As Object, e As EventArgs) Handles optClosure0.Click, optClosure1.Click, optClosure3.Click, optClosure6.Click,
            optHem0.Click, optHem1.Click, optHem2.Click, optHem8.Click, optHem12.Click, optSkirt1.Click, optSkirt2.Click
        If bIsLoading OrElse gbLoadStyle Then Return
        Dim opt As DevExpress.XtraEditors.CheckEdit = CType(sender, DevExpress.XtraEditors.CheckEdit)
        Select Case opt.Name.TrimEnd("0123456789".ToCharArray())
            Case "optClosure" : SetStyleFromOption(opt, "UClosure") : SetInfantStyleOptions("Closure")
            Case "optHem" : SetStyleFromOption(opt, "HemlineTreatment") : SetInfantStyleOptions("HemTreatment")
            Case "optSkirt" : SetStyleFromOption(opt, "LStyle") : SetInfantStyleOptions("SkirtStyle")
        End Select
    End Sub

    ''' <summary>The Lapped Shoulder and Shoulder Placket boxes: each sets its style field and takes the infants' shoulder group (SetInfantShoulderOptions).</summary>
    Private Sub InfantChecks_CheckedChanged(sender As Object, e As EventArgs) Handles chkLapShoulder.CheckedChanged, chkShoulderPlacket.CheckedChanged
        If bIsLoading OrElse gbLoadStyle Then Return
        If sender Is chkLapShoulder Then udtStyle.LappedShoulder = chkLapShoulder.Checked Else udtStyle.ShoulderPlacket = chkShoulderPlacket.Checked
        SetStyleOptions("ShoulderOptions")
    End Sub

End Class
