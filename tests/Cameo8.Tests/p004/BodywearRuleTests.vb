Imports Xunit

Namespace Global.SolsaNix.Tests

    ''' <summary>Rules the bodywear jobs rest on.</summary>
    <Collection("p004")>
    Public Class BodywearRuleTests

        <Fact>
        Public Sub FactoryFit_FillsMissingLengthsFromTheChartAndClearsTheFitAdjustments()
            BodywearStart.Start()
            gdSideseam = 0
            gdWristCir = 0
            udtDefault.FChestWidth = 1.5
            LoadFactoryFitDefaultSettings()
            Assert.Equal(RoundNum(udtMeas.Height - udtMeas.Cb - 8), gdSideseam)
            Assert.Equal(8.0, gdWristCir)
            Assert.Equal(0.0, udtDefault.FChestWidth)
            Assert.True(udtDefault.ZeroEase)
            Assert.False(udtDefault.WildCut)
        End Sub

        <Fact>
        Public Sub GarmentTypes_TheBodywearScreensAndTheirDesignerColumns()
            Assert.Equal("frmFoundation", BodywearStart.FormFor(10))
            Assert.Equal("frmActivewear", BodywearStart.FormFor(11))
            Assert.Equal("Foundation", GetGarmentTypeName(10))
            Assert.Equal("Activewear", GetGarmentTypeName(11))
        End Sub

        <Fact>
        Public Sub StyleTag_PantStylesKeepTheirNumbers()
            BodywearStart.Start()
            udtStyle.sGarmentType = "Pants"
            Dim iTag As Integer = 0
            GetMainStyleTag("Booty Shorts", iTag)
            Assert.Equal(4, iTag)
            GetMainStyleTag("Bike Pants", iTag)
            Assert.Equal(7, iTag)
        End Sub

        <Fact>
        Public Sub PantLength_DisablingTheLengthsOutsideALoadGoesBackToTheFullPant()
            BodywearStart.OpenGarmentType(11)
            BodywearStart.PickStyle("Leotard")
            udtStyle.PantLenOption = 2
            gbLoadStyle = False
            EnablePantLengthOptions(False)
            Assert.Equal(5, udtStyle.PantLenOption)
            Assert.Equal("Pant", udtStyleText.PantLenOption)
            Assert.False(PantLengthBtns(1).Enabled)
            Assert.Equal(CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString, cmbPantLength.Text)
        End Sub

    End Class

End Namespace
