Imports Xunit

Namespace Global.BribeDor.Tests

    ''' <summary>Jobs of the Men's Library, through the program's own code.</summary>
    <Collection("p010")>
    Public Class MensJobTests

        <Fact>
        Public Sub Start_IsTheMensLibraryInEvaluationWithTheMensSampleChart()
            MensStart.Start()
            Assert.False(gbRetailMode)
            Assert.Equal("Cameo© v8 Apparel Software System - Men's Library Evaluation", udtGlobal.ProgramTitle)
            Assert.Equal("Cameo_Sample_Client_Men", udtMeas.ChartName)
            Assert.True(gbChartLoadedFlag)
        End Sub

        <Fact>
        Public Sub Welcome_OpensTheShirtsScreenWithItsStylesAndDraftsTheFirst()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            Assert.Equal(2, giGarmentType)
            Assert.Equal("Shirts", udtStyle.sGarmentType)
            Assert.True(frm.lstMainStyles.ItemCount > 0)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub StyleOptions_ElbowSleeveTakesTheElbowLengthAndRedrafts()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            MensStart.ClickOption(frm.optSlvLength2)
            Assert.Equal(2, udtStyle.SleeveLenOption)
            Assert.Equal("Elbow", udtStyleText.SleeveLenOption)
            Assert.Equal(udtDefault.SleeveElbowLen, udtSetting.SleeveLength)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_PantsScreenDraftsTheLowerStyle()
            MensStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            Assert.Equal(6, giGarmentType)
            Assert.True(frm.lstMainStyles.ItemCount > 0)
            Assert.False(String.IsNullOrEmpty(udtStyleText.LStyle))
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_JacketsScreenDraftsTheFirstStyle()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            Assert.Equal(4, giGarmentType)
            Assert.True(frm.lstMainStyles.ItemCount > 0)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_JumpsuitWithAShoulderGoreDraftsTheGoredPant()
            MensStart.OpenGarmentForm("frmJumpsuits")
            Dim frm = My.MyProject.Forms.frmJumpsuits
            Assert.Equal(5, giGarmentType)
            Assert.True(frm.lstMainStyles.ItemCount > 0)
            MensStart.ClickOption(frm.optFDarts1)
            MensStart.ClickOption(frm.optBDarts5)
            Assert.Equal(1, udtStyle.FDarts)
            Assert.Equal(5, udtStyle.BDarts)
            Assert.Equal(2, udtStyle.LStyle)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_SlopersScreenDraftsTheSloper()
            MensStart.OpenGarmentForm("frmSlopers")
            Assert.Equal(1, giGarmentType)
            Assert.True(MensStart.EntityCount(My.MyProject.Forms.frmSlopers.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_AccessoriesScreenDraftsTheAccessoryPicked()
            MensStart.OpenGarmentForm("frmAccessories")
            Dim frm = My.MyProject.Forms.frmAccessories
            Assert.Equal(9, giGarmentType)
            frm.lstMainStyles.SelectedIndex = 0
            MensStart.ClickOption(frm.lstMainStyles)
            Assert.Equal("Neck Tie", udtStyleText.UStyle)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub Summaries_StyleSummaryTabShowsTheDraftedStyle()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            IO.File.Delete(gsSummaryRTF)
            frm.tabPatterns.SelectedTabPage = frm.tabSummary
            Application.DoEvents()
            Assert.True(IO.File.Exists(gsSummaryRTF))
            Assert.Contains(udtStyleText.UStyle, frm.rtfSummary.Text)
        End Sub

        <Fact>
        Public Sub Defaults_ShirtDefaultsAreSavedAsTheChartsRecords()
            MensStart.OpenGarmentForm("frmShirts")
            GarmentToolbars("tbDefaults")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmDefaults
            Assert.True(frm.Visible)
            Assert.False(String.IsNullOrEmpty(frm.rtfDefaults.Text))
            frm.btnSave.PerformClick()
            Application.DoEvents()
            Assert.True(CheckforDesignDefaultsRecord())
            Assert.True(CheckforFitDefaultsRecord())
            frm.btnDone.PerformClick()
            Application.DoEvents()
            Assert.Equal("frmShirts", gsFormFlag)
        End Sub

        <Fact>
        Public Sub StyleOptions_KneeLengthPantsTakeTheKneeLengthAndNoBandHem()
            MensStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            MensStart.ClickOption(frm.optPantLength3)
            Assert.Equal(3, udtStyle.PantLenOption)
            Assert.Equal(udtDefault.PantKneeLen, udtSetting.PantsFinLength)
            Assert.False(frm.optHem2.Enabled)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

    End Class

End Namespace
