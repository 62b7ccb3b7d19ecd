Imports Xunit

''' <summary>
''' Made to Fit (BelneVo) through its own code, set up as its start does behind the licence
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

    ''' <summary>Runs a command, pressing the first button of each message box it shows; returns their texts.</summary>
    Private Shared Function Answering(ByVal command As Action) As List(Of String)
        Dim shown As New List(Of String)
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 Dim dlg = Application.OpenForms.OfType(Of BelneVo.frmDialog)().FirstOrDefault(Function(f) f.Visible)
                                 If dlg Is Nothing Then Exit Sub
                                 shown.Add(dlg.lblInfo.Text)
                                 dlg.btn0.PerformClick()
                             End Sub
        tmr.Start()
        command()
        tmr.Stop()
        Return shown
    End Function

    ''' <summary>The welcome screen's button pressed; returns the tag setup screen it opens.</summary>
    Private Shared Function FromWelcome(ByVal button As Func(Of BelneVo.frmWelcome, Button)) As BelneVo.frmTagsSetup
        BelneVo.My.MyProject.Forms.frmMain.Show()
        Dim welcome = BelneVo.My.MyProject.Forms.frmWelcome
        welcome.Show()
        button(welcome).PerformClick()
        Return BelneVo.My.MyProject.Forms.frmTagsSetup
    End Function

    Private Shared Sub PickStyle(ByVal tv As TreeView, ByVal sStyle As String)
        tv.SelectedNode = tv.Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag) = sStyle)
    End Sub

    ''' <summary>Alter Patterns: MTF100 from base Size 10 for the clients picked, and Alter pressed.</summary>
    Private Shared Function OpenAlterMTF100(ByVal ParamArray sClients() As String) As BelneVo.frmAlter
        BelneVo.My.MyProject.Forms.frmMain.Show()
        Dim setup = BelneVo.My.MyProject.Forms.frmAlterSetup
        setup.Show()
        PickStyle(setup.tvStyles, "MTF100")
        setup.cboBaseSize.SelectedItem = "Size 10"
        For Each sClient As String In sClients
            setup.lstCharts.SetSelected(setup.lstCharts.Items.IndexOf(sClient), True)
        Next
        setup.btnAlter.PerformClick()
        Return BelneVo.My.MyProject.Forms.frmAlter
    End Function

    ''' <summary>The same, and Grade pressed.</summary>
    Private Shared Function AlterMTF100(ByVal ParamArray sClients() As String) As BelneVo.frmAlter
        Dim frm = OpenAlterMTF100(sClients)
        frm.btnGrade.PerformClick()
        Return frm
    End Function

    ''' <summary>frmAlter's measurement page: the client's chest, waist, hip and height typed in and Save Client Chart pressed.</summary>
    Private Shared Sub SaveClientChart(ByVal frm As BelneVo.frmAlter, ByVal ParamArray sValues() As String)
        frm.tabAll.SelectedTabPageIndex = 1
        frm.txtChest.Text = sValues(0)
        frm.txtWaist.Text = sValues(1)
        frm.txtHip.Text = sValues(2)
        frm.txtHeight.Text = sValues(3)
        frm.btnSaveChart.PerformClick()
        frm.tabAll.SelectedTabPageIndex = 0
    End Sub

    ''' <summary>Width and length of the lines whose XData 0 is lTag: a piece's (front 1001, back 1101) or its altered copy's (1043, 1143).</summary>
    Private Shared Function PieceSize(ByVal cad As CADEngine.NET.CADControl, ByVal lTag As Long) As Double()
        Dim xs As New List(Of Double), ys As New List(Of Double)
        Dim lHandle As Long
        Dim bRet As Boolean = cad.First(lHandle)
        Do While bRet
            If cad.GetKind(lHandle) = 1 AndAlso cad.GetXData(lHandle, 0) = lTag Then
                For i As Integer = 0 To 1
                    Dim dX, dY As Double
                    cad.GetPoint(lHandle, i, dX, dY)
                    xs.Add(dX)
                    ys.Add(dY)
                Next
            End If
            bRet = cad.Next(lHandle)
        Loop
        Return {Math.Round(xs.Max() - xs.Min(), 2), Math.Round(ys.Max() - ys.Min(), 2)}
    End Function

    ''' <summary>Puts back what the alterations change in the data: Jane Doe's sample chart, MTFDone, the saved patterns.</summary>
    Private Shared Sub RestoreSampleData()
        Using cn As New System.Data.SqlServerCe.SqlCeConnection(BelneVo.modGlobals.gsStylesData)
            cn.Open()
            Using cmd As New System.Data.SqlServerCe.SqlCeCommand("UPDATE Charts SET Chest = 38, Waist = 30, Hip = 40, Height = 64 WHERE ChartName = 'Jane Doe'; UPDATE Styles SET MTFDone = 0 WHERE StyleNum = 'MTF100'", cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        For Each sFile As String In IO.Directory.GetFiles(BelneVo.modGlobals.gsSystemPath & "/Styles/Patterns/Clients/Women", "MTF100_*")
            IO.File.Delete(sFile)
        Next
    End Sub

    ' A client's measurement chart is read from the Charts table
    <Fact>
    Public Sub ClientChartLoadsFromChartsTable()
        BelneVo.modStructures.udtMeas = New BelneVo.modStructures.Measures
        BelneVo.modStructures.udtMeas.ChartName = "Jane Doe"
        BelneVo.modStructures.udtMeas.ChartType = BelneVo.modCameoEnumerations.MeasureChartType.Client
        BelneVo.modMeasuresDB.LoadMeasurementChart()
        Assert.Equal(38.0, BelneVo.modStructures.udtMeas.ChestCir)
        Assert.Equal(30.0, BelneVo.modStructures.udtMeas.WaistCir)
    End Sub

    ' The units button switches the chart between inches and centimetres and back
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

    ' An optional chart without values is not printed as a section
    <Fact>
    Public Sub EmptyOptionalChartHasNoData()
        BelneVo.modStructures.udtOptionalChart = New BelneVo.modStructures.NewOptionalChart
        Assert.False(BelneVo.modMeasureLibrary.CheckForOptionalData())
        BelneVo.modStructures.udtOptionalChart.UnderBust = 31.5
        Assert.True(BelneVo.modMeasureLibrary.CheckForOptionalData())
    End Sub

    ' The measurement page shows a chart in the current units and reads it back in inches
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

    ' Altering MTF100 from Size 10 follows the client's chart: each piece widens by a quarter
    ' of the chest, waist and hip the client has over the base, a taller client's piece is longer
    ' below the waist, and a chart equal to the base gives the base
    <Fact>
    Public Sub AlterationFollowsTheClientsChart()
        Try
            Dim frm = AlterMTF100("Jane Doe")
            Dim base = {PieceSize(frm.CAD1, 1001), PieceSize(frm.CAD1, 1101)}
            Dim jane = {PieceSize(frm.CAD1, 1043), PieceSize(frm.CAD1, 1143)}
            ' chest 50, waist 44, hip 52, height 70 for Jane's 38, 30, 40 and 64
            SaveClientChart(frm, "50", "44", "52", "70")
            frm.btnBack.PerformClick()
            frm = AlterMTF100("Jane Doe")
            Dim bigger = {PieceSize(frm.CAD1, 1043), PieceSize(frm.CAD1, 1143)}
            SaveClientChart(frm, "36", "28", "38", "64")
            frm.btnBack.PerformClick()
            frm = AlterMTF100("Jane Doe")
            Dim same = {PieceSize(frm.CAD1, 1043), PieceSize(frm.CAD1, 1143)}
            frm.Dispose()
            For p As Integer = 0 To 1
                ' Jane's hip and chest are 2 over the base: the piece is 0.5 wider, no longer
                Assert.Equal({base(p)(0) + 0.5, base(p)(1)}, jane(p))
                ' 12 more chest: 3 wider; 6 taller: the hip line (0.6 / 3.8 of height - Cb + 8) 0.95 lower
                Assert.Equal({jane(p)(0) + 3, jane(p)(1) + 0.95}, bigger(p))
                Assert.Equal(base(p), same(p))
            Next
        Finally
            RestoreSampleData()
        End Try
    End Sub

    ' The measurement page shows the sample client's and base size's back shoulder slope in
    ' the charts' unit (inches), within the Cb + 1/2 to Cb + 2 the drafts hold it to
    <Fact>
    Public Sub AlterPageShowsTheSampleBackShoulderSlopes()
        Try
            Dim frm = AlterMTF100("Jane Doe")
            frm.tabAll.SelectedTabPageIndex = 1
            Dim dSlopes = {CDbl(frm.txtBSlope.Text) - CDbl(frm.txtCb.Text), CDbl(frm.txtBBSlope.Text) - CDbl(frm.txtBCb.Text)}
            frm.Dispose()
            Assert.All(dSlopes, Sub(d) Assert.InRange(d, 0.5, 2.0))
        Finally
            RestoreSampleData()
        End Try
    End Sub

    ' The lines typed on the Labels dialog are written on each altered piece
    <Fact>
    Public Sub AlterationWritesTheLabelsOnEachPiece()
        Dim labels = BelneVo.My.MyProject.Forms.frmLabels
        Try
            BelneVo.My.MyProject.Forms.frmMain.Show()
            Dim setup = BelneVo.My.MyProject.Forms.frmAlterSetup
            setup.Show()
            PickStyle(setup.tvStyles, "MTF100")
            setup.cboBaseSize.SelectedItem = "Size 10"
            setup.lstCharts.SetSelected(setup.lstCharts.Items.IndexOf("Jane Doe"), True)
            setup.btnAlter.PerformClick()
            Dim frm = BelneVo.My.MyProject.Forms.frmAlter
            labels.Show()
            labels.txtLabel0.Text = "JANE DOE"
            labels.btnOK.PerformClick()
            Assert.Empty(Answering(Sub() frm.btnGrade.PerformClick()))
            Dim iTexts As Integer = 0
            Dim lHandle As Long
            Dim bRet As Boolean = frm.CAD1.First(lHandle)
            Do While bRet
                If frm.CAD1.GetLayer(lHandle) = 43 AndAlso frm.CAD1.GetKind(lHandle) = 7 Then iTexts += 1
                bRet = frm.CAD1.Next(lHandle)
            Loop
            ' "JANE DOE" on the front and on the back
            Assert.Equal(2, iTexts)
            frm.Dispose()
        Finally
            labels.txtLabel0.Text = ""
            labels.btnOK.PerformClick()
            RestoreSampleData()
        End Try
    End Sub

    ' With two clients picked, Client (Next) moves to the second and stays on the last
    <Fact>
    Public Sub AlterNextStopsAtTheLastClient()
        Dim frm = OpenAlterMTF100("Cameo_Sample_Client_Women", "Jane Doe")
        Dim sLast As String = BelneVo.modGlobals.gsClientNames(1)
        frm.btnNext.PerformClick()
        frm.btnNext.PerformClick()
        Dim iCounter As Integer = BelneVo.modGlobals.giClientCounter
        Dim sCaption As String = frm.sbClientName.Caption
        frm.Dispose()
        Assert.Equal(1, iCounter)
        Assert.Equal("Client: " & sLast, sCaption)
    End Sub

    ' A batch run for Jane Doe and the men's sample client, whose chart is for another body,
    ' saves Jane's altered pattern and none under the men's client's name, and says so
    <Fact>
    Public Sub BatchAlterationSavesNothingForAClientWithoutAChartForTheBody()
        Try
            Dim frm = OpenAlterMTF100("Cameo_Sample_Client_Men", "Jane Doe")
            Dim shown = Answering(Sub() frm.btnGrade.PerformClick())
            frm.Dispose()
            Assert.Contains(shown, Function(s) s.StartsWith("Alterations complete for 1 clients."))
            Dim saved = IO.Directory.GetFiles(BelneVo.modGlobals.gsSystemPath & "/Styles/Patterns/Clients/Women", "MTF100_*").Select(Function(s) IO.Path.GetFileNameWithoutExtension(s)).ToArray()
            Assert.Equal({"MTF100_Jane Doe"}, saved)
        Finally
            RestoreSampleData()
        End Try
    End Sub

    ' Alter Patterns starts from the base size chosen under Settings
    <Fact>
    Public Sub AlterSetupStartsFromTheSettingsBaseSize()
        Dim settings = BelneVo.My.MyProject.Forms.frmPrintSettings
        Try
            ' a second base chart
            Using cn As New System.Data.SqlServerCe.SqlCeConnection(BelneVo.modGlobals.gsStylesData)
                cn.Open()
                Using cmd As New System.Data.SqlServerCe.SqlCeCommand("INSERT INTO Charts (ChartName, BodyType, ChartType, Units, ChartActive) VALUES ('Size 12', 0, 2, 0, 1)", cn)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            settings.Show()
            settings.cboBaseSize.Text = "Size 12"
            settings.btnOK.PerformClick()
            BelneVo.My.MyProject.Forms.frmMain.Show()
            BelneVo.My.MyProject.Forms.frmAlterSetup = Nothing
            Dim setup = BelneVo.My.MyProject.Forms.frmAlterSetup
            setup.Show()
            Assert.Equal("Size 12", setup.cboBaseSize.Text)
            setup.Close()
        Finally
            Using cn As New System.Data.SqlServerCe.SqlCeConnection(BelneVo.modGlobals.gsStylesData)
                cn.Open()
                Using cmd As New System.Data.SqlServerCe.SqlCeCommand("DELETE FROM Charts WHERE ChartName = 'Size 12'", cn)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            settings.cboBaseSize.Text = "Size 10"
            settings.btnOK.PerformClick()
        End Try
    End Sub

    ' The Alter set-up's body-type list filters the styles by the body they are for
    <Fact>
    Public Sub AlterSetupBodyTypeListsThatBodysStyles()
        BelneVo.My.MyProject.Forms.frmMain.Show()
        Dim setup = BelneVo.My.MyProject.Forms.frmAlterSetup
        setup.Show()
        setup.cboShowBodyType.SelectedItem = "Women"
        Dim women = setup.tvStyles.Nodes.Cast(Of TreeNode)().Select(Function(n) CStr(n.Tag)).ToList()
        setup.cboShowBodyType.SelectedItem = "Men"
        Dim men = setup.tvStyles.Nodes.Cast(Of TreeNode)().Select(Function(n) CStr(n.Tag)).ToList()
        setup.cboShowBodyType.SelectedIndex = 0
        setup.Close()
        Assert.Contains("ST100", women)
        Assert.Contains("MTF100", women)
        Assert.DoesNotContain("MTF100", men)
    End Sub

    ' Edit opens the pattern a batch alteration saved for a client, and the tagged
    ' base pattern without one
    <Fact>
    Public Sub EditOpensTheAlteredAndTheBasePattern()
        Try
            Assert.Equal({"Alterations complete for 2 clients.  View altered patterns in the Pattern Viewer."}, Answering(Sub() AlterMTF100("Cameo_Sample_Client_Women", "Jane Doe")))
            BelneVo.My.MyProject.Forms.frmAlter.Dispose()
            Dim sFiles As New List(Of String)
            For Each sClient As String In {"Jane Doe", ""}
                Dim setup = BelneVo.My.MyProject.Forms.frmEditSetup
                setup.Show()
                PickStyle(setup.tvStyles, "MTF100")
                If sClient <> "" Then setup.lstCharts.SetSelected(setup.lstCharts.Items.IndexOf(sClient), True)
                Assert.Empty(Answering(Sub() setup.btnEdit.PerformClick()))
                Dim edit = BelneVo.My.MyProject.Forms.frmEdit
                sFiles.Add(IO.Path.GetFileName(edit.sEditFile))
                Dim lHandle As Long
                Assert.True(edit.CAD1.First(lHandle))
                edit.Dispose()
            Next
            Assert.Equal({"MTF100_Jane Doe.mtf", "MTF100.tag"}, sFiles)
        Finally
            RestoreSampleData()
        End Try
    End Sub

    ' The Edit screen's copy length box (which the tape measure fills) carries its caption on the toolbar
    <Fact>
    Public Sub EditToolbarLabelsTheCopyLength()
        BelneVo.My.MyProject.Forms.frmMain.Show()
        Dim setup = BelneVo.My.MyProject.Forms.frmEditSetup
        setup.Show()
        PickStyle(setup.tvStyles, "MTF100")
        Assert.Empty(Answering(Sub() setup.btnEdit.PerformClick()))
        Dim edit = BelneVo.My.MyProject.Forms.frmEdit
        Try
            Application.DoEvents()
            Dim captions As New List(Of String)
            Dim strips As New Queue(Of Control)({edit})
            Do While strips.Count > 0
                Dim c = strips.Dequeue()
                If TypeOf c Is ToolStrip Then captions.AddRange(CType(c, ToolStrip).Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
                For Each child As Control In c.Controls
                    strips.Enqueue(child)
                Next
            Loop
            Assert.Contains("Copy length", captions)
        Finally
            edit.Dispose()
        End Try
    End Sub

    ' The tags offered are rule 0 (no change) and the body's places, odd rules for the right
    ' side, even for the left
    <Fact>
    Public Sub TagTreeListsTheSidesTags()
        BelneVo.modControlArrays.tvTags = New TreeView()
        For Each iSide As Integer In {0, 1}
            BelneVo.modGlobals.giSideFlag = iSide
            BelneVo.modTagTools.LoadTags()
            Dim nodes = BelneVo.modControlArrays.tvTags.Nodes.Cast(Of TreeNode)().ToList()
            Assert.Equal({0, 1 + iSide, 3 + iSide}, nodes.Take(3).Select(Function(n) CInt(n.Tag)).ToArray())
            Assert.Equal((3 + iSide) & " - Side Waist", nodes(2).Text)
        Next
    End Sub

    ' The tag screen prompts for each point of the piece in turn
    <Fact>
    Public Sub TagScreenPromptsEachPoint()
        Dim setup = FromWelcome(Function(w) w.btnTags)
        PickStyle(setup.tvStyles, "LYT100")
        setup.btnNext.PerformClick()
        Dim frm = BelneVo.My.MyProject.Forms.frmTags
        Try
            Assert.Equal("TAG POINT 1 OF 12: CHOOSE A RULE", frm.lblCmd.Text)
            Dim node = frm.tvTags.Nodes(3)
            GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.tvTags, New Object() {New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 2, 0, 0)})
            Assert.Equal("TAG POINT 2 OF 12: CHOOSE A RULE", frm.lblCmd.Text)
        Finally
            frm.Dispose()
        End Try
    End Sub

    ' Tagging a point keeps the rule in the entity's XData and writes it on layer 47; XData 5
    ' keeps the pattern's own data (here a grainline's), which AlterPattern carries over
    <Fact>
    Public Sub AddNewTagStoresRuleOnThePoint()
        Dim cad = NewCAD()
        cad.AddLine(0, 0, 10, 0)
        Dim lLine As Long = LastHandle(cad)
        cad.SetXData(lLine, 5, 203)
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
        Assert.Equal(203L, cad.GetXData(lLine, 5))
        Dim lText As Long = LastHandle(cad)
        Assert.Equal(47L, cad.GetLayer(lText))
        Assert.Equal("4", cad.GetTextString(lText))
    End Sub

    ' Without a body side chosen nothing is tagged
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

    ' CGR grading measures the entities that belong to a piece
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

    ' Changing a tag rewrites the tag text and the rule of the point it stands on
    <Fact>
    Public Sub ChangeTagRewritesTextAndRule()
        Dim cad = NewCAD()
        cad.AddLine(0, 0, 10, 0)
        Dim lLine As Long = LastHandle(cad)
        cad.SetXData(lLine, 2, 1)
        cad.SetLayer(-1, BelneVo.modConstants.lyRules)
        cad.AddText(10, 0, "1")
        Dim lText As Long = LastHandle(cad)
        cad.SetSelected(lText, True)
        BelneVo.modGlobals.giRuleNum = 3
        BelneVo.modTagTools.ChangeTag()
        Assert.Equal("3", cad.GetTextString(lText))
        Assert.Equal(3L, cad.GetXData(lLine, 2))
    End Sub

    ' The Locate Point panel divides the selected line into the parts asked for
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

    ' The moves an alteration works out for a client are MTFClients rows that CGR grading
    ' (GetRule1) reads: graded for Jane Doe, the front's side hip moves out by a quarter of her 2 in
    ' of hip over Size 10
    <Fact>
    Public Sub CGRGradeReadsTheAlterationsRules()
        AlterMTF100("Jane Doe").Dispose()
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
            If cad.GetKind(lHandle) = 1 AndAlso cad.GetPoint(lHandle, 0, dX, dY) Then starts.Add(dX.ToString("0.##", Globalization.CultureInfo.InvariantCulture) & "," & dY.ToString("0.##", Globalization.CultureInfo.InvariantCulture))
            bRet = cad.Next(lHandle)
        Loop
        Assert.Contains("11.5,-9", starts)
        Assert.Contains("12,-9", starts)
    End Sub

    ' CGR grading draws each graded line in its source line's colour and line type
    <Fact>
    Public Sub CGRGradeCopiesKeepTheSourcesColourAndLineType()
        AlterMTF100("Jane Doe").Dispose()
        Dim cad = NewCAD()
        Assert.True(cad.LoadLAS(BelneVo.modGlobals.gsSystemPath & "\Styles\Patterns\Tags\Women\MTF100.tag"))
        Dim lHandle As Long
        Dim bRet As Boolean = cad.First(lHandle)
        Do While bRet
            If cad.GetKind(lHandle) = 1 Then
                cad.SetColor(lHandle, Color.FromArgb(200, 0, 0))
                cad.SetLineType(lHandle, 2)
            End If
            bRet = cad.Next(lHandle)
        Loop
        BelneVo.modStructures.udtMeas.ChartName = "Jane Doe"
        BelneVo.modGlobals.giPieceCounter = 0
        BelneVo.modGradeCGRStyles.StartCGRGrade()

        Dim copies As New List(Of String)
        bRet = cad.First(lHandle)
        Do While bRet
            If cad.GetKind(lHandle) = 1 AndAlso (cad.GetXData(lHandle, 0) = 1043 Or cad.GetXData(lHandle, 0) = 1143) Then
                Dim lR, lG, lB As Long
                cad.GetColorRGB(lHandle, lR, lG, lB)
                copies.Add(lR & "," & lG & "," & lB & " " & cad.GetLineType(lHandle))
            End If
            bRet = cad.Next(lHandle)
        Loop
        Assert.NotEmpty(copies)
        Assert.All(copies, Sub(s) Assert.Equal("200,0,0 2", s))
    End Sub

    ' Change Tags lists the tagged sample style and opens its tagged pattern, its pieces
    ' listed and its tags on layer 47
    <Fact>
    Public Sub ChangeTagsScreenOpensTheTaggedPattern()
        Dim setup = FromWelcome(Function(w) w.btnChangeTags)
        Assert.Equal({"MTF100"}, setup.tvStyles.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
        PickStyle(setup.tvStyles, "MTF100")
        setup.btnNext.PerformClick()
        Dim frm = BelneVo.My.MyProject.Forms.frmChangeTags
        Try
            Assert.Same(frm.CAD1, BelneVo.modGlobals.gActiveCAD)
            Assert.Equal(2, frm.tvPatterns.Nodes.Count)
            Dim iTags As Integer
            Dim lHandle As Long
            Dim bRet As Boolean = frm.CAD1.First(lHandle)
            Do While bRet
                If frm.CAD1.GetLayer(lHandle) = BelneVo.modConstants.lyRules Then iTags += 1
                bRet = frm.CAD1.Next(lHandle)
            Loop
            ' two pieces of seven lines, a tag at each end of each line
            Assert.Equal(28, iTags)
        Finally
            frm.Dispose()
        End Try
    End Sub

    ' The Scale panel's down buttons lower the percentage by one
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

    ' The Symbols panel places the copies asked for the offset apart: three circle symbols of
    ' diameter 1 stepping down by 2
    <Fact>
    Public Sub SymbolCopiesAreTheOffsetApart()
        Dim cad = NewCAD()
        Dim frm = BelneVo.My.MyProject.Forms.frmDockerOB
        BelneVo.modControlArrays.lblCmd = New Label()
        BelneVo.modGlobals.glCurrUserTool = 2182
        BelneVo.modSYSCADMouseEvents.ShowDocker()
        frm.cboYP.Text = "Circle"
        frm.txtYPDiam.Text = "1"
        frm.txtYPCopies.Text = "3"
        frm.txtYPOffset.Text = "2"
        frm.optYPDirection0.Checked = True
        BelneVo.modGlobals.giClickCount = 0
        BelneVo.modSYSCADMouseEvents.CADMouseDown(0, 0)
        frm.Hide()
        Dim ys As New List(Of Double)
        Dim lHandle As Long
        Dim bRet As Boolean = cad.First(lHandle)
        Do While bRet
            Dim dX0, dY0, dX1, dY1 As Double
            If cad.GetKind(lHandle) = BelneVo.modCameoEnumerations.EntityTypes.DTSymbol AndAlso cad.GetEntityExtents(lHandle, dX0, dY0, dX1, dY1) Then ys.Add(Math.Round(dY0, 3))
            bRet = cad.Next(lHandle)
        Loop
        ys.Sort()
        Assert.Equal(3, ys.Count)
        Assert.Equal({2.0, 2.0}, {Math.Round(ys(1) - ys(0), 3), Math.Round(ys(2) - ys(1), 3)})
    End Sub

    ' The tape measure reads the selected lines' lengths and adds and subtracts them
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

    ' The measurement summary is written as a .docx table of the chart's values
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

    ' Rules the screens rest on: CustomBox's answers and the docker options' tags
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
