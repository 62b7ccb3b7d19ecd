Imports Xunit

''' <summary>
''' Made to Fit (011, BelneVo) through its own code, set up as its start does behind the licence
''' check: data sources and settings from bin\Databases\CameoStyles.sdf, evaluation mode.
''' </summary>
<Collection("BelneVo")>
Public Class MadeToFitTests

    Public Sub New()
        BelneVo.modGlobals.gsSystemPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
        BelneVo.modSettings.GetDataSources()
        BelneVo.modSettings.LoadSettings()
        BelneVo.modGlobals.gbRetailMode = False
        BelneVo.modStructures.udtGlobal.iUnits = 0
        BelneVo.modStructures.udtGlobal.dUnits = 1
        BelneVo.modStructures.udtGlobal.RoundUnits = 3
        BelneVo.modStructures.udtGlobal.BodyType = 0
    End Sub

    Private Shared Function NewBoxes() As FocusedTextBox.FocusedTextBox()
        Dim boxes(20) As FocusedTextBox.FocusedTextBox
        For i As Integer = 0 To 20
            boxes(i) = New FocusedTextBox.FocusedTextBox()
        Next
        Return boxes
    End Function

    Private Shared Function LastHandle(ByVal cad As CADEngine.NET.CADControl) As Long
        Dim lHandle As Long
        cad.Last(lHandle)
        Return lHandle
    End Function

    Private Shared Function NewCAD() As CADEngine.NET.CADControl
        Dim cad As New CADEngine.NET.CADControl()
        cad.CreateControl()
        BelneVo.modGlobals.gActiveCAD = cad
        Return cad
    End Function

    ' Job 1: a client's measurement chart is read from the Charts table
    <Fact>
    Public Sub ClientChartLoadsFromChartsTable()
        BelneVo.modStructures.udtMeas = New BelneVo.modStructures.Measures
        BelneVo.modStructures.udtMeas.ChartName = "Jane Doe"
        BelneVo.modStructures.udtMeas.ChartType = BelneVo.modCameoEnumerations.MeasureChartType.Client
        BelneVo.modMeasuresDB.LoadMeasurementChart()
        Assert.Equal(38.0, BelneVo.modStructures.udtMeas.ChestCir)
        Assert.Equal(30.0, BelneVo.modStructures.udtMeas.WaistCir)
    End Sub

    ' Job 1: the units button switches the chart between inches and centimetres and back
    <Fact>
    Public Sub UnitsButtonTogglesInchesAndCentimetres()
        Dim frm = BelneVo.My.MyProject.Forms.frmMeasure
        BelneVo.modSYSMeasuresForm.MeasureUnitsBtn()
        Assert.Equal(1, BelneVo.modStructures.udtGlobal.iUnits)
        Assert.Equal("CM", frm.btnUnits.Text)
        Assert.Equal(1, BelneVo.modStructures.udtMeas.Units)
        BelneVo.modSYSMeasuresForm.MeasureUnitsBtn()
        Assert.Equal(0, BelneVo.modStructures.udtGlobal.iUnits)
        Assert.Equal(1.0, BelneVo.modStructures.udtGlobal.dUnits)
        Assert.Equal("IN", frm.btnUnits.Text)
    End Sub

    ' Job 1: an optional chart without values is not printed as a section
    <Fact>
    Public Sub EmptyOptionalChartHasNoData()
        BelneVo.modStructures.udtOptionalChart = New BelneVo.modStructures.NewOptionalChart
        Assert.False(BelneVo.modMeasureLibrary.CheckForOptionalData())
        BelneVo.modStructures.udtOptionalChart.UnderBust = 31.5
        Assert.True(BelneVo.modMeasureLibrary.CheckForOptionalData())
    End Sub

    ' Job 2: the measurement page shows a chart in the current units and reads it back in inches
    <Fact>
    Public Sub AlterMeasuresRoundTripInCentimeters()
        BelneVo.modControlArrays.txtMeasure = NewBoxes()
        BelneVo.modStructures.udtGlobal.iUnits = 1
        BelneVo.modStructures.udtGlobal.dUnits = 2.54
        BelneVo.modStructures.udtMeas = New BelneVo.modStructures.Measures
        BelneVo.modStructures.udtMeas.ChestCir = 38
        BelneVo.modAlterMeasures.SetAlterMeasures()
        Assert.Equal("96.52", BelneVo.modControlArrays.txtMeasure(BelneVo.modConstants.mChest).Text)

        BelneVo.modControlArrays.txtMeasure(BelneVo.modConstants.mChest).Text = "101.6"
        BelneVo.modAlterMeasures.GetAlterMeasures()
        Assert.Equal(40.0, BelneVo.modStructures.udtMeas.ChestCir, 3)
    End Sub

    ' Job 2: altering the tagged style for a client moves each point by the client's rule
    <Fact>
    Public Sub AlterationMovesPointsByTheClientsRules()
        BelneVo.modStructures.udtStyle.StyleNum = "MTF100"
        BelneVo.modPatternsDBRecords.LoadPatternRecord()
        Dim cad = NewCAD()
        Assert.True(cad.LoadLAS(BelneVo.modGlobals.gsSystemPath & "\Styles\Patterns\Tags\Women\MTF100.tag"))
        BelneVo.modGlobals.gsClientNames(0) = "Jane Doe"
        BelneVo.modGlobals.gsBaseSizeName = "Size 10"
        BelneVo.modGlobals.giClientCount = 1
        BelneVo.modGlobals.giClientCounter = 0
        BelneVo.modGlobals.giBatchType = BelneVo.modCameoEnumerations.BatchType.SingleClient
        BelneVo.modGlobals.giPieceCounter = 0
        BelneVo.modAlterStyles.StartAlterations()

        ' The front's first line, 0,0 to 8,0, has rules 1 (X +0.5) and 2 (Y +0.25)
        Dim starts As New List(Of String)
        Dim lHandle As Long
        Dim bRet As Boolean = cad.First(lHandle)
        Do While bRet
            Dim dX, dY As Double
            If cad.GetLayer(lHandle) = 43 AndAlso cad.GetPoint(lHandle, 0, dX, dY) Then starts.Add(dX.ToString("0.##", Globalization.CultureInfo.InvariantCulture) & "," & dY.ToString("0.##", Globalization.CultureInfo.InvariantCulture))
            bRet = cad.Next(lHandle)
        Loop
        Assert.Contains("0.5,0", starts)
        Assert.Contains("0,12.25", starts)
    End Sub

    ' Job 3: the rules offered for tagging are the MTFClients rules, after rule 0 (no change)
    <Fact>
    Public Sub TagTreeListsTheClientRules()
        BelneVo.modControlArrays.tvTags = New TreeView()
        BelneVo.modTagTools.LoadTags()
        Dim rules = BelneVo.modControlArrays.tvTags.Nodes.Cast(Of TreeNode)().Select(Function(n) CInt(n.Tag)).ToList()
        Assert.Equal(New Integer() {0, 1, 2, 3, 4}, rules.ToArray())
    End Sub

    ' Job 3: tagging a point keeps the rule in the entity's XData and writes it on layer 47
    <Fact>
    Public Sub AddNewTagStoresRuleOnThePoint()
        Dim cad = NewCAD()
        cad.AddLine(0, 0, 10, 0)
        Dim lLine As Long = LastHandle(cad)
        cad.SetSelected(lLine, True)
        BelneVo.modControlArrays.lblCmd = New Label()
        BelneVo.modStructures.udtPatterns.NumPieces = 1
        BelneVo.modGlobals.giPieceCounter = 0
        BelneVo.modTagTools.StartTags()

        BelneVo.modGlobals.giRuleNum = 3
        BelneVo.modTagTools.AddNewTag(True)
        BelneVo.modGlobals.giRuleNum = 4
        BelneVo.modTagTools.AddNewTag(True)

        Assert.Equal(3L, cad.GetXData(lLine, 1))
        Assert.Equal(4L, cad.GetXData(lLine, 2))
        Dim lText As Long = LastHandle(cad)
        Assert.Equal(47L, cad.GetLayer(lText))
        Assert.Equal("4", cad.GetTextString(lText))
    End Sub

    ' Job 3: without a body side chosen nothing is tagged
    <Fact>
    Public Sub AddNewTagWaitsForABodySide()
        Dim cad = NewCAD()
        cad.AddLine(0, 0, 10, 0)
        Dim lLine As Long = LastHandle(cad)
        cad.SetSelected(lLine, True)
        BelneVo.modControlArrays.lblCmd = New Label()
        BelneVo.modTagTools.StartTags()
        BelneVo.modGlobals.giRuleNum = 2
        BelneVo.modTagTools.AddNewTag(False)
        Assert.Equal(0L, cad.GetXData(lLine, 1))
    End Sub

    ' Job 7: CGR grading measures the entities that belong to a piece
    <Fact>
    Public Sub CGRCounterCountsPieceEntities()
        Dim cad = NewCAD()
        cad.AddLine(0, 0, 10, 0)
        cad.SetXData(LastHandle(cad), 0, 1014)
        cad.AddLine(0, 0, 0, 10)
        cad.AddLine(10, 0, 10, 10)
        cad.SetXData(LastHandle(cad), 0, 1114)
        Assert.Equal(2, BelneVo.modTagTools.GetCGRCounter())
        Assert.Equal(2, BelneVo.modGlobals.glTempHandle.Length)
    End Sub

    ' Job 4: changing a tag rewrites the tag text and the rule of the point it stands on
    <Fact>
    Public Sub ChangeTagRewritesTextAndRule()
        Dim cad = NewCAD()
        cad.AddLine(0, 0, 10, 0)
        Dim lLine As Long = LastHandle(cad)
        cad.SetXData(lLine, 2, 1)
        cad.SetLayer(-1, 47)
        cad.AddText(10, 0, "1")
        Dim lText As Long = LastHandle(cad)
        cad.SetSelected(lText, True)
        BelneVo.modGlobals.giOptClickedFlag = 3
        BelneVo.modTagTools.ChangeTag()
        Assert.Equal("3", cad.GetTextString(lText))
        Assert.Equal(3L, cad.GetXData(lLine, 2))
    End Sub

    ' Job 5: the Locate Point panel divides the selected line into the parts asked for
    <Fact>
    Public Sub LocatePointPanelDividesTheLine()
        Dim cad = NewCAD()
        cad.AddLine(0, 0, 12, 0)
        cad.SetSelected(LastHandle(cad), True)
        BelneVo.My.MyProject.Forms.frmDocker.txtLP1.Text = "4"
        BelneVo.modLocateEvents.LocatePointsEvent(1)
        Dim xs As New List(Of Double)
        Dim lHandle As Long
        Dim bRet As Boolean = cad.First(lHandle)
        Do While bRet
            Dim dX, dY As Double
            If cad.GetKind(lHandle) = 2 AndAlso cad.GetPoint(lHandle, 0, dX, dY) Then xs.Add(Math.Round(dX, 6))
            bRet = cad.Next(lHandle)
        Loop
        Assert.Equal(New Double() {3, 6, 9}, xs.OrderBy(Function(x) x).ToArray())
    End Sub

    ' Job 7: CGR grading adds each tagged line again, moved by the chart's MTFClients rules
    <Fact>
    Public Sub CGRGradeMovesTaggedLines()
        BelneVo.modStructures.udtStyle.StyleNum = "MTF100"
        BelneVo.modPatternsDBRecords.LoadPatternRecord()
        Dim cad = NewCAD()
        Assert.True(cad.LoadLAS(BelneVo.modGlobals.gsSystemPath & "\Styles\Patterns\Tags\Women\MTF100.tag"))
        BelneVo.modStructures.udtMeas.ChartName = "Jane Doe"
        BelneVo.modGlobals.giPieceCounter = 0
        BelneVo.modGradeCGRStyles.StartCGRGrade()

        Dim starts As New List(Of String)
        Dim lHandle As Long
        Dim bRet As Boolean = cad.First(lHandle)
        Do While bRet
            Dim dX, dY As Double
            If cad.GetPoint(lHandle, 0, dX, dY) Then starts.Add(dX.ToString("0.##", Globalization.CultureInfo.InvariantCulture) & "," & dY.ToString("0.##", Globalization.CultureInfo.InvariantCulture))
            bRet = cad.Next(lHandle)
        Loop
        ' The front's first line starts at 0,0 with rule 1 (X +0.5)
        Assert.Contains("0.5,0", starts)
    End Sub

    ' Job 4: the change tags screen opens the style's tagged pattern, its pieces listed
    <Fact>
    Public Sub ChangeTagsScreenOpensTheTaggedPattern()
        BelneVo.modStructures.udtStyle.StyleNum = "MTF100"
        BelneVo.modPatternsDBRecords.LoadPatternRecord()
        BelneVo.modGlobals.gActiveCAD = Nothing
        Dim frm = BelneVo.My.MyProject.Forms.frmChangeTags
        frm.Show()
        Try
            Assert.Same(frm.CAD1, BelneVo.modGlobals.gActiveCAD)
            Assert.Equal(2, frm.tvPatterns.Nodes.Count)
            Dim lHandle As Long
            Assert.True(frm.CAD1.First(lHandle))
        Finally
            frm.Dispose()
        End Try
    End Sub

    ' Job 5: the Scale panel's down buttons lower the percentage by one
    <Fact>
    Public Sub ScalePanelDownButtonLowersThePercentage()
        Dim frm = BelneVo.My.MyProject.Forms.frmDocker
        BelneVo.modGlobals.glCurrUserTool = 2229
        BelneVo.modSYSCADMouseEvents.ShowDocker()
        frm.txtSZ0.Text = "100"
        frm.cmdSZDown0.PerformClick()
        Assert.Equal("99", frm.txtSZ0.Text)
        frm.txtSZ1.Text = "0"
        frm.cmdSZDown1.PerformClick()
        Assert.Equal("0", frm.txtSZ1.Text)
        frm.Hide()
    End Sub

    ' Job 6: the tape measure reads the selected lines' lengths and adds and subtracts them
    <Fact>
    Public Sub TapeMeasureAddsAndSubtractsLengths()
        Dim cad = NewCAD()
        cad.AddLine(0, 0, 10, 0)
        Dim lFirst As Long = LastHandle(cad)
        cad.AddLine(0, 0, 0, 4)
        Dim lSecond As Long = LastHandle(cad)
        Dim frm As New BelneVo.frmTapeMeas()
        frm.Show()
        Try
            cad.SetSelected(lFirst, True)
            frm.btnTM0.PerformClick()
            cad.DeSelectAll()
            cad.SetSelected(lSecond, True)
            frm.btnTM1.PerformClick()
            Assert.Equal("10", frm.txtTM0.Text)
            Assert.Equal("4", frm.txtTM1.Text)
            frm.TMSign0.PerformClick()
            Assert.Equal("14", frm.lblTM0.Text)
            frm.TMSign1.PerformClick()
            Assert.Equal("6", frm.lblTM0.Text)
        Finally
            frm.Dispose()
        End Try
    End Sub

    ' Job 7: the measurement summary is written as a .docx table of the chart's values
    <Fact>
    Public Sub MeasurementSummaryTableIsWrittenAsDocx()
        BelneVo.modStructures.udtMeas = New BelneVo.modStructures.Measures
        BelneVo.modStructures.udtMeas.ChartName = "Jane Doe"
        BelneVo.modStructures.udtMeas.ChartType = BelneVo.modCameoEnumerations.MeasureChartType.Client
        BelneVo.modMeasuresDB.LoadMeasurementChart()
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "p011_summary.docx")
        If IO.File.Exists(sFile) Then IO.File.Delete(sFile)
        BelneVo.modPrintMeasures.PrintMeasurementsRTF(sFile, False, False)
        Dim server As New DevExpress.XtraRichEdit.RichEditDocumentServer()
        Assert.True(server.LoadDocument(sFile, DevExpress.XtraRichEdit.DocumentFormat.OpenXml))
        Assert.Contains("Body Measurements", server.Text)
        Assert.Contains("Jane Doe", server.Text)
        Assert.Contains("38", server.Text)
    End Sub

    ' Rules the jobs rest on: CustomBox's answers and the docker options' tags
    <Fact>
    Public Sub DialogAndDockerValuesFollowTheirCallers()
        Assert.Equal(2, CInt(BelneVo.modCameoEnumerations.CustomBoxResults.Yes))
        Assert.Equal(1, CInt(BelneVo.modCameoEnumerations.CustomBoxResults.No))
        Assert.Equal(1, CInt(BelneVo.modCameoEnumerations.eKind.LINE_CAMEO))
        Assert.Equal(8, CInt(BelneVo.modCameoEnumerations.eKind.ARC_CAMEO))
        Assert.Equal(0, CInt(BelneVo.modEnumerations.EXtendedData.XDataLayer))
        Assert.Equal(11, CInt(BelneVo.modEnumerations.Measurements.Height))
    End Sub

End Class
