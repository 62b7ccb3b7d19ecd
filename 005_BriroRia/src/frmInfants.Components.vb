Partial Public Class frmInfants

    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        If bIsLoading Then Return
        SetComponentTab(e.Page, tabSleeve, tabCollar, tabPocket)
    End Sub

    Private Sub Components_Changed(sender As Object, e As EventArgs) Handles cmbCollar.SelectedIndexChanged, cmbPktBag.SelectedIndexChanged, lstFNeckStyles.Click, lstSleeveStyles.Click, lstSleeveCuffs.Click, lstCollarStyles.Click,
            cmbPocket1.SelectedIndexChanged, cmbPocket2.SelectedIndexChanged, cmbPocket3.SelectedIndexChanged, cmbPocket4.SelectedIndexChanged, cmbPocket5.SelectedIndexChanged, cmbPocket6.SelectedIndexChanged,
            cmbPocket7.SelectedIndexChanged, cmbPocket8.SelectedIndexChanged, optUnderarmSeam1.Click, optUnderarmSeam2.Click
        If bIsLoading OrElse gbLoadStyle Then Return
        SetComponentFromControl(CType(sender, Control))
    End Sub

End Class
