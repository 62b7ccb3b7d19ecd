Imports Xunit

Namespace Global.BribeDor.Tests

    ''' <summary>Rules the Men's Library's jobs rest on, through the program's own code.</summary>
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

        <Fact>
        Public Sub SleeveLength_EachButtonTakesItsDefaultLength()
            gbLoadStyle = False
            udtDefault.SleeveShortLen = 9 : udtDefault.SleeveThreeQtrLen = 18
            udtStyle.SleeveLenOption = 1
            GetSleeveLength()
            Assert.Equal(9.0, udtSetting.SleeveLength)
            Assert.Equal("Short", udtStyleText.SleeveLenOption)
            udtStyle.SleeveLenOption = 3
            GetSleeveLength()
            Assert.Equal(18.0, udtSetting.SleeveLength)
        End Sub

        <Fact>
        Public Sub SleeveLength_AnUnknownOptionBecomesTheWristButton()
            gbLoadStyle = False
            udtDefault.SleeveWristLen = 25
            udtStyle.SleeveLenOption = 0
            GetSleeveLength()
            Assert.Equal(4, udtStyle.SleeveLenOption)
            Assert.Equal("Wrist", udtStyleText.SleeveLenOption)
            Assert.Equal(25.0, udtSetting.SleeveLength)
        End Sub

        <Fact>
        Public Sub PantLength_KneeButtonTakesTheKneeLengthAndUnknownBecomesFull()
            gbLoadStyle = False
            udtDefault.PantKneeLen = 22 : udtDefault.PantAnkleLen = 41
            udtStyle.PantLenOption = 3
            GetPantLength()
            Assert.Equal(22.0, udtSetting.PantsFinLength)
            Assert.Equal("Knee", udtStyleText.PantLenOption)
            udtStyle.PantLenOption = 9
            GetPantLength()
            Assert.Equal(5, udtStyle.PantLenOption)
            Assert.Equal(41.0, udtSetting.PantsFinLength)
        End Sub

        <Fact>
        Public Sub PantLength_WhileAStyleLoadsItsLengthIsKept()
            gbLoadStyle = True
            udtSetting.PantsFinLength = 30
            udtStyle.PantLenOption = 1
            GetPantLength()
            gbLoadStyle = False
            Assert.Equal(30.0, udtSetting.PantsFinLength)
        End Sub

        <Fact>
        Public Sub Reprint_DrawsNothingInEvaluationMode()
            MensStart.Start()
            Assert.False(gbRetailMode)
            Dim iBefore As Integer = MensStart.EntityCount(My.MyProject.Forms.frmPrint.CADAll)
            RePrintStyle(gsReprintsPath & "none.pat")
            Assert.Equal(iBefore, MensStart.EntityCount(My.MyProject.Forms.frmPrint.CADAll))
        End Sub

        <Fact>
        Public Sub FrontClosure_AShirtWithoutAFrontOpeningLosesTheWeskitHem()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            MensStart.ClickOption(frm.optClosure1)
            MensStart.ClickOption(frm.optHemShape3)
            Assert.Equal(3, udtStyle.HemShape)
            Assert.True(frm.optHemShape3.Enabled)
            MensStart.ClickOption(frm.optClosure0)
            Assert.Equal(0, udtStyle.UClosure)
            Assert.False(frm.optHemShape3.Enabled)
            Assert.Equal(1, udtStyle.HemShape)
            Assert.Equal("Straight", udtStyleText.HemShape)
        End Sub

    End Class

End Namespace
