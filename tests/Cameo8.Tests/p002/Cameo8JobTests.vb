Imports Xunit

Namespace Global.Cameo8.P002Tests

    ''' <summary>One test per job of Cameo8, through the program's own code.</summary>
    <Collection("p002")>
    Public Class Cameo8JobTests

        <Fact>
        Public Sub Start_RunsInEvaluationModeAndContinuesToTheWelcomeScreen()
            Cameo8Start.Start()
            Assert.False(gbRetailMode)
            Assert.EndsWith(" - Evaluation", udtGlobal.ProgramTitle)
            Assert.True(My.MyProject.Forms.frmLicense1.Visible)
            My.MyProject.Forms.frmLicense1.btnContinue.PerformClick()
            Application.DoEvents()
            Assert.True(My.MyProject.Forms.frmWelcome.Visible)
        End Sub

        <Fact>
        Public Sub Welcome_AnAbsentCompanionProgramIsSkipped()
            Cameo8Start.OpenForm("frmWelcome")
            Assert.False(IO.File.Exists(gsSystemPath & "\CameoGRD8.exe"))
            My.MyProject.Forms.frmWelcome.btnGRD.PerformClick()
            Application.DoEvents()
            Assert.True(My.MyProject.Forms.frmWelcome.Visible)
        End Sub

        <Theory>
        <InlineData("frmMaterials", "frmMaterials")>
        <InlineData("frmVendors", "frmVendors")>
        <InlineData("frmClients", "frmClients")>
        <InlineData("frmSettings", "frmSettings")>
        <InlineData("frmMeasure", "frmMeasure")>
        <InlineData("frmReport", "frmReport")>
        <InlineData("frmPatterns", "frmPatternSetup")>
        <InlineData("frmSpecs", "frmSpecSetup")>
        <InlineData("frmStyles", "frmStyles")>
        Public Sub Welcome_EachScreenOpensInsideTheMainWindow(sFlag As String, sForm As String)
            Cameo8Start.OpenForm(sFlag)
            Dim frm As Form = My.MyProject.Forms.frmMain.MdiChildren.FirstOrDefault(Function(f) f.Name = sForm)
            Assert.NotNull(frm)
            Assert.True(frm.Visible)
            frm.Close()
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub Costing_LabourAndTotalManufacturingCost()
            Cameo8Start.Start()
            Dim frm = My.MyProject.Forms.frmCosting
            udtCosting = New NewStyleCost
            udtCosting.Patterns0 = 2 : udtCosting.Patterns1 = 10       ' 20.00
            udtCosting.Sewing0 = 3 : udtCosting.Sewing1 = 12.5         ' 37.50
            udtCosting.MaterialsCost = 42.5
            udtCosting.ILabor = 10                                      ' 10% of 57.50 = 5.75
            udtCosting.ICosts = 20                                      ' 20% of 100.00 = 20.00
            frm.CalcLaborCost()
            frm.CalcTotalMfgCost()
            Assert.Equal(57.5, udtCosting.DLabor)
            Assert.Equal(125.75, udtCosting.TotalMfgCost)
        End Sub

        <Fact>
        Public Sub Styles_DateFilterShowsOnlyStylesCreatedInTheRange()
            Cameo8Start.OpenForm("frmStyles")
            udtShow.ShowView = eShowView.Date_Range
            udtShow.ShowSeason = "All"
            udtShow.ShowGarmentType = "All"
            udtShow.ShowBodyType = eBodyType.Women
            frmFilter.SetDateRange(New Date(2025, 3, 2), New Date(2025, 2, 28))
            Assert.Equal(New Date(2025, 2, 28), udtShow.ShowFrom)
            LoadStylesListBox()
            Dim styles = modSMControlArrays.tvStyles.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToList()
            Assert.Contains("ST100", styles)
            Assert.DoesNotContain("MTF100", styles)
            udtShow.ShowView = eShowView.All
            LoadStylesListBox()
            Assert.Contains("MTF100", modSMControlArrays.tvStyles.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToList())
        End Sub

        <Fact>
        Public Sub Colors_PaletteIsSavedLoadedAndDeleted()
            Cameo8Start.Start()
            udtColor.Name = "P002 Test Palette"
            If CheckForColorName() Then DeleteColorPalette()
            udtColor.Name = "P002 Test Palette"
            udtColor.NumColors = 2
            ReDim udtColor.Color(10) : ReDim udtColor.ColorCode(10) : ReDim udtColor.ColorName(10)
            udtColor.Color(0) = Color.Red : udtColor.ColorCode(0) = "R9" : udtColor.ColorName(0) = "Cherry"
            udtColor.Color(1) = Color.Navy : udtColor.ColorCode(1) = "N9" : udtColor.ColorName(1) = "Navy"
            SaveColorRecord()
            Assert.True(CheckForColorName())
            udtColor.NumColors = 0
            ReDim udtColor.Color(10) : ReDim udtColor.ColorCode(10) : ReDim udtColor.ColorName(10)
            LoadColorRecord()
            Assert.Equal(2, udtColor.NumColors)
            Assert.Equal(Color.Navy.ToArgb(), udtColor.Color(1).ToArgb())
            Assert.Equal("Cherry", udtColor.ColorName(0))
            DeleteColorPalette()
            udtColor.Name = "P002 Test Palette"
            Assert.False(CheckForColorName())
        End Sub

        <Fact>
        Public Sub Clients_SummaryIsWrittenAsDocx()
            Cameo8Start.Start()
            udtClient = New NewClient With {.FirstName = "Jane", .LastName = "Doe", .City = "Dallas", .Notes = "Prefers knits", .Photo = ""}
            Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "p002_Client.docx")
            If IO.File.Exists(sFile) Then IO.File.Delete(sFile)
            PrintClientRTF(sFile)
            Assert.True(IO.File.Exists(sFile))
            Dim srv As New DevExpress.XtraRichEdit.RichEditDocumentServer
            Assert.True(srv.LoadDocument(sFile, DevExpress.XtraRichEdit.DocumentFormat.OpenXml))
            Assert.Contains("Jane Doe", srv.Text)
            Assert.Contains("Prefers knits", srv.Text)
        End Sub

        <Fact>
        Public Sub PatternSelect_CopiesTheBasePatternToTheStyle()
            Cameo8Start.Start()
            udtGlobal.BodyType = eBodyType.Women
            udtGlobal.PatternType = PatternTypeNum.Base
            GetPatternFilePath()
            IO.Directory.CreateDirectory(IO.Path.GetFullPath(gsFilePath))
            IO.File.WriteAllText(IO.Path.GetFullPath(gsFilePath & "P002Base" & gsFileExt), "LAS")
            Assert.Contains("P002Base", frmPatternSelect.GetBasePatterns())
            Assert.True(frmPatternSelect.CopyPatternToStyle("P002Base", "P002STYLE"))
            Assert.True(IO.File.Exists(IO.Path.GetFullPath(gsFilePath & "P002STYLE" & gsFileExt)))
            Assert.False(frmPatternSelect.CopyPatternToStyle("NoSuchPattern", "P002STYLE"))
            IO.File.Delete(IO.Path.GetFullPath(gsFilePath & "P002Base" & gsFileExt))
            IO.File.Delete(IO.Path.GetFullPath(gsFilePath & "P002STYLE" & gsFileExt))
        End Sub

        <Fact>
        Public Sub Stripes_LinesAreReadAsDistanceAndColour()
            Dim d() As Double = Nothing
            Dim c() As Color = Nothing
            Dim sError As String = ""
            Assert.True(frmStripes.ParseStripes({"0.5, Red", "", "1.5, #0000FF"}, 2, d, c, sError))
            Assert.Equal({0.5, 1.5}, d)
            Assert.Equal(Color.Red.ToArgb(), c(0).ToArgb())
            Assert.Equal(Color.Blue.ToArgb(), c(1).ToArgb())
            Assert.False(frmStripes.ParseStripes({"3, Red"}, 2, d, c, sError))
            Assert.Contains("outside the repeat", sError)
            Assert.False(frmStripes.ParseStripes({"abc"}, 2, d, c, sError))
        End Sub

        <Fact>
        Public Sub SpecTemplate_BlankLinesAreLeftOut()
            frmSpecTemplate.SetDescriptions({"Chest", " ", "Waist  ", ""})
            Assert.Equal(2, udtSpecTemplate.SpecDescCount)
            Assert.Equal("Waist", udtSpecTemplate.SpecDesc(1))
        End Sub

        <Fact>
        Public Sub PatternInfo_PieceTypesFollowTheGarmentGroup()
            Assert.Contains("Skirt", GetPieceTypes(8))
            Assert.DoesNotContain("Sleeve", GetPieceTypes(8))
            Assert.Contains("Pant", GetPieceTypes(9))
        End Sub

        <Fact>
        Public Sub Activation_ButtonsAreDisabledInEvaluationMode()
            Cameo8Start.OpenForm("frmModules")
            Assert.False(My.MyProject.Forms.frmModules.btnUnlockOnline.Enabled)
            Assert.False(My.MyProject.Forms.frmModules.btnUnlockPhone.Enabled)
        End Sub

    End Class

End Namespace
