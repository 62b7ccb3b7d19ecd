' Controls the garment forms' routines (AllFormSettings, modDartsNavigation, modComboSettings) drive when
' the Ethnic designer's reset (ResetPMB08Styles) calls them, and that frmEthnic does not hold, as
' frmEDresses.VELROVEX.vb gives them to the Deco Tops designer: the front dart options besides its own
' optFDarts10/14/15/17, the back darts, the hem shapes, the waist pleats and the shoulder placket.
' Created with the form and placed on a Women page of tabAll (004's modBLBFormLayout).
Partial Public Class frmEthnic
    Friend WithEvents optFDarts0, optFDarts1, optFDarts2, optFDarts3, optFDarts4, optFDarts5, optFDarts6, optFDarts7, optFDarts8, optFDarts9,
        optFDarts11, optFDarts12, optFDarts13, optFDarts16, optFDarts18 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts0, optBDarts1, optBDarts2, optBDarts3, optBDarts4, optBDarts5, optBDarts6, optBDarts7, optBDarts8,
        optBDarts9 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape1, optHemShape2, optHemShape3, optHemShape4, optHemShape5, optHemShape6, optHemShape7, optHemShape8,
        optHemShape9, optHemShape10 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkFWaistPleats, chkBWaistPleats, chkShoulderPlacket As New DevExpress.XtraEditors.CheckEdit

    Private Sub frmEthnic_WomenLoad(sender As Object, e As EventArgs) Handles Me.Load
        If tabAll.TabPages.Count > 0 AndAlso tabAll.TabPages(tabAll.TabPages.Count - 1).Name = "tabWomen" Then Return
        AddWomenDesignerPage(tabAll, {optFDarts0, optFDarts1, optFDarts2, optFDarts3, optFDarts4, optFDarts5, optFDarts6, optFDarts7,
            optFDarts8, optFDarts9, optFDarts11, optFDarts12, optFDarts13, optFDarts16, optFDarts18},
            {optBDarts0, optBDarts1, optBDarts2, optBDarts3, optBDarts4, optBDarts5, optBDarts6, optBDarts7, optBDarts8, optBDarts9},
            {optHemShape1, optHemShape2, optHemShape3, optHemShape4, optHemShape5, optHemShape6, optHemShape7, optHemShape8, optHemShape9,
            optHemShape10}, {chkFWaistPleats, chkBWaistPleats, chkShoulderPlacket})
    End Sub

    ' The designer's measurement lists no first-commit handler carries, each named after the udtSetting field it
    ' sets (Pant Length the PantsFinLength it shows, which the ethnic pants read): they join as the classic
    ' screens' generated MeasureCombos join theirs.
    Private Sub WomenMeasureCombos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBDartPosition.SelectedIndexChanged, cmbFDartPosition.SelectedIndexChanged, cmbGodetHeight.SelectedIndexChanged, cmbGodetWidth.SelectedIndexChanged, cmbCollarBandHeight.SelectedIndexChanged,
            cmbCollarBandWidth.SelectedIndexChanged, cmbFYokeDepth.SelectedIndexChanged, cmbLowWaist.SelectedIndexChanged, cmbPleatWidth.SelectedIndexChanged, cmbSkirtGathers.SelectedIndexChanged,
            cmbSsDrop.SelectedIndexChanged, cmbPantLength.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(CType(sender, Control).Text) Then Return
        SetSettingFromCombo(CType(sender, Control), If(sender Is cmbPantLength, "PantsFinLength", Nothing))
        EnableCollectionsSettingsByStyle(String.Empty)
    End Sub
End Class
