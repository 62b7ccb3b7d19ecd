Partial Public Class frmSkirts

    ''' <summary>SetSkirtNumF/BWaistDarts check waist dart button 0 for an unfitted skirt, which this screen lacks:
    ''' the arrays LoadSkirtControlArrays filled take a hidden one (as 007's frmSkirts.FENTEVEX.vb).</summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        FWaistDartBtns(0) = NewKnitOption(optFWaistDarts1, "optFWaistDarts0", 0, "0 Darts", optFWaistDarts1.Properties.RadioGroupIndex)
        BWaistDartBtns(0) = NewKnitOption(optBWaistDarts1, "optBWaistDarts0", 0, "0 Darts", optBWaistDarts1.Properties.RadioGroupIndex)
        FWaistDartBtns(0).Visible = False
        BWaistDartBtns(0).Visible = False
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>The Pocket tab drafts the pockets (giComponentFlag 4), the other tabs the skirt (5).</summary>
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
