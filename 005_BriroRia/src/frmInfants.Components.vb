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

End Class
