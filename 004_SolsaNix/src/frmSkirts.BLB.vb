' Controls 004's code (modBLBControlArrays.vb, modDesignDefaultSaveGlobals) uses on frmSkirts that 005's
' frmSkirts does not hold: 004's bodywear members of the form, created with it.
Partial Public Class frmSkirts
    Friend WithEvents cmbLength As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPanelWidth As New DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>Places the bodywear controls above on a Bodywear page of tabAll (modBLBFormLayout).</summary>
    Private Sub frmSkirts_BLBLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' A new style takes the chart's bodywear defaults for the screen's garment type; this handler
        ' runs before the screen's own Load, whose LoadDesignDefaultsRecord copies them into the settings.
        If gbHideForm = False And gbLoadStyle = False Then LoadBodywearDefaultsRecord(8)
        If tabAll.TabPages.Count > 0 AndAlso tabAll.TabPages(tabAll.TabPages.Count - 1).Name.StartsWith("tabBodywear") Then Return
        Dim page As DevExpress.XtraTab.XtraTabPage = AddBodywearPage(tabAll)
        AddBodywearGroup(page, "Settings", {cmbLength, cmbPanelWidth}, {"Skirt Length:", "Panel Width:"}, "cmbLength,cmbPanelWidth")
    End Sub
End Class
