Imports Xunit

''' <summary>
''' Pattern Design from the home screen and the drafting screen's tool ids (what its
''' buttons store before TrackUndo), set up as the program's start does behind the licence check
''' (no Cameo8.ini: evaluation mode).
''' </summary>
<Collection("CameoPDS8")>
Public Class PatternDesignHomeAndDraftingTests

    Public Sub New()
        CameoPDS8.modGlobals.gsSystemPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
        ' the module's own start values, from the install folder
        CameoPDS8.modGlobals.gsUndoPath = CameoPDS8.modGlobals.gsSystemPath & "\Contents\Undo\TempUndo"
        CameoPDS8.modGlobals.gsBackUpPath = CameoPDS8.modGlobals.gsSystemPath & "\Patterns\BackUp\"
        CameoPDS8.Settings.GetDataSources()
        CameoPDS8.Settings.LoadSettings()
        CameoPDS8.modStructures.udtGlobal.BodyType = 0
        CameoPDS8.modStructures.udtGlobal.dUnits = 1
    End Sub

    ' The drafting screen as the home screen's Design and Edit opens it, with the sample loaded
    Friend Shared Function Drafting() As CameoPDS8.frmPatterns
        CameoPDS8.modStructures.udtGlobal.OpenPDS = False
        ' a fresh drafting screen each time, as after the program's start
        CameoPDS8.My.MyProject.Forms.frmPatterns.Dispose()
        CameoPDS8.My.MyProject.Forms.frmMain.Show()
        CameoPDS8.modLicense.StartProgram()
        CameoPDS8.My.MyProject.Forms.frmWelcome.btnCreate.PerformClick()
        Dim frm = CameoPDS8.My.MyProject.Forms.frmPatterns
        frm.Show()
        CameoPDS8.modControlArrays.LoadPatternsControlArrays()
        Application.DoEvents()
        Return frm
    End Function

    ' The drafting screen of the tool tests, on the program's settings in inches, with no panel open
    Friend Shared Function ToolDrafting() As CADEngine.NET.CADControl
        CameoPDS8.modGlobals.gsSystemPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
        CameoPDS8.modGlobals.gsUndoPath = CameoPDS8.modGlobals.gsSystemPath & "\Contents\Undo\TempUndo"
        CameoPDS8.modGlobals.gsBackUpPath = CameoPDS8.modGlobals.gsSystemPath & "\Patterns\BackUp\"
        CameoPDS8.Settings.GetDataSources()
        CameoPDS8.Settings.LoadSettings()
        CameoPDS8.modStructures.udtGlobal.BodyType = 0
        CameoPDS8.modStructures.udtGlobal.dUnits = 1
        Drafting()
        If CameoPDS8.modGlobals.gbShowDocker Then CameoPDS8.CADMouseEvents.CloseDocker()
        Return CameoPDS8.modGlobals.gActiveCAD
    End Function

    ' What a toolbar button does: store its tool id and run it
    Friend Shared Sub Tool(ByVal lTool As Integer)
        CameoPDS8.modGlobals.glCurrUserTool = lTool
        CameoPDS8.modCommands.TrackUndo()
    End Sub

    ' Objects in the drawing (erased ones, kept for undo, are not selectable)
    Friend Shared Function Count(ByVal cad As CADEngine.NET.CADControl) As Integer
        Dim n As Integer = 0
        Dim lHandle As Long
        cad.SelectAll()
        If cad.FirstSelected(lHandle) Then
            Do
                n += 1
            Loop While cad.NextSelected(lHandle)
        End If
        cad.DeSelectAll()
        Return n
    End Function

    ' Answers the first modal box a command brings up (frmDialog: its first button; any other
    ' form: closed) and returns the box's text or the form's name
    Friend Shared Function Answering(ByVal command As Action) As String
        Dim sShown As String = String.Empty
        Dim open = System.Windows.Forms.Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
        Dim tmr As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 Dim dlg = System.Windows.Forms.Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.Modal)
                                 If dlg Is Nothing Then Exit Sub
                                 tmr.Stop()
                                 Dim box = TryCast(dlg, CameoPDS8.frmDialog)
                                 If box IsNot Nothing Then
                                     sShown = box.lblInfo.Text
                                     Dim btn = {box.btn0, box.btn1, box.btn2, box.btn3}.First(Function(b) b.Visible)
                                     btn.PerformClick()
                                 Else
                                     sShown = dlg.Name
                                     dlg.Close()
                                 End If
                             End Sub
        tmr.Start()
        command()
        tmr.Stop()
        Return sShown
    End Function

    ' Runs a command that brings up modal boxes one after another (a box's own button may bring up
    ' the next): each box, as it comes up, is handed once to answer, which closes it. The answer
    ' runs after the timer's tick, since Mono fires no tick of a timer while its last one runs.
    Friend Shared Sub Scripted(ByVal command As Action, ByVal answer As Action(Of Form))
        Dim handled As New List(Of Form)
        Dim tmr As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 Dim dlg = System.Windows.Forms.Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso Not handled.Contains(f))
                                 If dlg Is Nothing Then Exit Sub
                                 handled.Add(dlg)
                                 dlg.BeginInvoke(Sub()
                                                     answer(dlg)
                                                     ' a box shown again later is answered again
                                                     handled.Remove(dlg)
                                                 End Sub)
                             End Sub
        tmr.Start()
        command()
        tmr.Stop()
    End Sub

    ' Runs clicks and commands; a box any of them brings up is closed and its text (a frmDialog's)
    ' or its kind returned (none expected)
    Friend Shared Function Boxes(ByVal command As Action) As List(Of String)
        Dim shown As New List(Of String)
        Scripted(command, Sub(f As Form)
                              shown.Add(If(TypeOf f Is CameoPDS8.frmDialog, DirectCast(f, CameoPDS8.frmDialog).lblInfo.Text, f.GetType().Name))
                              f.Close()
                          End Sub)
        Return shown
    End Function

    ' The home screen's Recent Files, Settings, and Design and Edit, which opens the
    ' drafting screen in the main window with the sample pattern
    <Fact>
    Public Sub HomeCreateOpensDraftingWithSample()
        CameoPDS8.My.MyProject.Forms.frmMain.Show()
        CameoPDS8.modLicense.StartProgram()
        ' Recent Files is refused in evaluation mode, as Open is on the drafting screen
        Assert.Contains("evaluation mode", Answering(Sub() CameoPDS8.My.MyProject.Forms.frmWelcome.btnRecent.PerformClick()))
        ' Settings opens in the main window in place of the home screen
        CameoPDS8.My.MyProject.Forms.frmWelcome.btnSettings.PerformClick()
        Assert.Same(CameoPDS8.My.MyProject.Forms.frmMain, CameoPDS8.My.MyProject.Forms.frmSettings.MdiParent)
        Assert.True(CameoPDS8.My.MyProject.Forms.frmSettings.Visible)
        CameoPDS8.My.MyProject.Forms.frmSettings.Hide()
        Dim frm = Drafting()
        Assert.Same(CameoPDS8.My.MyProject.Forms.frmMain, frm.MdiParent)
        Assert.Same(frm.CAD1, CameoPDS8.modGlobals.gActiveCAD)
        Assert.False(frm.CAD1.IsDrawingEmpty())
        Assert.Equal("Cameo_Demo_Bodice", CameoPDS8.modGlobals.gsDrawingName)
    End Sub

    ' Behind the evaluation check: Recent Files opens the drawing picked in frmOpen on the
    ' drafting screen (the user opens Computer, the root and each folder down to the file's, picks
    ' the file and presses Open)
    <Fact>
    Public Sub HomeRecentFilesOpensDrawingInDrafting()
        Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "p012_open_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(sDir)
        Dim cad As New CADEngine.NET.CADControl()
        cad.AddLine(0, 0, 4, 0) : cad.AddLine(4, 0, 4, 3) : cad.AddLine(4, 3, 0, 0)
        Assert.True(cad.SaveDXF(IO.Path.Combine(sDir, "p012_lines.dxf")))
        CameoPDS8.modStructures.udtGlobal.OpenPDS = False
        CameoPDS8.My.MyProject.Forms.frmPatterns.Dispose()
        CameoPDS8.My.MyProject.Forms.frmMain.Show()
        CameoPDS8.modLicense.StartProgram()
        CameoPDS8.modGlobals.gbRetailMode = True
        Try
            Scripted(Sub() CameoPDS8.My.MyProject.Forms.frmWelcome.btnRecent.PerformClick(),
                     Sub(f As Form)
                         ' any other box (an error) is closed
                         Dim dlg = TryCast(f, CameoPDS8.frmOpen)
                         If dlg Is Nothing Then f.Close() : Exit Sub
                         Try
                             Dim node = dlg.tvOpenFiles.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Computer")
                             For Each sName As String In {"/"}.Concat(sDir.Trim("/"c).Split("/"c))
                                 dlg.tvOpenFiles.SelectedNode = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = sName)
                                 node = dlg.tvOpenFiles.SelectedNode
                             Next
                             dlg.lvwFiles.Items(0).Selected = True
                             dlg.btnOpen.PerformClick()
                         Finally
                             If Not dlg.IsDisposed AndAlso dlg.Visible Then dlg.btnCancel.PerformClick()
                         End Try
                     End Sub)
            Application.DoEvents()
        Finally
            CameoPDS8.modGlobals.gbRetailMode = False
        End Try
        Dim frm = CameoPDS8.My.MyProject.Forms.frmPatterns
        Assert.Same(CameoPDS8.My.MyProject.Forms.frmMain, frm.MdiParent)
        Assert.Same(frm.CAD1, CameoPDS8.modGlobals.gActiveCAD)
        Assert.Equal(3, Count(frm.CAD1))
        Assert.Equal("p012_lines.dxf", CameoPDS8.modGlobals.gsDrawingName)
        Assert.False(CameoPDS8.modStructures.udtGlobal.OpenPDSFromWelcome)
        IO.Directory.Delete(sDir, True)
    End Sub

    ' Behind the evaluation check: Merge adds the DXF drawing picked in frmOpen beside the
    ' drawing on the drafting screen (the file is listed and previewed as DXF)
    <Fact>
    Public Sub MergeAddsTheDxfPickedInFrmOpenBesideTheDrawing()
        Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "p012_merge_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(sDir)
        Dim lines As New CADEngine.NET.CADControl()
        lines.AddLine(0, 0, 4, 0) : lines.AddLine(4, 0, 4, 3) : lines.AddLine(4, 3, 0, 0)
        Assert.True(lines.SaveDXF(IO.Path.Combine(sDir, "p012_merge.dxf")))
        Dim frm = Drafting()
        Dim n As Integer = Count(frm.CAD1)
        Dim xUR As Double = Double.MinValue
        Dim lHandle As Long
        If frm.CAD1.FirstValid(lHandle) Then
            Do
                Dim xLL, yLL, xR, yUR As Double
                frm.CAD1.GetEntityExtents(lHandle, xLL, yLL, xR, yUR)
                xUR = Math.Max(xUR, xR)
            Loop While frm.CAD1.NextValid(lHandle)
        End If
        Dim sListed As String = ""
        CameoPDS8.modGlobals.gbRetailMode = True
        Try
            Scripted(Sub() Tool(2084),
                     Sub(f As Form)
                         Dim dlg = TryCast(f, CameoPDS8.frmOpen)
                         If dlg Is Nothing Then f.Close() : Exit Sub
                         Try
                             Dim node = dlg.tvOpenFiles.Nodes.Cast(Of TreeNode).First(Function(nd) nd.Text = "Computer")
                             For Each sName As String In {"/"}.Concat(sDir.Trim("/"c).Split("/"c))
                                 dlg.tvOpenFiles.SelectedNode = node.Nodes.Cast(Of TreeNode).First(Function(nd) nd.Text = sName)
                                 node = dlg.tvOpenFiles.SelectedNode
                             Next
                             sListed = String.Join(",", dlg.lvwFiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                             dlg.lvwFiles.Items(0).Selected = True
                             dlg.btnOpen.PerformClick()
                         Finally
                             If Not dlg.IsDisposed AndAlso dlg.Visible Then dlg.btnCancel.PerformClick()
                         End Try
                     End Sub)
            Application.DoEvents()
        Finally
            CameoPDS8.modGlobals.gbRetailMode = False
        End Try
        Assert.Equal("p012_merge.dxf", sListed)
        Assert.Equal(n + 3, Count(frm.CAD1))
        ' the three lines are placed right of what was drawn
        frm.CAD1.Last(lHandle)
        Dim x, y As Double
        frm.CAD1.GetPoint(lHandle, 0, x, y)
        Assert.True(x > xUR)
        IO.Directory.Delete(sDir, True)
    End Sub

    ' Draw: Line and Rectangle take their points and add objects; Undo takes the last back
    <Fact>
    Public Sub DrawToolsAddObjectsAndUndo()
        Dim frm = Drafting()
        Dim cad = CameoPDS8.modGlobals.gActiveCAD
        Dim n As Integer = Count(cad)
        Tool(2120)
        Assert.Equal("Select the start point of the line.", frm.lblCmd.Text)
        cad.SetXYPoint(1, 1) : cad.SetXYPoint(4, 5)
        Assert.Equal(n + 1, Count(cad))
        Dim lHandle As Long
        cad.Last(lHandle)
        Dim x, y As Double
        cad.GetPoint(lHandle, 1, x, y)
        ' a typed point is taken from the one before (relative entry)
        Assert.Equal(5.0, x, 6) : Assert.Equal(6.0, y, 6)
        Tool(2192)
        cad.SetXYPoint(10, 10) : cad.SetXYPoint(12, 13)
        Assert.True(Count(cad) > n + 1)
        Dim nRect As Integer = Count(cad)
        Tool(2163)
        Assert.True(Count(cad) < nRect)
    End Sub

    ' Modify: Select All then Flip Horizontal mirrors the selection
    <Fact>
    Public Sub ModifyToolsFlipSelection()
        Dim frm = Drafting()
        Dim cad = CameoPDS8.modGlobals.gActiveCAD
        Tool(2054)
        cad.AddLine(0, 0, 0, 4)
        Tool(2210)
        Tool(2083)
        Dim lHandle As Long
        cad.Last(lHandle)
        Dim x0, y0, x1, y1 As Double
        cad.GetPoint(lHandle, 0, x0, y0) : cad.GetPoint(lHandle, 1, x1, y1)
        Assert.Equal(4.0, Math.Abs(y1 - y0), 6)
        Assert.True(y1 < y0)
    End Sub

    ' Groups: Group makes one symbol of the selection on the layout layer; Ungroup explodes it
    <Fact>
    Public Sub GroupAndUngroupSelection()
        Dim frm = Drafting()
        Dim cad = CameoPDS8.modGlobals.gActiveCAD
        CameoPDS8.modGlobals.gbDrawingHasChanged = False
        Tool(2054)
        cad.AddLine(0, 0, 4, 0) : cad.AddLine(4, 0, 4, 3)
        Tool(2210)
        Tool(2100)
        Assert.Equal(1, Count(cad))
        Dim lHandle As Long
        cad.Last(lHandle)
        Assert.Equal(CLng(CameoPDS8.modPDSDefinitions.Header.layout), cad.GetLayer(lHandle))
        Tool(2210)
        Tool(2101)
        Assert.Equal(2, Count(cad))
    End Sub

    ' Zoom: Zoom In narrows the view, Zoom All brings the whole pattern back
    <Fact>
    Public Sub ZoomInAndAll()
        Dim frm = Drafting()
        Dim a0, a1, b0, b1, c0, c1 As CameoPDS8.modStructures.Point2d
        frm.btnZoomAll.PerformClick()
        CameoPDS8.modFunctionCalls.GetCurrentZoomBP(a0, a1)
        frm.btnZoomIn.PerformClick()
        CameoPDS8.modFunctionCalls.GetCurrentZoomBP(b0, b1)
        Assert.True(b1.X - b0.X < a1.X - a0.X)
        frm.btnZoomAll.PerformClick()
        CameoPDS8.modFunctionCalls.GetCurrentZoomBP(c0, c1)
        Assert.True(c1.X - c0.X > b1.X - b0.X)
    End Sub

    ' Measurement, its option panel: Measure Distance opens frmDockerMS and shows the
    ' length between the points taken, in the units the Units button sets
    <Fact>
    Public Sub MeasureDistanceShowsLength()
        Dim frm = Drafting()
        Dim cad = CameoPDS8.modGlobals.gActiveCAD
        CameoPDS8.modStructures.udtGlobal.iUnits = 0
        CameoPDS8.modStructures.udtGlobal.RoundUnits = 3
        CameoPDS8.modStructures.udtGlobal.sUnits = "in"
        ' a tool panel still open is closed first (clicking a tool then only closes it)
        If CameoPDS8.modGlobals.gbShowDocker Then CameoPDS8.CADMouseEvents.CloseDocker()
        Dim measure = Function(x As Double, y As Double) As String
                          Tool(2136)
                          Dim ms = CameoPDS8.My.MyProject.Forms.frmDockerMS
                          ms.lblMSDist1.Text = "00.00"
                          cad.SetXYPoint(0, 0) : cad.SetXYPoint(x, y)
                          Dim sShown As String = ms.lblMSDist0.Text
                          CameoPDS8.CADMouseEvents.CloseDocker()
                          Return sShown
                      End Function
        Assert.Equal("5 in", measure(3, 4))
        ' the sample's hem in centimetres, then back in inches
        frm.btnUnits.PerformClick()
        Try
            Assert.Equal("24.1 cm", measure(9.5, 0))
        Finally
            frm.btnUnits.PerformClick()
        End Try
        Assert.Equal("9.5 in", measure(9.5, 0))
    End Sub

    ' Tool option panels: Rounding opens frmDocker on its own frame only
    <Fact>
    Public Sub RoundingOpensItsToolPanel()
        Dim frm = Drafting()
        If CameoPDS8.modGlobals.gbShowDocker Then CameoPDS8.CADMouseEvents.CloseDocker()
        frm.btnRN.PerformClick()
        Dim dock = CameoPDS8.My.MyProject.Forms.frmDocker
        Assert.True(dock.Visible)
        Assert.True(dock.fraRN.Visible)
        Assert.False(dock.fraOF.Visible)
        Assert.Equal(dock.fraRN.Width + 25, dock.Width)
        CameoPDS8.CADMouseEvents.CloseDocker()
    End Sub

    ' Pattern tools: Dart Transfer breaks the seam at the first point and draws the slash
    ' line to the second
    <Fact>
    Public Sub DartTransferBreaksSeamAndDrawsSlash()
        Dim frm = Drafting()
        Dim cad = CameoPDS8.modGlobals.gActiveCAD
        CameoPDS8.modGlobals.gbDrawingHasChanged = False
        Tool(2054)
        cad.AddLine(0, 0, 10, 0)
        ' points taken as clicked (absolute), not typed
        cad.SetRelativeMode(False)
        Tool(2053)
        cad.SetXYPoint(5, 0)
        Assert.Equal(2, Count(cad))
        cad.SetXYPoint(5, 5)
        Assert.Equal(3, Count(cad))
        Dim lHandle As Long
        cad.Last(lHandle)
        Dim x0, y0, x1, y1 As Double
        cad.GetPoint(lHandle, 0, x0, y0) : cad.GetPoint(lHandle, 1, x1, y1)
        Assert.Equal(5.0, Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2), 6)
        cad.SetRelativeMode(True)
    End Sub

    ' File: New clears the drawing; in evaluation mode open, merge, save as, DXF and PNG
    ' are refused and no backup is written
    <Fact>
    Public Sub FileNewClearsAndOpenIsRefused()
        Dim frm = Drafting()
        CameoPDS8.modGlobals.gbDrawingHasChanged = False
        Tool(2054)
        Assert.True(frm.CAD1.IsDrawingEmpty())
        Assert.Equal("Drawing 1", CameoPDS8.modGlobals.gsDrawingName)
        Assert.Contains("evaluation mode", Answering(Sub() frm.btnOpen.PerformClick()))
        Assert.Contains("evaluation mode", Answering(Sub() frm.btnMerge.PerformClick()))
        Assert.Contains("evaluation mode", Answering(Sub() frm.btnSaveAs.PerformClick()))
        Assert.Contains("evaluation mode", Answering(Sub() frm.btnDXF.PerformClick()))
        Assert.Contains("evaluation mode", Answering(Sub() frm.btnPNG.PerformClick()))
        Assert.True(frm.CAD1.IsDrawingEmpty())
        ' no auto-backup in evaluation mode
        frm.CAD1.AddLine(0, 0, 1, 1)
        CameoPDS8.modGlobals.gsDrawingName = "p012backup"
        CameoPDS8.Settings.AutoSavePDS()
        Assert.False(System.IO.File.Exists(CameoPDS8.modGlobals.gsBackUpPath & "p012backup.pat"))
    End Sub

    ' Home with an unsaved new drawing, Yes to saving it, and Save As closed without a name: the
    ' drafting screen stays open with the drawing, still marked unsaved
    <Fact>
    Public Sub HomeKeepsTheDrawingWhenSaveAsIsCancelled()
        Dim frm = Drafting()
        frm.CAD1.ClearDrawing()
        frm.CAD1.AddLine(0, 0, 1, 1)
        CameoPDS8.modGlobals.gsDrawingName = "Drawing 1"
        CameoPDS8.modGlobals.gbDrawingHasChanged = True
        ' Yes in the message box, then the file dialog closed as Cancel closes it
        Scripted(Sub() frm.btnHome.PerformClick(),
                 Sub(f As Form)
                     Dim box = TryCast(f, CameoPDS8.frmDialog)
                     If box Is Nothing Then f.Close() : Exit Sub
                     Call {box.btn0, box.btn1, box.btn2, box.btn3}.First(Function(b) b.Visible AndAlso b.Text = "Yes").PerformClick()
                 End Sub)
        Application.DoEvents()
        Assert.False(frm.IsDisposed)
        Assert.True(CameoPDS8.modGlobals.gbDrawingHasChanged)
        Assert.Equal(1, Count(frm.CAD1))
        CameoPDS8.modGlobals.gbDrawingHasChanged = False
    End Sub

    ' Utilities: Object Info opens on the selected object; the scale calculator opens
    <Fact>
    Public Sub ObjectInfoOpensOnSelection()
        Dim frm = Drafting()
        Tool(2210)
        Assert.Equal("frmObjectInfo", Answering(Sub() Tool(2161)))
        ' the scale calculator opens beside the drawing
        Tool(1072)
        Assert.True(CameoPDS8.My.MyProject.Forms.frmCalcScale.Visible)
        CameoPDS8.My.MyProject.Forms.frmCalcScale.Hide()
    End Sub

End Class
