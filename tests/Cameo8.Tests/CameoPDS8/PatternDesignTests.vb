Imports Xunit

''' <summary>
''' Pattern Design (CameoPDS8) through its own code, set up as its start does behind the
''' licence check: data sources and settings from bin\Databases, no Cameo8.ini (evaluation mode).
''' </summary>
<Collection("CameoPDS8")>
Public Class PatternDesignTests

    Public Sub New()
        CameoPDS8.modGlobals.gsSystemPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
        CameoPDS8.Settings.GetDataSources()
        CameoPDS8.Settings.LoadSettings()
        CameoPDS8.modStructures.udtGlobal.BodyType = 0
        CameoPDS8.modStructures.udtGlobal.dUnits = 1
    End Sub

    Private Shared Function NewCAD() As CADEngine.NET.CADControl
        Dim cad As New CADEngine.NET.CADControl()
        cad.CreateControl()
        CameoPDS8.modGlobals.gActiveCAD = cad
        Return cad
    End Function

    ' Start: without Cameo8.ini the licence check fails and the program runs as an evaluation copy
    <Fact>
    Public Sub StartWithoutIniIsEvaluation()
        Dim sIni As String = CameoPDS8.modGlobals.gsSystemPath & "\" & CameoPDS8.modLicenseNET.GetINIFile()
        Assert.False(System.IO.File.Exists(sIni))
        CameoPDS8.modStructures.udtGlobal.ProgramTitle = "Cameo v8 Pattern Design"
        CameoPDS8.modGlobals.gbRetailMode = True
        CameoPDS8.modStructures.udtGlobal.OpenPDS = False
        CameoPDS8.modLicense.StartProgram()
        Assert.False(CameoPDS8.modGlobals.gbRetailMode)
        Assert.EndsWith(" - Evaluation", CameoPDS8.modStructures.udtGlobal.ProgramTitle)
        ' the home screen opens inside the main window
        Assert.Same(CameoPDS8.My.MyProject.Forms.frmMain, CameoPDS8.My.MyProject.Forms.frmWelcome.MdiParent)
        CameoPDS8.My.MyProject.Forms.frmWelcome.Close()
    End Sub

    ' Runs a command whose reply box is modal: a timer reads the box's text and presses its first
    ' visible button. Returns the text shown ("" when no box came up).
    Private Shared Function RunAnsweringDialog(ByVal command As Action) As String
        Dim sShown As String = String.Empty
        Dim tmr As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 Dim dlg = System.Windows.Forms.Application.OpenForms.OfType(Of CameoPDS8.frmDialog)().FirstOrDefault(Function(f) f.Visible)
                                 If dlg Is Nothing Then Exit Sub
                                 tmr.Stop()
                                 sShown = dlg.lblInfo.Text
                                 Dim btn = {dlg.btn0, dlg.btn1, dlg.btn2, dlg.btn3}.First(Function(b) b.Visible)
                                 btn.PerformClick()
                             End Sub
        tmr.Start()
        command()
        tmr.Stop()
        Return sShown
    End Function

    ' Start: in evaluation mode save, cut, print and reprint are refused with a message
    <Theory>
    <InlineData(2088)>
    <InlineData(2091)>
    <InlineData(2087)>
    <InlineData(1068)>
    Public Sub EvaluationRefusesFileCommands(ByVal lTool As Integer)
        Dim cad = NewCAD()
        cad.AddLine(0, 0, 1, 1)
        CameoPDS8.modGlobals.gbRetailMode = False
        CameoPDS8.modControlArrays.lblCmd = New System.Windows.Forms.Label()
        CameoPDS8.modGlobals.glCurrUserTool = lTool
        Assert.Contains("evaluation mode", RunAnsweringDialog(Sub() CameoPDS8.modCommands.ProcessCommands()))
        Assert.False(CameoPDS8.My.MyProject.Forms.frmReprint.Visible)
    End Sub

    ' A library program's OpenPDS request opens the drafting screen instead of the home screen
    <Fact>
    Public Sub OpenPDSStartsInDraftingScreen()
        CameoPDS8.modStructures.udtGlobal.OpenPDS = True
        CameoPDS8.modStructures.udtGlobal.OpenStyleName = "MTF100"
        CameoPDS8.modLicense.StartProgram()
        Assert.False(CameoPDS8.modGlobals.gbRetailMode)
        Assert.Same(CameoPDS8.My.MyProject.Forms.frmMain, CameoPDS8.My.MyProject.Forms.frmPatterns.MdiParent)
        CameoPDS8.modStructures.udtGlobal.OpenPDS = False
        CameoPDS8.My.MyProject.Forms.frmPatterns.Hide()
    End Sub

    ' The evaluation sample shipped in Examples is a pattern the engine opens
    <Fact>
    Public Sub DemoPatternOpens()
        Dim cad = NewCAD()
        Assert.True(cad.LoadLAS(CameoPDS8.modGlobals.gsSystemPath & "\Examples\Cameo_Demo_Bodice.pat"))
        Assert.False(cad.IsDrawingEmpty())
    End Sub

    ' Slash-pivot turns the selection about the pivot so the slash point moves by the amount
    <Fact>
    Public Sub SlashPivotMovesSlashPointByChord()
        Dim cad = NewCAD()
        cad.AddLine(0, 0, 10, 0)
        cad.SelectAll()
        CameoPDS8.modGlobals.gdpP0.X = 0 : CameoPDS8.modGlobals.gdpP0.Y = 0
        CameoPDS8.modGlobals.gdpP1.X = 10 : CameoPDS8.modGlobals.gdpP1.Y = 0
        CameoPDS8.modDesignTools.SlashPivot(10.0, 0)
        Dim lHandle As Long
        cad.Last(lHandle)
        Dim x, y As Double
        cad.GetPoint(lHandle, 1, x, y)
        ' a chord of 10 on a radius of 10 is a turn of 60 degrees
        Assert.Equal(10.0, Math.Sqrt((x - 10) ^ 2 + y ^ 2), 6)
        Assert.Equal(10.0, Math.Sqrt(x ^ 2 + y ^ 2), 6)
    End Sub

    ' Filters: the type filter selects only the objects on the checked type's layer
    <Fact>
    Public Sub TypeFilterSelectsCheckedLayerOnly()
        Dim cad = NewCAD()
        cad.SetLayer(-1, CameoPDS8.modLayerConstants.lyBoundary) : cad.AddLine(0, 0, 5, 0)
        cad.SetLayer(-1, CameoPDS8.modLayerConstants.lySewLine) : cad.AddLine(0, 1, 5, 1)
        ' the Type Filter tool opens the tool panel on its frame
        CameoPDS8.modGlobals.glCurrUserTool = 4000
        CameoPDS8.CADMouseEvents.ShowDocker()
        Dim frm = CameoPDS8.My.MyProject.Forms.frmDockerOB
        Assert.True(frm.fraTF.Visible)
        frm.btnTFReset.PerformClick()
        frm.chkTF1.Checked = True
        Assert.Equal(CameoPDS8.modLayerConstants.lySewLine, CInt(frm.chkTF1.Tag))
        frm.btnTFApply.PerformClick()
        Dim lHandle As Long
        Assert.True(cad.FirstSelected(lHandle))
        Assert.Equal(14L, cad.GetLayer(lHandle))
        Assert.False(cad.NextSelected(lHandle))
        frm.Hide()
    End Sub

    ' The rotation angle for a slash amount, and no turn without a radius
    <Fact>
    Public Sub RotationAngleFromChord()
        CameoPDS8.modGlobals.gdpP0.X = 0 : CameoPDS8.modGlobals.gdpP0.Y = 0
        CameoPDS8.modGlobals.gdpP1.X = 0 : CameoPDS8.modGlobals.gdpP1.Y = 4
        Assert.Equal(Math.PI, CameoPDS8.modPDSDefinitions.CalcRotationAngle(8), 9)
        Assert.Equal(-Math.PI / 3, CameoPDS8.modPDSDefinitions.CalcRotationAngle(-4), 9)
        CameoPDS8.modGlobals.gdpP1 = CameoPDS8.modGlobals.gdpP0
        Assert.Equal(0.0, CameoPDS8.modPDSDefinitions.CalcRotationAngle(5))
    End Sub

    ' Size manager panel: the size ranges of the body type and the sizes of a range
    <Fact>
    Public Sub SizeRangesAndSizesLoad()
        CameoPDS8.modPDSRecords.LoadSizeRangesComboBox()
        Assert.Contains("Misses 6-16", CameoPDS8.My.MyProject.Forms.frmDockerOB.cboSizeRange.Properties.Items.Cast(Of Object).Select(Function(o) CStr(o)))
        Assert.DoesNotContain("Mens 36-46", CameoPDS8.My.MyProject.Forms.frmDockerOB.cboSizeRange.Properties.Items.Cast(Of Object).Select(Function(o) CStr(o)))
        CameoPDS8.modStructures.udtSizeRange.SizeRangeName = "Misses 6-16"
        CameoPDS8.modPDSRecords.LoadSizeRangeRecord()
        Assert.Equal(6, CameoPDS8.modStructures.udtSizeRange.SizeCount)
        Assert.Equal("10", CameoPDS8.modStructures.udtSizeRange.Sizes(2))
        Assert.Equal("10", CameoPDS8.modStructures.udtSizeRange.BaseSizeName)
        CameoPDS8.modStructures.udtSizeRange.SizeRangeName = "No such range"
        CameoPDS8.modPDSRecords.LoadSizeRangeRecord()
        Assert.Equal(0, CameoPDS8.modStructures.udtSizeRange.SizeCount)
    End Sub

    ' The pattern viewer lists the body type's styles and opens a style's pieces
    <Fact>
    Public Sub PatternViewerListsStyleAndPieces()
        CameoPDS8.modStructures.udtShow.ShowView = CameoPDS8.modPDSDefinitions.StylesView.ActiveStyles
        CameoPDS8.modStructures.udtShow.ShowGarmentType = "All"
        CameoPDS8.modStructures.udtShow.ShowSeason = "All"
        CameoPDS8.modPDSRecords.LoadPatternViewerListbox()
        Dim tv = CameoPDS8.My.MyProject.Forms.frmPatternViewer.tvStyles
        Dim tags = tv.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).Select(Function(n) CStr(n.Tag)).ToList()
        Assert.Contains("MTF100", tags)
        ' a garment group node opens no style when clicked
        Assert.All(tv.Nodes.Cast(Of TreeNode), Sub(n) Assert.Equal(String.Empty, n.Tag))
        CameoPDS8.modStructures.udtStyle.StyleNum = "MTF100"
        CameoPDS8.modPDSRecords.LoadStyleRecord()
        CameoPDS8.modPDSRecords.LoadPatternRecord()
        Assert.Equal(2, CameoPDS8.modStructures.udtPatterns.NumPieces)
        Assert.Equal("FRONT", CameoPDS8.modStructures.udtPatterns.PieceNames(0))
        Assert.Equal("BACK", CameoPDS8.modStructures.udtPatterns.PieceNames(1))
    End Sub

    ' The season filter and the graded list leave out styles that do not match
    <Fact>
    Public Sub PatternViewerFiltersStyles()
        CameoPDS8.modStructures.udtShow.ShowView = CameoPDS8.modPDSDefinitions.StylesView.ActiveStyles
        CameoPDS8.modStructures.udtShow.ShowGarmentType = "All"
        CameoPDS8.modStructures.udtShow.ShowSeason = "No such season"
        CameoPDS8.modPDSRecords.LoadPatternViewerListbox()
        Assert.Equal(0, CameoPDS8.My.MyProject.Forms.frmPatternViewer.tvStyles.Nodes.Count)
        ' the graded list holds the graded style only, and its season filter leaves it out too
        CameoPDS8.modStructures.udtShow.ShowSeason = "All"
        CameoPDS8.modPDSRecords.LoadPatternViewerGradedListbox()
        Dim tags = CameoPDS8.My.MyProject.Forms.frmPatternViewer.tvStyles.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).Select(Function(n) CStr(n.Tag)).ToList()
        Assert.Equal({"LYT100"}, tags)
        CameoPDS8.modStructures.udtShow.ShowSeason = "Summer"
        CameoPDS8.modPDSRecords.LoadPatternViewerGradedListbox()
        Assert.Equal(0, CameoPDS8.My.MyProject.Forms.frmPatternViewer.tvStyles.Nodes.Count)
    End Sub

    ' The calculator adds what its keys enter (12.5 + 3 = 15.5)
    <Fact>
    Public Sub CalculatorAddsKeyedNumbers()
        Dim frm = CameoPDS8.My.MyProject.Forms.frmCalc
        frm.Show()
        frm.btnClear.PerformClick()
        frm.btn1.PerformClick() : frm.btn2.PerformClick() : frm.btnPeriod.PerformClick() : frm.btn5.PerformClick()
        frm.btnPlus.PerformClick()
        frm.btn3.PerformClick()
        frm.btnEquals.PerformClick()
        Assert.Equal(15.5, CDbl(frm.lblDisplay.Text))
        frm.Hide()
    End Sub

    ' A number the point begins after an operator keeps it (3 + .5 = 3.5)
    <Fact>
    Public Sub CalculatorTakesPointAfterOperator()
        Dim frm = CameoPDS8.My.MyProject.Forms.frmCalc
        frm.Show()
        frm.btnClear.PerformClick()
        frm.btn3.PerformClick()
        frm.btnPlus.PerformClick()
        frm.btnPeriod.PerformClick() : frm.btn5.PerformClick()
        frm.btnEquals.PerformClick()
        Assert.Equal(3.5, CDbl(frm.lblDisplay.Text))
        frm.Hide()
    End Sub

    ' Recent files (frmOpen): a folder path splits into its nodes
    <Fact>
    Public Sub FolderPathSplitsIntoNodes()
        Assert.Equal(3, CameoPDS8.modUtilities.GetSubNodes("C:\Patterns\Shirts"))
        Assert.Equal("C:", CameoPDS8.modUtilities.FileNodes(0))
        Assert.Equal("Patterns", CameoPDS8.modUtilities.FileNodes(1))
        Assert.Equal("Shirts", CameoPDS8.modUtilities.FileNodes(2))
    End Sub

    ' Help, Index tab: the Square Line (SQ) topic opens its own page, not the Specification (SK) one
    <Fact>
    Public Sub HelpIndexSquareLineShowsItsOwnPage()
        CameoPDS8.modStructures.udtGlobal.CameoModule = CameoPDS8.modPDSDefinitions.CameoModule.Cameo
        CameoPDS8.My.MyProject.Forms.frmHelp = Nothing
        Dim frm = CameoPDS8.My.MyProject.Forms.frmHelp
        frm.Show()
        frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(2)
        System.Windows.Forms.Application.DoEvents()
        Dim node = frm.tvIndex.Nodes.Cast(Of System.Windows.Forms.TreeNode)().SelectMany(Function(n) n.Nodes.Cast(Of System.Windows.Forms.TreeNode)()).First(Function(n) n.Text.Trim() = "Square Line (SQ)")
        frm.tvIndex.SelectedNode = node
        Dim sPage As String = System.IO.File.ReadAllText(CameoPDS8.modHelp.gsHelpHTML)
        Assert.Contains("Square Line (SQ) draws a line perpendicular", sPage)
        Assert.DoesNotContain("Specification (SK) is used", sPage)
        frm.Close()
        CameoPDS8.My.MyProject.Forms.frmHelp = Nothing
    End Sub

End Class
