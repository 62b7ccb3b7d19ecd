Imports Xunit

Namespace Global.BribeDor.Tests

    ''' <summary>Rules the Men's Library's fit defaults rest on, through the program's own code.</summary>
    <Collection("p010")>
    Public Class MensRuleTests

        <Fact>
        Public Sub TummyAdjustment_IsHalfTheWaistOverTheChest()
            udtMeas.ChestCir = 36
            udtMeas.WaistCir = 38
            GetTummyAdjustment()
            Assert.Equal(1.0, udtDefault.TummyAdj)
            Assert.Equal(1.0, udtSetting.TummyAdj)
        End Sub

        <Fact>
        Public Sub TummyAdjustment_IsZeroWhenTheWaistIsNotOverTheChest()
            udtMeas.ChestCir = 40
            udtMeas.WaistCir = 40
            GetTummyAdjustment()
            Assert.Equal(0.0, udtDefault.TummyAdj)
        End Sub

    End Class

End Namespace
