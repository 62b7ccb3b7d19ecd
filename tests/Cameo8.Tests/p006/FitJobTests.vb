Imports Xunit

Namespace Global.DrameTo.Tests

    ''' <summary>One test per job of Fit Garments, through the program's own code, from its start.</summary>
    <Collection("p006")>
    Public Class FitJobTests

        <Fact>
        Public Sub Start_RunsInEvaluationModeWithTheSampleWomenChart()
            FitStart.Start()
            Assert.False(gbRetailMode)
            Assert.Equal("Cameo v8 Fit Garments - Evaluation", udtGlobal.ProgramTitle)
            Assert.Equal("Cameo_Sample_Client_Women", udtMeas.WomensChartName)
            Assert.StartsWith("Chart: Cameo_Sample_Client_", My.MyProject.Forms.frmMain.sbChartName.Caption)
            Assert.Equal(11, udtGlobal.CameoModule)
        End Sub

        <Theory>
        <InlineData(0, "frmWSlopers", 13)>
        <InlineData(1, "frmMSlopers", 6)>
        <InlineData(2, "frmCSlopers", 9)>
        Public Sub FitGarments_OpensTheSloperScreenOfTheChartsBodyType(iBodyType As Integer, sForm As String, iStyles As Integer)
            Dim frm = FitStart.OpenSloperScreen(iBodyType)
            Assert.Equal(sForm, frm.Name)
            Assert.True(frm.Visible)
            Assert.Equal(sForm, gsFormFlag)
            Assert.Equal(iStyles, CType(lstMainStyles, DevExpress.XtraEditors.ImageListBoxControl).ItemCount)
            Assert.Same(CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl), gActiveCAD)
            ' the first sloper of the body type is drafted at once
            Assert.Equal(GetSloperStyles(iBodyType)(0), udtStyleText.UStyle)
            Assert.True(FitStart.EntityCount(gActiveCAD) > 0)
            Assert.Empty(FitStart.Boxes)
        End Sub

        <Theory>
        <InlineData(0, "Sheath")> <InlineData(0, "Dress")> <InlineData(0, "Princess Sheath")> <InlineData(0, "Strapless Sheath")>
        <InlineData(0, "Slacks")> <InlineData(0, "Skirt")> <InlineData(0, "Knit Sheath")> <InlineData(0, "Knit Pants")>
        <InlineData(0, "Knit Skirt")> <InlineData(0, "Leotard")> <InlineData(0, "Bodysuit")> <InlineData(0, "Bra")> <InlineData(0, "Corset")>
        <InlineData(1, "Shirt")> <InlineData(1, "Slacks")> <InlineData(1, "Knit Shirt")> <InlineData(1, "Knit Pants")>
        <InlineData(1, "Leotard")> <InlineData(1, "Jumpsuit")>
        <InlineData(2, "Top")> <InlineData(2, "Dress")> <InlineData(2, "Skirt")> <InlineData(2, "Slacks")> <InlineData(2, "Knit Shirt")>
        <InlineData(2, "Knit Pants")> <InlineData(2, "Knit Skirt")> <InlineData(2, "Leotard")> <InlineData(2, "Bodysuit")>
        Public Sub StyleList_DraftsTheSloperIntoCAD1(iBodyType As Integer, sStyle As String)
            If gsFormFlag <> {"frmWSlopers", "frmMSlopers", "frmCSlopers"}(iBodyType) Then FitStart.OpenSloperScreen(iBodyType)
            gActiveCAD.ClearDrawing()
            FitStart.Boxes.Clear()
            FitStart.PickStyle(sStyle)
            Assert.Equal(sStyle, udtStyleText.UStyle)
            Assert.Equal("Style Name: " & sStyle, My.MyProject.Forms.frmMain.sbStyleName.Caption)
            Assert.True(FitStart.EntityCount(gActiveCAD) > 20)
            Assert.Empty(FitStart.Boxes)
        End Sub

        <Theory>
        <InlineData("Sheath")> <InlineData("Dress")>
        Public Sub WomenSheath_BackArmholeMatchesTheFrontAndTheCapDifferenceIsANumber(sStyle As String)
            FitStart.OpenSloperScreen(0)
            FitStart.PickStyle(sStyle)
            ' the bust point comes from the chart's bust depth, not 0 (above the shoulder)
            Assert.Equal(udtMeas.BustDepth, udtSetting.DartPtVert)
            Assert.InRange(gdBArmLength, gdFArmLength - 3, gdFArmLength + 3)
            Assert.False(Double.IsNaN(gdCapDiff))
        End Sub

        <Fact>
        Public Sub Summary_TheStyleSummaryDocumentShowsTheSloper()
            FitStart.OpenSloperScreen(0)
            IO.File.Delete(gsSummaryRTF.Replace("\", "/"))
            FitStart.PickStyle("Knit Skirt")
            Assert.True(IO.File.Exists(gsSummaryRTF.Replace("\", "/")))
            Dim sText As String = CType(rtfSummary, DevExpress.XtraRichEdit.RichEditControl).Document.Text
            Assert.Contains("Fit Garment", sText)
            Assert.Contains("Knit Skirt", sText)
            Assert.Empty(FitStart.Boxes)
        End Sub

    End Class

End Namespace
