Partial Public Class frmToddlers

    ''' <summary>The sleeve, collar and pocket tabs draft their component (giComponentFlag 3, 2, 4) as SetComponentTab sets it, through the screen's own routine.</summary>
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        If bIsLoading Then Return
        Dim iFlag As Integer = If(e.Page Is tabSleeve, 3, If(e.Page Is tabCollar, 2, If(e.Page Is tabPocket, 4, 1)))
        If iFlag = 1 And giComponentFlag = 1 Then Return
        giComponentFlag = iFlag
        SetToddlerStyleOptions(Choose(iFlag, String.Empty, "CollarTab", "SleeveTab", "PocketTab").ToString)
    End Sub

    Private Sub Components_Changed(sender As Object, e As EventArgs) Handles cmbCollar.SelectedIndexChanged, cmbPktBag.SelectedIndexChanged, lstFNeckStyles.Click, lstSleeveStyles.Click, lstSleeveCuffs.Click, lstCollarStyles.Click,
            cmbPocket1.SelectedIndexChanged, cmbPocket2.SelectedIndexChanged, cmbPocket3.SelectedIndexChanged, cmbPocket4.SelectedIndexChanged, cmbPocket5.SelectedIndexChanged, cmbPocket6.SelectedIndexChanged,
            cmbPocket7.SelectedIndexChanged, cmbPocket8.SelectedIndexChanged, optUnderarmSeam1.Click, optUnderarmSeam2.Click
        If bIsLoading OrElse gbLoadStyle Then Return
        Dim ctl As Control = CType(sender, Control)
        ' The neckline, sleeve, cuff, collar and underarm seam take the screen's own routine of their group.
        Select Case ctl.Name.TrimEnd("0123456789".ToCharArray())
            Case "lstFNeckStyles" : udtStyleText.FNeckline = ctl.Text : GetFrontNeckTag() : SetToddlerStyleOptions("FNeck")
            Case "lstSleeveStyles" : udtStyleText.SleeveStyle = ctl.Text : GetSleeveTag() : SetToddlerStyleOptions("SleeveStyle")
            Case "lstSleeveCuffs" : udtStyleText.SleeveCuff = ctl.Text : GetSleeveCuffTag() : SetToddlerStyleOptions("SleeveCuff")
            Case "lstCollarStyles" : udtStyleText.CollarStyle = ctl.Text : GetCollarTag() : SetToddlerStyleOptions("CollarStyle")
            Case "optUnderarmSeam" : SetStyleFromOption(CType(ctl, DevExpress.XtraEditors.CheckEdit), "SleeveSeam") : SetToddlerStyleOptions("SleeveSeam")
            Case Else : SetComponentFromControl(ctl)
        End Select
    End Sub

    ''' <summary>
    ''' The toddler screen's option buttons: each sets its style field (the button's Tag and caption) and takes the
    ''' toddler routine of its group (SetToddlerStyleOptions), as the screen's start does for its style.
    ''' </summary>
    Private Shared ReadOnly ToddlerFields As New Dictionary(Of String, String()) From {
        {"optHemSweep", {"HemlineSweep", "HemSweep"}}, {"optHem", {"HemlineTreatment", "HemTreatment"}}, {"optClosure", {"UClosure", "Closure"}},
        {"optWaist", {"LWaist", "PantWaist"}}, {"optLegCut", {"PantLegStyle", "PantLegStyle"}}, {"optPantLength", {"PantLenOption", "Length"}},
        {"optBodLength", {"ULength", "ULength"}}, {"optSkirt", {"LStyle", "SkirtStyle"}}, {"optSkirtYoke", {"LYoke", "SkirtYoke"}},
        {"optLeotardLegCut", {"LeotardLegStyle", "LeotardLegStyle"}}}

    Private Sub ToddlerOptions_Click(sender As Object, e As EventArgs) Handles optBodLength0.Click, optBodLength1.Click, optBodLength2.Click, optBodLength3.Click, optBodLength4.Click, optBodLength5.Click,
            optClosure0.Click, optClosure1.Click, optClosure3.Click, optClosure4.Click, optClosure6.Click, optHem0.Click, optHem1.Click, optHem2.Click,
            optHem8.Click, optHem12.Click, optHemSweep1.Click, optHemSweep2.Click, optHemSweep3.Click, optLegCut1.Click, optLegCut2.Click,
            optLegCut3.Click, optLegCut4.Click, optLegCut5.Click, optLeotardLegCut1.Click, optLeotardLegCut2.Click, optLeotardLegCut3.Click,
            optLeotardLegCut4.Click, optLeotardLegCut5.Click, optLeotardLegCut6.Click, optPantLength1.Click, optPantLength2.Click,
            optPantLength3.Click, optPantLength4.Click, optPantLength5.Click, optSkirt1.Click, optSkirt2.Click, optSkirt3.Click, optSkirt4.Click,
            optSkirt5.Click, optSkirt6.Click, optSkirt7.Click, optSkirt8.Click, optSkirtYoke1.Click, optSkirtYoke2.Click, optSkirtYoke3.Click,
            optWaist1.Click, optWaist3.Click, optWaist4.Click, optWaist10.Click, optWaist12.Click
        If bIsLoading OrElse gbLoadStyle Then Return
        Dim opt As DevExpress.XtraEditors.CheckEdit = CType(sender, DevExpress.XtraEditors.CheckEdit)
        Dim sField As String() = ToddlerFields(opt.Name.TrimEnd("0123456789".ToCharArray()))
        SetStyleFromOption(opt, sField(0))
        SetToddlerStyleOptions(sField(1))
    End Sub

    ''' <summary>The Details tab's boxes: each sets its style field and takes the toddler routine of its group (the placket only redrafts).</summary>
    Private Sub ToddlerChecks_CheckedChanged(sender As Object, e As EventArgs) Handles chkCfBoxPleat.CheckedChanged, chkCbBoxPleat.CheckedChanged, chkShoulderPlacket.CheckedChanged
        If bIsLoading OrElse gbLoadStyle Then Return
        If sender Is chkCfBoxPleat Then
            udtStyle.CFBoxPleat = chkCfBoxPleat.Checked : SetToddlerStyleOptions("CfPleat")
        ElseIf sender Is chkCbBoxPleat Then
            udtStyle.CbBoxPleat = chkCbBoxPleat.Checked : SetToddlerStyleOptions("CbPleat")
        Else
            udtStyle.ShoulderPlacket = chkShoulderPlacket.Checked : SetToddlerStyleOptions(String.Empty)
        End If
    End Sub

End Class
