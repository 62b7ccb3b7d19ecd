Imports Xunit

''' <summary>
''' Pattern Design (012, CameoPDS8) through its own code, set up as its start does behind the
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

    ' Job 3: the evaluation sample shipped in Examples is a pattern the engine opens
    <Fact>
    Public Sub DemoPatternOpens()
        Dim cad = NewCAD()
        Dim sFile As String = CameoPDS8.modGlobals.gsSystemPath & "\Examples\Cameo_Demo_Bodice.pat"
        Assert.True(cad.LoadLAS(sFile))
        Assert.False(cad.IsDrawingEmpty())
    End Sub

    ' Job 2: slash-pivot turns the selection about the pivot so the slash point moves by the amount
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

    ' Job 2: the rotation angle for a slash amount, and no turn without a radius
    <Fact>
    Public Sub RotationAngleFromChord()
        CameoPDS8.modGlobals.gdpP0.X = 0 : CameoPDS8.modGlobals.gdpP0.Y = 0
        CameoPDS8.modGlobals.gdpP1.X = 0 : CameoPDS8.modGlobals.gdpP1.Y = 4
        Assert.Equal(Math.PI, CameoPDS8.modPDSDefinitions.CalcRotationAngle(8), 9)
        Assert.Equal(-Math.PI / 3, CameoPDS8.modPDSDefinitions.CalcRotationAngle(-4), 9)
        CameoPDS8.modGlobals.gdpP1 = CameoPDS8.modGlobals.gdpP0
        Assert.Equal(0.0, CameoPDS8.modPDSDefinitions.CalcRotationAngle(5))
    End Sub

    ' Job 2 (size manager panel): the size ranges of the body type and the sizes of a range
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

    ' Job 5: the pattern viewer lists the body type's styles and opens a style's pieces
    <Fact>
    Public Sub PatternViewerListsStyleAndPieces()
        CameoPDS8.modStructures.udtShow.ShowView = CameoPDS8.modPDSDefinitions.StylesView.ActiveStyles
        CameoPDS8.modStructures.udtShow.ShowGarmentType = "All"
        CameoPDS8.modStructures.udtShow.ShowSeason = "All"
        CameoPDS8.modPDSRecords.LoadPatternViewerListbox()
        Dim tv = CameoPDS8.My.MyProject.Forms.frmPatternViewer.tvStyles
        Dim tags = tv.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).Select(Function(n) CStr(n.Tag)).ToList()
        Assert.Contains("MTF100", tags)
        CameoPDS8.modStructures.udtStyle.StyleNum = "MTF100"
        CameoPDS8.modPDSRecords.LoadStyleRecord()
        CameoPDS8.modPDSRecords.LoadPatternRecord()
        Assert.Equal(2, CameoPDS8.modStructures.udtPatterns.NumPieces)
        Assert.Equal("FRONT", CameoPDS8.modStructures.udtPatterns.PieceNames(0))
        Assert.Equal("BACK", CameoPDS8.modStructures.udtPatterns.PieceNames(1))
    End Sub

    ' Job 5: the season filter and the graded list leave out styles that do not match
    <Fact>
    Public Sub PatternViewerFiltersStyles()
        CameoPDS8.modStructures.udtShow.ShowView = CameoPDS8.modPDSDefinitions.StylesView.ActiveStyles
        CameoPDS8.modStructures.udtShow.ShowGarmentType = "All"
        CameoPDS8.modStructures.udtShow.ShowSeason = "No such season"
        CameoPDS8.modPDSRecords.LoadPatternViewerListbox()
        Assert.Equal(0, CameoPDS8.My.MyProject.Forms.frmPatternViewer.tvStyles.Nodes.Count)
        CameoPDS8.modStructures.udtShow.ShowSeason = "All"
        CameoPDS8.modPDSRecords.LoadPatternViewerGradedListbox()
        Assert.Equal(0, CameoPDS8.My.MyProject.Forms.frmPatternViewer.tvStyles.Nodes.Count)
    End Sub

    ' Job 3 (recent files, 005's frmOpen): a folder path splits into its nodes
    <Fact>
    Public Sub FolderPathSplitsIntoNodes()
        Assert.Equal(3, CameoPDS8.modUtilities.GetSubNodes("C:\Patterns\Shirts"))
        Assert.Equal("C:", CameoPDS8.modUtilities.FileNodes(0))
        Assert.Equal("Patterns", CameoPDS8.modUtilities.FileNodes(1))
        Assert.Equal("Shirts", CameoPDS8.modUtilities.FileNodes(2))
    End Sub

End Class
