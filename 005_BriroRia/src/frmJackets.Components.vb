Partial Public Class frmJackets

    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        If bIsLoading Then Return
        SetComponentTab(e.Page, tabSleeve, tabCollar, tabPocket)
    End Sub

    Private Sub Components_Changed(sender As Object, e As EventArgs) Handles chkCollarBand.CheckedChanged, chkDetachable.CheckedChanged, chkSleeveGusset.CheckedChanged, cmbSleeveFlare.SelectedIndexChanged, cmbCollar.SelectedIndexChanged, cmbCollarPoints.SelectedIndexChanged,
            cmbPktBag.SelectedIndexChanged, lstFNeckStyles.Click, lstSleeveStyles.Click, lstSleeveCuffs.Click, lstCollarStyles.Click, cmbPocket1.SelectedIndexChanged,
            cmbPocket2.SelectedIndexChanged, cmbPocket3.SelectedIndexChanged, cmbPocket4.SelectedIndexChanged, cmbPocket5.SelectedIndexChanged, cmbPocket6.SelectedIndexChanged, cmbPocket7.SelectedIndexChanged,
            cmbPocket8.SelectedIndexChanged, optBNeck1.Click, optBNeck2.Click, optBNeck3.Click, optBNeck4.Click, optBNeck5.Click,
            optBNeck6.Click, optBNeck7.Click, optBNeck8.Click, optBNeck9.Click, optBNeck14.Click, optCollarLine1.Click,
            optCollarLine2.Click, optCollarLine3.Click, optLapel1.Click, optLapel2.Click, optLapel3.Click, optNotchType1.Click,
            optNotchType2.Click, optShawlNotchType1.Click, optShawlNotchType2.Click, optShawlNotchType3.Click, optRollType1.Click, optRollType2.Click,
            optRollType3.Click, optRollType4.Click, optPlacket0.Click, optPlacket1.Click, optPlacket2.Click, optPlacket3.Click,
            optSleeveGodet1.Click, optSleeveGodet2.Click, optSleeveGodet3.Click, optSlvLength1.Click, optSlvLength2.Click, optSlvLength3.Click,
            optSlvLength4.Click, optUnderarmSeam1.Click, optUnderarmSeam2.Click, optUnderarmSeam3.Click, optUnderarmSeam4.Click, optUnderarmSeam5.Click,
            optUnderarmSeam6.Click
        If bIsLoading OrElse gbLoadStyle Then Return
        SetComponentFromControl(CType(sender, Control))
    End Sub

End Class
