' Controls the garment forms' routines (modDartsNavigation, modComboSettings, AllFormSettings) drive
' when the Deco Tops and Wearable Art designers call them through modCollectionsDartsNavigation and
' modCollectionsComboSettings, and that frmEDresses does not hold: the front dart options besides its
' own optFDarts10/14/15/17, the back darts, the hem shapes, the waist pleats and the shoulder placket.
' Created with the form and placed on a Women page of tabAll (004's modBLBFormLayout); frmEthnic.VELROVEX.vb
' gives the Ethnic designer the same.
Partial Public Class frmEDresses
    Friend WithEvents optFDarts0, optFDarts1, optFDarts2, optFDarts3, optFDarts4, optFDarts5, optFDarts6, optFDarts7, optFDarts8, optFDarts9,
        optFDarts11, optFDarts12, optFDarts13, optFDarts16, optFDarts18 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBDarts0, optBDarts1, optBDarts2, optBDarts3, optBDarts4, optBDarts5, optBDarts6, optBDarts7, optBDarts8,
        optBDarts9 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHemShape1, optHemShape2, optHemShape3, optHemShape4, optHemShape5, optHemShape6, optHemShape7, optHemShape8,
        optHemShape9, optHemShape10 As New DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkFWaistPleats, chkBWaistPleats, chkShoulderPlacket As New DevExpress.XtraEditors.CheckEdit

    Private Sub frmEDresses_WomenLoad(sender As Object, e As EventArgs) Handles Me.Load
        If tabAll.TabPages.Count > 0 AndAlso tabAll.TabPages(tabAll.TabPages.Count - 1).Name = "tabWomen" Then Return
        AddWomenDesignerPage(tabAll, {optFDarts0, optFDarts1, optFDarts2, optFDarts3, optFDarts4, optFDarts5, optFDarts6, optFDarts7,
            optFDarts8, optFDarts9, optFDarts11, optFDarts12, optFDarts13, optFDarts16, optFDarts18},
            {optBDarts0, optBDarts1, optBDarts2, optBDarts3, optBDarts4, optBDarts5, optBDarts6, optBDarts7, optBDarts8, optBDarts9},
            {optHemShape1, optHemShape2, optHemShape3, optHemShape4, optHemShape5, optHemShape6, optHemShape7, optHemShape8, optHemShape9,
            optHemShape10}, {chkFWaistPleats, chkBWaistPleats, chkShoulderPlacket})
    End Sub

    ' The designer's measurement lists no first-commit handler carries, each named after the udtSetting field it
    ' sets: they join as the classic screens' generated MeasureCombos join theirs.
    Private Sub WomenMeasureCombos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBDartPosition.SelectedIndexChanged, cmbFDartPosition.SelectedIndexChanged, cmbGodetHeight.SelectedIndexChanged, cmbGodetWidth.SelectedIndexChanged, cmbKneeDepth.SelectedIndexChanged,
            cmbCollarBandHeight.SelectedIndexChanged, cmbCollarBandWidth.SelectedIndexChanged
        If bIsLoading Or Not IsNumeric(CType(sender, Control).Text) Then Return
        SetSettingFromCombo(CType(sender, Control))
        EnableCollectionsSettingsByStyle(String.Empty)
    End Sub
End Class

''' <summary>The Women page of the collection designers (Deco Tops, Ethnic) with the controls above, in their groups.</summary>
Friend Module modWomenDesignerPage
    Friend Sub AddWomenDesignerPage(tabAll As DevExpress.XtraTab.XtraTabControl, fDarts() As Control, bDarts() As Control,
                                    hemShapes() As Control, pleats() As Control)
        Dim page As DevExpress.XtraTab.XtraTabPage = AddBodywearPage(tabAll, "Women")
        AddBodywearGroup(page, "Front Darts", fDarts,
            {"No Darts", "Side", "French", "Waist", "Shoulder", "Armscye", "Neckline", "Center Front", "Shoulder Princess",
            "Armscye Princess", "Blouson", "Neckline Princess", "Princess Panel", "Side/Waist", "Intersecting Gathered"},
            "optFDarts0,optFDarts1,optFDarts2,optFDarts3,optFDarts4,optFDarts5,optFDarts6,optFDarts7,optFDarts8,optFDarts9,optFDarts11,optFDarts12,optFDarts13,optFDarts16,optFDarts18")
        AddBodywearGroup(page, "Back Darts", bDarts,
            {"No Darts", "Shoulder", "Neckline", "Armscye", "Center Back", "Shoulder Princess", "Armscye Princess", "Neckline Princess",
            "Princess Panel", "Armscye Unsewn"},
            "optBDarts0,optBDarts1,optBDarts2,optBDarts3,optBDarts4,optBDarts5,optBDarts6,optBDarts7,optBDarts8,optBDarts9")
        AddBodywearGroup(page, "Hem Shape", hemShapes,
            {"Straight", "Curved", "V-Front", "V-Center", "V-Side", "Rounded", "V-Back", "Fish Tail", "High/Low", "V Front/Back"},
            "optHemShape1,optHemShape2,optHemShape3,optHemShape4,optHemShape5,optHemShape6,optHemShape7,optHemShape8,optHemShape9,optHemShape10")
        AddBodywearGroup(page, "Pleats and Plackets", pleats,
            {"Front Waist", "Back Waist", "Shoulder Placket"}, "chkFWaistPleats,chkBWaistPleats,chkShoulderPlacket")
    End Sub
End Module
