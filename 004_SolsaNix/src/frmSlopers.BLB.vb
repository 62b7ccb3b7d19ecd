' Controls 004's code (modBLBControlArrays.vb, modDesignDefaultSaveGlobals) uses on frmSlopers that 005's
' frmSlopers does not hold: 004's bodywear members of the form, created with it.
Partial Public Class frmSlopers
    ''' <summary>
    ''' Each field is built by its New initializer when the form is created, so WithEvents has bound
    ''' the Handles clauses below before any Load handler places the control.
    ''' </summary>
    Friend WithEvents chkMastectomy As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbDartOverride As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPantHemMove As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideHipPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSideWaistPoint As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbStretch As New DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' These buttons store their Tag, not the digit in their name, and CInt of an unset Tag
    ''' (Nothing) gives 0.
    ''' </summary>
    Friend WithEvents optBraShape0 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape3 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape4 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit1 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit2 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWaistFit3 As New DevExpress.XtraEditors.CheckEdit

    ''' <summary>Places the bodywear controls above on a Bodywear page of tabAll (modBLBFormLayout).</summary>
    Private Sub frmSlopers_BLBLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' A new style takes the chart's bodywear defaults for the screen's garment type; this handler
        ' runs before the screen's own Load, whose LoadDesignDefaultsRecord copies them into the settings.
        If gbHideForm = False And gbLoadStyle = False Then LoadBodywearDefaultsRecord(1)
        ' A bodywear page already last in tabAll means this setup has run, so the groups are not
        ' added twice; the defaults record above still loads on every call.
        If tabAll.TabPages.Count > 0 AndAlso tabAll.TabPages(tabAll.TabPages.Count - 1).Name.StartsWith("tabBodywear") Then Return
        Dim page As DevExpress.XtraTab.XtraTabPage = AddBodywearPage(tabAll)
        ' Controls, captions and the name list run in the same order, 4 down to 0, so Roundest
        ' goes with optBraShape4 and Minimizer with optBraShape0.
        AddBodywearGroup(page, "Bra Cup Shape", {optBraShape4, optBraShape3, optBraShape2, optBraShape1, optBraShape0}, {"Roundest", "Round", "Oval", "Flat", "Minimizer"}, "optBraShape4,optBraShape3,optBraShape2,optBraShape1,optBraShape0")
        AddBodywearGroup(page, "Waist Fit", {optWaistFit1, optWaistFit2, optWaistFit3}, {"Fitted", "Semi-Fitted", "Unfitted"}, "optWaistFit1,optWaistFit2,optWaistFit3")
        ' The group title names the single combo, so its caption is left empty.
        AddBodywearGroup(page, "Stretch Type", {cmbStretch}, {""}, "cmbStretch")
        AddBodywearGroup(page, "Settings", {chkMastectomy, cmbDartOverride, cmbPantHemMove, cmbSideWaistPoint, cmbSideHipPoint}, {"Mastectomy", "Dart Override:", "Pant Hem Move:", "Side/Waist Point:", "Side/Hip Point:"}, "chkMastectomy,cmbDartOverride,cmbPantHemMove,cmbSideWaistPoint,cmbSideHipPoint")
    End Sub

    ''' <summary>
    ''' After the screen's Load, whose LoadDesignDefaultsRecord puts 005's factory waist fit (the children's
    ''' Unfitted) over the one taken above, a new style takes 004's again, or the chart's, so the Fitting
    ''' Leotard and Fitting Top are Fitted (ResetSloperStyles: udtDefault.WaistFit) and draft their side seams.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        ' Read before MyBase.OnLoad raises Load, because Load handlers can clear gbHideForm and
        ' gbLoadStyle (frmFoundation's Finally sets both to False), which would make every load
        ' look new. Both sides of And are comparisons: a hidden form (gbHideForm True) gives
        ' False.
        Dim bNewStyle As Boolean = gbHideForm = False And gbLoadStyle = False
        MyBase.OnLoad(e)
        ' Garment type 1 matches the LoadBodywearDefaultsRecord(1) call in frmSlopers_BLBLoad.
        If bNewStyle Then LoadBodywearWaistFit(1)
    End Sub

    Private Sub optBraShape_BLBClick(sender As Object, e As EventArgs) Handles optBraShape0.Click, optBraShape1.Click, optBraShape2.Click, optBraShape3.Click, optBraShape4.Click
        ' Clicks raised while bIsLoading is set are ignored, so values being put on the controls
        ' during load are not written back into udtStyle.
        If bIsLoading Then Return
        ' A Tag that is not numeric makes CInt throw, and this handler has no Try.
        udtStyle.BraCupShape = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        ' The caption is kept in udtStyleText next to the number in udtStyle.
        udtStyleText.BraCupShape = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("BraCupShape")
    End Sub

    Private Sub optWaistFit_BLBClick(sender As Object, e As EventArgs) Handles optWaistFit1.Click, optWaistFit2.Click, optWaistFit3.Click
        If bIsLoading Then Return
        udtStyle.WaistFit = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.WaistFit = CType(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetStyleOptions("WaistFit")
    End Sub

    Private Sub chkMastectomy_BLBChanged(sender As Object, e As EventArgs) Handles chkMastectomy.CheckedChanged
        If bIsLoading Then Return
        udtStyle.Mastectomy = chkMastectomy.Checked
        ' On this screen the flag goes through SetStyleOptions, while frmFoundation sends its own
        ' Mastectomy box to EnableSettingsByStyle.
        SetStyleOptions("Mastectomy")
    End Sub

    Private Sub cmbStretch_BLBChanged(sender As Object, e As EventArgs) Handles cmbStretch.SelectedIndexChanged
        If bIsLoading Then Return
        ' The list position is stored, not the text, which goes to StretchFactor; SelectedIndex is
        ' -1 when nothing is selected.
        udtSetting.StretchType = cmbStretch.SelectedIndex
        udtStyleText.StretchFactor = cmbStretch.Text
        EnableSettingsByStyle("StretchType")
    End Sub

    Private Sub cmbDartOverride_BLBChanged(sender As Object, e As EventArgs) Handles cmbDartOverride.SelectedIndexChanged
        ' Blank or non-numeric text returns early and keeps the old setting.
        If bIsLoading Or Not IsNumeric(cmbDartOverride.Text) Then Return
        ' The combo shows display units, and dividing by udtGlobal.dUnits stores the setting's
        ' units: with dUnits 2, a text of 3 stores 1.5.
        udtSetting.DartOverride = CDbl(cmbDartOverride.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbPantHemMove_BLBChanged(sender As Object, e As EventArgs) Handles cmbPantHemMove.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbPantHemMove.Text) Then Return
        ' Same conversion as DartOverride; EnableSettingsByStyle with an empty name then redrafts
        ' without a named option.
        udtSetting.PantHemMove = CDbl(cmbPantHemMove.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSideWaistPoint_BLBChanged(sender As Object, e As EventArgs) Handles cmbSideWaistPoint.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSideWaistPoint.Text) Then Return
        ' Same guard and unit division as the combos above.
        udtSetting.SideWaistPoint = CDbl(cmbSideWaistPoint.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub

    Private Sub cmbSideHipPoint_BLBChanged(sender As Object, e As EventArgs) Handles cmbSideHipPoint.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(cmbSideHipPoint.Text) Then Return
        udtSetting.SideHipPoint = CDbl(cmbSideHipPoint.Text) / udtGlobal.dUnits
        EnableSettingsByStyle(String.Empty)
    End Sub
End Class
