Partial Public Class frmPants

    ''' <summary>The Pocket tab drafts the pockets (giComponentFlag 4), the other tabs the pants (5).</summary>
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        If bIsLoading Then Return
        giComponentFlag = If(e.Page Is XtraTabPage4, 4, 5)
        SetStyleOptions(If(giComponentFlag = 4, "PocketTab", String.Empty))
    End Sub

    Private Sub Pockets_Changed(sender As Object, e As EventArgs) Handles cmbPktBag.SelectedIndexChanged,
            cmbPocket1.SelectedIndexChanged, cmbPocket2.SelectedIndexChanged, cmbPocket3.SelectedIndexChanged, cmbPocket4.SelectedIndexChanged,
            cmbPocket5.SelectedIndexChanged, cmbPocket6.SelectedIndexChanged, cmbPocket7.SelectedIndexChanged, cmbPocket8.SelectedIndexChanged
        If bIsLoading OrElse gbLoadStyle Then Return
        SetComponentFromControl(CType(sender, Control))
    End Sub

End Class
