' Drives Marker Layout through its own forms and modules, after the one-time evaluation-mode
' start, and checks what they leave in the program's globals, forms, drawings, database records
' and files. Each test sets the global state it relies on (udtLayout, udtShow, gbPatternList,
' glCurrUserTool and the like), then calls a module routine directly or clicks a control, and
' reads back the results. Modal dialogs block the calling thread, so a Windows Forms timer that
' answers them is started before the blocking call; its ticks run inside the dialog's message
' loop. Tests that write layout records delete them first, in case an earlier run left them, and
' again at the end. Several tests read their values before cleanup and assert only afterwards, so
' a failed assertion cannot skip the cleanup. The Collection attribute keeps these tests from
' running in parallel with other tests in the "CameoLYT8" collection, which matters because all of
' them share one set of globals.
Imports Xunit

Namespace Global.CameoLYT8.Tests

    ''' <summary>Marker Layout (CameoLYT8) through its own code, behind the licence check.</summary>
    <Collection("CameoLYT8")>
    Public Class MarkerLayoutTests

        ''' <summary>
        ''' xUnit builds a new instance for each test, so this runs before every test; Start returns
        ''' at once after the first call, while BodyType is reset every time because a test may
        ''' change it.
        ''' </summary>
        Public Sub New()
            MarkerLayoutStart.Start()
            udtGlobal.BodyType = BodyTypeNum.Women
        End Sub

        ' Start: no Cameo8.ini, so the program runs in evaluation mode and opens its welcome screen
        <Fact>
        Public Sub StartsInEvaluationModeAtWelcome()
            ' Start sets ProgramTitle without the " - Evaluation" suffix, so the suffix must have
            ' been added during startup, when no licence was found.
            Assert.False(gbRetailMode)
            Assert.EndsWith(" - Evaluation", udtGlobal.ProgramTitle)
            gsFormFlag = "frmWelcome"
            ShowForm()
            Assert.True(My.Forms.frmWelcome.Visible)
        End Sub

        ' New Layout on the welcome screen opens the layout setup
        <Fact>
        Public Sub WelcomeNewLayoutOpensSetup()
            gsFormFlag = "frmWelcome"
            ShowForm()
            MarkerLayoutStart.Click(My.Forms.frmWelcome.btnNew)
            Application.DoEvents()
            ' The welcome button records the chosen action in giWelcomeFlag before it opens the
            ' setup form.
            Assert.Equal(CInt(eLayoutSelect.NewDrawing), giWelcomeFlag)
            Assert.True(My.Forms.frmLayoutSetup.Visible)
            My.Forms.frmLayoutSetup.Dispose()
        End Sub

        ' A layout's record is saved, found, read back, listed in Edit Layouts and
        ' deleted
        <Fact>
        Public Sub LayoutRecordSavedListedAndDeleted()
            ' A fresh structure, so no field carries over from an earlier test; the arrays are
            ' sized to 100 here because the record routines index into them.
            udtLayout = New modStructures.NewLayout
            udtLayout.Name = "LYT Test Layout"
            udtLayout.FWidth = 45
            udtLayout.FLength = 3.5
            udtLayout.MaterialName = "Muslin"
            udtLayout.StyleCount = 1
            ReDim udtLayout.StylesList(100)
            ReDim udtLayout.ModuleList(100)
            ReDim udtLayout.SizesList(100)
            udtLayout.StylesList(0) = "MTF100"
            udtLayout.ModuleList(0) = PatternTypeNum.Base
            ' Any record left behind by an earlier run is deleted, so the first
            ' CheckForLayoutRecord call reflects this test alone.
            DeleteLayoutRecord()
            Assert.False(CheckForLayoutRecord())
            SaveLayoutRecord()
            Assert.True(CheckForLayoutRecord())

            ' The width and style are blanked before the load, so the values asserted afterwards
            ' can only have come from the stored record.
            udtLayout.FWidth = 0
            udtLayout.StylesList(0) = ""
            LoadLayoutRecord()
            Assert.Equal(45.0, udtLayout.FWidth)
            Assert.Equal("MTF100", udtLayout.StylesList(0))
            Assert.Equal(CInt(PatternTypeNum.Base), udtLayout.ModuleList(0))
            ' LayoutActive was never set before saving, yet the test expects the record to read
            ' back as active.
            Assert.True(udtLayout.LayoutActive)

            udtShow.ShowView = EnumShowView.ShowView_All
            LoadLayoutsListBox()
            ' The edit tree is keyed by material at the top level and by layout name below it; the
            ' string indexer of TreeNodeCollection returns Nothing for a missing key, so NotNull
            ' shows the layout was listed.
            Assert.NotNull(My.Forms.frmLayoutEdit.tvLayouts.Nodes("Muslin").Nodes("LYT Test Layout"))

            DeleteLayoutRecord()
            Assert.False(CheckForLayoutRecord())
        End Sub

        ' The style tree of a new layout lists the styles with pieces under their garment type
        <Fact>
        Public Sub NewLayoutStyleTreeListsStylesWithPieces()
            udtShow.ShowBodyType = BodyTypeNum.Women
            udtShow.ShowGarmentType = "All"
            udtShow.ShowSeason = "All"
            udtShow.ShowView = SHOW_BY_ALL
            LoadLayoutSetupListbox()
            Dim found As Boolean = False
            ' The tree has two levels, garment-type groups and then styles, and each style node
            ' carries its style number in Tag.
            For Each nGroup As TreeNode In My.Forms.frmLayoutSetup.tvStyles.Nodes
                For Each nStyle As TreeNode In nGroup.Nodes
                    If CStr(nStyle.Tag) = "MTF100" Then found = True
                Next
            Next
            Assert.True(found)
        End Sub

        ' A graded layout lists only graded styles (MTF100 is not graded)
        <Fact>
        Public Sub GradedLayoutTreeLeavesOutUngradedStyles()
            udtShow.ShowBodyType = BodyTypeNum.Women
            udtShow.ShowGarmentType = "All"
            udtShow.ShowSeason = "All"
            udtShow.ShowView = SHOW_BY_ALL
            LoadLayoutSetupGradedListbox()
            ' If the graded tree comes back empty, this loop asserts nothing and the test passes.
            For Each nGroup As TreeNode In My.Forms.frmLayoutSetup.tvStyles.Nodes
                For Each nStyle As TreeNode In nGroup.Nodes
                    Assert.NotEqual("MTF100", CStr(nStyle.Tag))
                Next
            Next
        End Sub

        ' The style's pieces and size range come from its record
        <Fact>
        Public Sub StyleRecordGivesPieces()
            udtStyle.StyleNum = "MTF100"
            LoadStyleRecord()
            LoadPatternRecord()
            ' Piece names are indexed from 0, in the order the pattern record gives them.
            Assert.Equal(2, udtPatterns.NumPieces)
            Assert.Equal("FRONT", udtPatterns.PieceNames(0))
            Assert.Equal("BACK", udtPatterns.PieceNames(1))
        End Sub

        ' A base layout of MTF100 opens the marker editor with its pieces laid on the
        ' marker and listed in the pattern preview
        <Fact>
        Public Sub MarkerEditorLaysBasePieces()
            udtLayout = New modStructures.NewLayout
            udtLayout.Name = "Editor Test"
            udtLayout.LayoutType = BASE_OPTION
            udtLayout.FWidth = 45
            udtLayout.FLength = 36
            udtLayout.StyleCount = 1
            ReDim udtLayout.StylesList(100)
            ReDim udtLayout.ModuleList(100)
            ReDim udtLayout.SizesList(100)
            udtLayout.StylesList(0) = "MTF100"
            udtLayout.ModuleList(0) = PatternTypeNum.Base
            ' One flag is set for each of the style's two pieces (FRONT at 0 and BACK at 1, as
            ' StyleRecordGivesPieces shows) for the style at index 0 of StylesList.
            gbPatternList(0, 0) = True
            gbPatternList(0, 1) = True
            gbLayAllPatterns = True
            Dim frm = My.Forms.frmYardage
            ' The editor is shown as an MDI child of frmMain, and loading it makes its CAD1 the
            ' active drawing that the rest of the program works on.
            frm.MdiParent = My.Forms.frmMain
            frm.Show()
            Application.DoEvents()
            Assert.Same(frm.CAD1, gActiveCAD)
            ' Pieces placed on the marker are looked up under their name with the suffix "_1"
            ' added.
            Assert.True(gActiveCAD.GetSymbolPlacementCount("FRONT_1") > 0)
            Assert.True(gActiveCAD.GetSymbolPlacementCount("BACK_1") > 0)
            frm.Dispose()
            ' Removes any record named "Editor Test" that opening the editor may have written.
            DeleteLayoutRecord()
        End Sub

        ' Rotate turns the selected piece by the angle asked
        <Fact>
        Public Sub RotateTurnsSelectedPiece()
            Dim cad = MarkerLayoutStart.NewMarkerWithPiece()
            ' FirstSymbol walks the drawing's entities and returns the first symbol's handle, or
            ' -1 when none is found, so -1 means NewMarkerWithPiece placed nothing.
            Dim lPiece As Long = MarkerLayoutStart.FirstSymbol(cad)
            Assert.NotEqual(-1L, lPiece)
            cad.SetSelected(lPiece, True)
            modLayoutTools.RotatePattern(90.0)
            ' RotatePattern takes degrees while GetSymAngle reports radians, so 90 degrees is
            ' checked as PI / 2 to six decimal places.
            Assert.Equal(Math.PI / 2, cad.GetSymAngle(lPiece), 6)
        End Sub

        ' The rotate tool turns by the constraint's angle code (ninety = 90 degrees)
        <Fact>
        Public Sub RotateToolFollowsConstraintAngle()
            Dim cad = MarkerLayoutStart.NewMarkerWithPiece()
            Dim lPiece As Long = MarkerLayoutStart.FirstSymbol(cad)
            cad.SetSelected(lPiece, True)
            ' With the layout set, no override and rotation allowed, ProcessCommands dispatches on
            ' glCurrUserTool and applies the constraint's angle code.
            gbLayoutSet = True
            gbOverride = False
            udtConstraint.AllowRotate = True
            udtConstraint.RotateAngle = ninety
            glCurrUserTool = LAY_ROTATE
            ProcessCommands()
            Assert.Equal(Math.PI / 2, cad.GetSymAngle(lPiece), 6)
            ' The piece is selected again and the tool set again, so the second turn does not
            ' depend on what the first ProcessCommands run left behind; the expected angle moves
            ' from PI / 2 to 1.5 PI, so this code turns the piece by a further PI.
            udtConstraint.RotateAngle = onefourty
            cad.SetSelected(lPiece, True)
            glCurrUserTool = LAY_ROTATE
            ProcessCommands()
            Assert.Equal(Math.PI * 1.5, cad.GetSymAngle(lPiece), 6)
        End Sub

        ' Without the constraint (and no override) the rotate tool leaves the piece
        <Fact>
        Public Sub RotateToolRefusedWithoutConstraint()
            Dim cad = MarkerLayoutStart.NewMarkerWithPiece()
            Dim lPiece As Long = MarkerLayoutStart.FirstSymbol(cad)
            cad.SetSelected(lPiece, True)
            gbLayoutSet = True
            gbOverride = False
            udtConstraint.AllowRotate = False
            glCurrUserTool = LAY_ROTATE
            ProcessCommands()
            ' The angle stays at zero because the refusal happens before any turn.
            Assert.Equal(0.0, cad.GetSymAngle(lPiece), 6)
        End Sub

        ' Evaluation mode: DXF export is refused too
        <Fact>
        Public Sub DxfExportRefusedInEvaluationMode()
            MarkerLayoutStart.NewMarkerWithPiece()
            ' The text is cleared first, so a message answered in an earlier test cannot satisfy
            ' the assertion.
            MarkerLayoutStart.sDialogText = ""
            glCurrUserTool = LAY_DXFOUT
            ' The refusal shows a modal frmDialog that blocks ProcessCommands, so the answering
            ' timer has to be started before the call.
            MarkerLayoutStart.ClickDialogButtonSoon()
            ProcessCommands()
            Assert.Contains("evaluation mode", MarkerLayoutStart.sDialogText)
        End Sub

        ' Flip horizontal mirrors the selected piece in X, twice restores it
        <Fact>
        Public Sub FlipHorizontalTogglesScale()
            Dim cad = MarkerLayoutStart.NewMarkerWithPiece()
            Dim lPiece As Long = MarkerLayoutStart.FirstSymbol(cad)
            cad.SetSelected(lPiece, True)
            Dim sx, sy As Double
            modLayoutTools.FlipHorizontal()
            cad.GetSymScale(lPiece, sx, sy)
            ' Only the X scale is checked; the first flip sets it to -1, and the second multiplies
            ' it back to 1.
            Assert.Equal(-1.0, sx)
            modLayoutTools.FlipHorizontal()
            cad.GetSymScale(lPiece, sx, sy)
            Assert.Equal(1.0, sx)
        End Sub

        ' The stripe/plaid is drawn on its layer over the fabric and cleared again
        <Fact>
        Public Sub StripePlaidDrawnAndErased()
            Dim cad As New CADEngine.NET.CADControl()
            cad.CreateControl()
            gActiveCAD = cad
            ' A 4 x 4 fabric is used, and the 2 horizontal stripes expected below come from the
            ' stored "Gingham" record on that size.
            udtLayout.FWidth = 4
            udtLayout.FLength = 4
            udtLayout.DisplayLength = 4
            udtStripe.StripePlaidName = "Gingham"
            modStripesDBRecords.ShowStripePlaidOnLayout()
            ' The stripes are drawn on their own layer, lyStripes, so drawing them and erasing
            ' them can be checked independently of the pieces.
            Assert.True(cad.GetLayerHasData(lyStripes))
            Assert.Equal(2, udtStripe.NumHorzStripes)
            modStripesDBRecords.EraseStripePlaid()
            Assert.False(cad.GetLayerHasData(lyStripes))
        End Sub

        ' Evaluation mode: saving a layout is refused and nothing is written
        <Fact>
        Public Sub SaveRefusedInEvaluationMode()
            MarkerLayoutStart.NewMarkerWithPiece()
            udtLayout.Name = "EvalTest"
            glCurrUserTool = LAY_SAVE
            MarkerLayoutStart.ClickDialogButtonSoon()
            ProcessCommands()
            Assert.Contains("evaluation mode", MarkerLayoutStart.sDialogText)
            ' gsFilePath is whatever folder earlier code left in place; the check is that no
            ' EvalTest.lyt appears there.
            Assert.False(IO.File.Exists(gsFilePath & "EvalTest.lyt"))
        End Sub

        ' The layout summary is written as a .docx naming the layout and its material
        <Fact>
        Public Sub LayoutSummaryDocxWritten()
            udtLayout = New modStructures.NewLayout
            udtLayout.Name = "Summary Test"
            ' GRADED_OPTION is what puts the word "Graded" into the summary, and StyleCount 0
            ' gives a summary with no style rows.
            udtLayout.LayoutType = GRADED_OPTION
            udtLayout.MaterialName = "Muslin"
            udtLayout.FWidth = 45
            udtLayout.FLength = 2.25
            udtLayout.StyleCount = 0
            ReDim udtLayout.StylesList(100)
            ReDim udtLayout.ModuleList(100)
            ReDim udtLayout.SizesList(100)
            Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "LYT_Layout.docx")
            If IO.File.Exists(sFile) Then IO.File.Delete(sFile)
            YardageTable(sFile)
            Assert.True(IO.File.Exists(sFile))
            ' The written file is read back as OpenXml with the DevExpress document server, so the
            ' check covers the saved .docx and not an in-memory copy.
            Dim server As New DevExpress.XtraRichEdit.RichEditDocumentServer
            server.LoadDocument(sFile, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            Dim sText As String = server.Text
            Assert.Contains("Layout Summary", sText)
            Assert.Contains("Summary Test", sText)
            Assert.Contains("Graded", sText)
        End Sub

        ' The material step carries the fabric into the review and on into the marker
        ' editor, which lays the chosen pieces on a marker of that width
        <Fact>
        Public Sub NewLayoutMaterialReviewThenEditor()
            udtLayout = New modStructures.NewLayout
            udtLayout.Name = "LYT Chain"
            udtLayout.LayoutType = BASE_OPTION
            udtLayout.StyleCount = 1
            ReDim udtLayout.StylesList(100)
            ReDim udtLayout.ModuleList(100)
            ReDim udtLayout.SizesList(100)
            udtLayout.StylesList(0) = "MTF100"
            udtLayout.ModuleList(0) = PatternTypeNum.Base
            gbPatternList(0, 0) = True
            gbPatternList(0, 1) = True
            Dim frmM = My.Forms.frmMaterialSetup
            frmM.MdiParent = My.Forms.frmMain
            frmM.Show()
            Application.DoEvents()
            ' The controls are filled in as the user would fill them before Next, and the Next
            ' handler reads them into udtLayout.
            frmM.cboMaterial.Text = "Muslin"
            frmM.txtWidth.Text = "45"
            frmM.cboSpreadType.Text = "Folded"
            MarkerLayoutStart.Click(frmM.btnNext)
            Application.DoEvents()
            Assert.Equal(45.0, udtLayout.FWidth)
            Dim frmR = My.Forms.frmLayoutReview
            Assert.True(frmR.Visible)
            ' Lay All is ticked so the review passes every chosen piece on to the editor.
            frmR.chkLayAll.Checked = True
            frmR.btnNext.PerformClick()
            Application.DoEvents()
            Dim frmY = My.Forms.frmYardage
            ' Everything the asserts need is read before the editor is disposed and the record
            ' deleted; the asserts come after the cleanup, so a failure cannot skip it.
            Dim bShown As Boolean = frmY.Visible
            Dim sWidth As String = frmY.lblCurrWidth.Caption
            Dim sSpread As String = frmY.lblSpreadType.Caption
            Dim bPlaced As Boolean = gActiveCAD.GetSymbolPlacementCount("FRONT_1") > 0
            ' the piece's drawing came with it from the style's base pattern
            Dim bDrawn As Boolean = gActiveCAD.FoundSymbolName("FRONT_1")
            frmY.Dispose()
            DeleteLayoutRecord()
            Assert.True(bShown)
            ' The width caption joins the fabric width typed on the material step with the
            ' program's unit text.
            Assert.Equal("Width: 45 " & udtGlobal.sUnits, sWidth)
            Assert.Equal("Spread Type: Folded", sSpread)
            Assert.True(bPlaced)
            Assert.True(bDrawn)
        End Sub

        ' Calculate takes the marker length from the pieces on the fabric, with its yardage
        <Fact>
        Public Sub CalculateGivesLengthAndYardage()
            MarkerLayoutStart.NewMarkerWithPiece()
            udtLayout.FWidth = 45
            udtLayout.SpreadType = "Flat"
            ' The piece spans x 5 to 9 (a 4-wide rectangle placed at 5), so the marker length
            ' comes out as 9, measured to the piece's far edge.
            CurrentLength()
            Assert.Equal(9.0, udtLayout.FLength)
            ' The caption shows the length as a fraction after a slash; 0.25 is 9 / 36.
            Assert.Contains("/ 0.25 ", My.Forms.frmYardage.lblCurrLengthIns.Caption)
        End Sub

        ' Edit Layouts opens a layout picked in its tree and Update keeps the notes typed
        <Fact>
        Public Sub EditLayoutsUpdateKeepsNotes()
            udtLayout = New modStructures.NewLayout
            udtLayout.Name = "LYT Notes"
            udtLayout.MaterialName = "Muslin"
            udtLayout.FWidth = 45
            udtLayout.StyleCount = 1
            ReDim udtLayout.StylesList(100)
            ReDim udtLayout.ModuleList(100)
            ReDim udtLayout.SizesList(100)
            udtLayout.StylesList(0) = "MTF100"
            udtLayout.ModuleList(0) = PatternTypeNum.Base
            ' Any stale record is deleted first, so the saved record holds exactly the fields set
            ' above.
            DeleteLayoutRecord()
            SaveLayoutRecord()
            udtShow.ShowView = SHOW_BY_ALL
            gsFormFlag = "frmWelcome"
            ShowForm()
            MarkerLayoutStart.Click(My.Forms.frmWelcome.btnEdit)
            Application.DoEvents()
            Dim frm = My.Forms.frmLayoutEdit
            Assert.True(frm.Visible)
            Dim node As TreeNode = frm.tvLayouts.Nodes("Muslin").Nodes("LYT Notes")
            ' Raises NodeMouseClick through reflection, the same call ClickNode makes, and loading
            ' the picked layout into udtLayout is what the next assert checks.
            GetType(TreeView).GetMethod("OnNodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.tvLayouts, New Object() {New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
            Assert.Equal("LYT Notes", udtLayout.Name)
            frm.txtNotes.Text = "cut on the bias"
            frm.btnUpdate.PerformClick()
            ' The notes are blanked before the reload, so the assert shows that Update wrote the
            ' typed notes to the record.
            udtLayout.Notes = ""
            LoadLayoutRecord()
            Assert.Equal("cut on the bias", udtLayout.Notes)
            frm.Dispose()
            DeleteLayoutRecord()
        End Sub

        ' In Edit Layouts a layout set inactive (Marker is Active unticked, Update) stays
        ' listed under Show All Layouts and is left out under Show Active Layouts
        <Fact>
        Public Sub EditLayoutsInactiveListedUnderAllNotActive()
            udtLayout = New modStructures.NewLayout
            udtLayout.Name = "LYT Inactive"
            udtLayout.MaterialName = "Muslin"
            udtLayout.FWidth = 45
            udtLayout.StyleCount = 1
            ReDim udtLayout.StylesList(100)
            ReDim udtLayout.ModuleList(100)
            ReDim udtLayout.SizesList(100)
            udtLayout.StylesList(0) = "MTF100"
            udtLayout.ModuleList(0) = PatternTypeNum.Base
            DeleteLayoutRecord()
            SaveLayoutRecord()
            gsFormFlag = "frmWelcome"
            ShowForm()
            MarkerLayoutStart.Click(My.Forms.frmWelcome.btnEdit)
            Application.DoEvents()
            Dim frm = My.Forms.frmLayoutEdit
            MarkerLayoutStart.ClickNode(frm.tvLayouts, frm.tvLayouts.Nodes("Muslin").Nodes("LYT Inactive"))
            frm.chkLayoutActive.Checked = False
            frm.btnUpdate.PerformClick()
            ' Update rebuilds the tree under the view shown at that moment, and this check is
            ' taken before the view changes.
            Dim bListedUnderAll As Boolean = Listed(frm.tvLayouts, "LYT Inactive")
            ' a date filter that opens instead is cancelled, as the user would
            Dim t As New Timer With {.Interval = 300}
            AddHandler t.Tick, Sub()
                                   If My.Forms.frmFilter.Visible Then My.Forms.frmFilter.btnCancel.PerformClick()
                               End Sub
            t.Start()
            ' Setting the index raises SelectedIndexChanged, which reloads the tree under the view
            ' at index 1.
            frm.cboShowView.SelectedIndex = 1
            t.Dispose()
            Dim sView As String = frm.cboShowView.Text
            Dim bListedUnderActive As Boolean = Listed(frm.tvLayouts, "LYT Inactive")
            frm.Dispose()
            DeleteLayoutRecord()
            Assert.True(bListedUnderAll)
            Assert.Equal("Show Active Layouts", sView)
            Assert.False(bListedUnderActive)
        End Sub

        ' Edit Layouts opens a layout the upgrade wizard brought over (its record marked
        ' Upgraded) with the pieces of its own layout file listed in the Patterns tree
        <Fact>
        Public Sub EditLayoutsUpgradedLayoutListsItsPieces()
            udtLayout = New modStructures.NewLayout
            udtLayout.Name = "LYT Upgraded"
            udtLayout.MaterialName = "Muslin"
            udtLayout.FWidth = 45
            udtLayout.StyleCount = 1
            ReDim udtLayout.StylesList(100)
            ReDim udtLayout.ModuleList(100)
            ReDim udtLayout.SizesList(100)
            udtLayout.StylesList(0) = "MTF100"
            udtLayout.ModuleList(0) = PatternTypeNum.Base
            DeleteLayoutRecord()
            SaveLayoutRecord()
            ' The Upgraded flag is set with SQL directly on the Layouts table in the gsStylesData
            ' database, because the test reaches that state without going through the wizard.
            Using cn As New System.Data.SqlServerCe.SqlCeConnection(gsStylesData)
                cn.Open()
                Using cmd As New System.Data.SqlServerCe.SqlCeCommand("UPDATE Layouts SET Upgraded = 1 WHERE Name = 'LYT Upgraded'", cn)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            udtGlobal.PatternType = PatternTypeNum.Layout
            ' With PatternType set to Layout, GetPatternFilePath sets gsFilePath and gsFileExt to
            ' the layout folder and extension, so sFile is the file the editor opens for this
            ' layout.
            GetPatternFilePath()
            Dim sFile As String = gsFilePath & udtLayout.Name & gsFileExt
            ' The saved file holds a single symbol, FRONT, so the Patterns tree can only list that
            ' piece if it was read from this file.
            MarkerLayoutStart.NewMarkerWithPiece().SaveLAS(sFile)
            gsFormFlag = "frmWelcome"
            ShowForm()
            MarkerLayoutStart.Click(My.Forms.frmWelcome.btnEdit)
            Application.DoEvents()
            Dim frm = My.Forms.frmLayoutEdit
            MarkerLayoutStart.ClickNode(frm.tvLayouts, frm.tvLayouts.Nodes("Muslin").Nodes("LYT Upgraded"))
            frm.btnEdit.PerformClick()
            Application.DoEvents()
            Dim pieces = My.Forms.frmYardage.tvPatterns.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
            My.Forms.frmYardage.Dispose()
            IO.File.Delete(sFile)
            DeleteLayoutRecord()
            ' the editor sized the piece array for this layout; the next tests' editors start from the program's size
            ReDim gsPieceArray(20, 20)
            ' The piece is listed as "FRONT", the name stored in the file, not the "FRONT_1" given
            ' to pieces laid from a style.
            Assert.Equal({"FRONT"}, pieces)
        End Sub

        ''' <summary>
        ''' Looks only one level down, at the children of each top-level (material) node, which is
        ''' where layout names sit.
        ''' </summary>
        Private Function Listed(ByVal tv As TreeView, ByVal sName As String) As Boolean
            Return tv.Nodes.Cast(Of TreeNode).Any(Function(n) n.Nodes.ContainsKey(sName))
        End Function

        ' Edit Layouts previews the layout file where the marker editor keeps it
        <Fact>
        Public Sub LayoutFileKeptInLayoutsFolder()
            ' EnumPatternType.Layout and PatternTypeNum.Layout belong to different enums, and the
            ' test requires both to give the same folder and extension.
            udtGlobal.PatternType = EnumPatternType.Layout
            GetPatternFilePath()
            Dim sPreview As String = gsFilePath & gsFileExt
            udtGlobal.PatternType = PatternTypeNum.Layout
            GetPatternFilePath()
            Assert.Equal(sPreview, gsFilePath & gsFileExt)
            ' udtLayout.Name is not part of the path here, so the path ends in the folder followed
            ' by the extension; Women is the body type the constructor sets.
            Assert.EndsWith("\Styles\Layouts\Women\.lyt", sPreview)
        End Sub

        ' Reports opens a report in the editor; saving it is refused in evaluation mode
        <Fact>
        Public Sub ReportOpensAndSaveRefusedInEvaluationMode()
            udtLayout = New modStructures.NewLayout
            udtLayout.Name = "Report Test"
            udtLayout.StyleCount = 0
            ReDim udtLayout.StylesList(100)
            ReDim udtLayout.ModuleList(100)
            ReDim udtLayout.SizesList(100)
            Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "LYT_Report.docx")
            Dim sSaved As String = IO.Path.Combine(IO.Path.GetTempPath(), "LYT_Report_Saved.docx")
            If IO.File.Exists(sSaved) Then IO.File.Delete(sSaved)
            YardageTable(sFile)
            ' gsReportDocLoad names the document the report editor opens when it is shown, and
            ' gsReportDocSave names where Save writes.
            gsReportDocLoad = sFile
            gsReportDocSave = sSaved
            gsFormFlag = "frmWelcome"
            ShowForm()
            MarkerLayoutStart.Click(My.Forms.frmWelcome.btnReports)
            Application.DoEvents()
            Dim frm = My.Forms.frmReport
            Assert.True(frm.Visible)
            Assert.Contains("Report Test", frm.rtfEdit.Text)
            MarkerLayoutStart.sDialogText = ""
            MarkerLayoutStart.ClickDialogButtonSoon()
            frm.btnSave.PerformClick()
            Assert.Contains("evaluation mode", MarkerLayoutStart.sDialogText)
            ' A stale copy was deleted before the test began, so a missing file shows that Save
            ' wrote nothing.
            Assert.False(IO.File.Exists(sSaved))
            frm.Dispose()
        End Sub

        ' A report opened (Open) after the shipped summary (Contents\Summary\summary.docx, put
        ' where Open lists reports) in the same editor lays its lines apart, as the summary does
        <Fact>
        Public Sub ReportOpenedAfterSummaryKeepsItsLines()
            udtLayout = New modStructures.NewLayout
            udtLayout.Name = "Report Test"
            ReDim udtLayout.StylesList(100)
            ReDim udtLayout.ModuleList(100)
            ReDim udtLayout.SizesList(100)
            Dim sFolder As String = IO.Path.Combine(gsSystemPath, "Styles", "Reports", "Patterns")
            ' Both documents are placed in Styles\Reports\Patterns, the folder that the Open
            ' dialog lists under Reports > Patterns.
            YardageTable(IO.Path.Combine(sFolder, "LYT_After.docx"))
            ' the file as shipped (data/), which the libraries rewrite in bin/ as they run
            IO.File.Copy(IO.Path.Combine(gsSystemPath, "..", "data", "Contents", "Summary", "summary.docx"), IO.Path.Combine(sFolder, "LYT_Summary.docx"), True)
            ' Left empty so the editor opens with no document loaded, and both files come in
            ' through Open.
            gsReportDocLoad = ""
            gsFormFlag = "frmWelcome"
            ShowForm()
            MarkerLayoutStart.Click(My.Forms.frmWelcome.btnReports)
            Application.DoEvents()
            Dim frm = My.Forms.frmReport
            Dim summaryTops As Integer() = OpenReport(frm, "LYT_Summary.docx")
            Dim reportTops As Integer() = OpenReport(frm, "LYT_After.docx")
            Dim sText As String = frm.rtfEdit.Text
            frm.Dispose()
            IO.File.Delete(IO.Path.Combine(sFolder, "LYT_Summary.docx"))
            IO.File.Delete(IO.Path.Combine(sFolder, "LYT_After.docx"))
            Assert.Contains("Layout Summary", sText)
            ' Each paragraph must be drawn at least 8 pixels below the one before it, so
            ' paragraphs drawn on top of each other fail the test for either document.
            For Each tops In {summaryTops, reportTops}
                For i As Integer = 1 To tops.Length - 1
                    Assert.True(tops(i) - tops(i - 1) >= 8, "paragraph " & i & " drawn at " & tops(i) & " after " & tops(i - 1))
                Next
            Next
        End Sub

        ''' <summary>Opens sName of the Reports' Patterns folder in the report editor (Open) and
        ''' returns the tops of the paragraphs the editor shows, as it draws them.</summary>
        Private Function OpenReport(ByVal frm As frmReport, ByVal sName As String) As Integer()
            ' frmOpenReport is shown modally by the Open button, so the handler that answers it is
            ' set up before btnOpen is clicked.
            MarkerLayoutStart.AnswerModalSoon(Function() My.Forms.frmOpenReport,
                                              Sub(f)
                                                  Dim o = DirectCast(f, frmOpenReport)
                                                  ' Moves through the dialog's tree as the user would,
                                                  ' from Reports down to Patterns, so the file list
                                                  ' shows that folder.
                                                  Dim reports = o.tvReports.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Reports")
                                                  o.tvReports.SelectedNode = reports.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Patterns")
                                                  o.lvwFiles.Items.Cast(Of ListViewItem).First(Function(i) i.Text = sName).Selected = True
                                                  ' Raises the list's Click event after the selection,
                                                  ' since the dialog can take the picked file from
                                                  ' that event and not from the selection alone.
                                                  MarkerLayoutStart.Click(o.lvwFiles)
                                                  o.btnOpen.PerformClick()
                                              End Sub)
            frm.btnOpen.PerformClick()
            Application.DoEvents()
            ' rtfEdit hosts a RichTextBox, and that inner box is where the drawn positions of
            ' characters can be read.
            Dim box = frm.rtfEdit.Controls.OfType(Of RichTextBox).First
            Dim sText As String = box.Text
            ' A paragraph starts at index 0 and just after each vbLf, which RichTextBox.Text uses
            ' as its line break; for "A\nB" the starts are 0 and 2, and each start is mapped to
            ' its pixel Y.
            Return Enumerable.Range(0, sText.Length).Where(Function(j) j = 0 OrElse sText(j - 1) = vbLf).Select(Function(j) box.GetPositionFromCharIndex(j).Y).ToArray
        End Function

        ' A reminder shows its message and returns the button the user pressed (Yes = 2)
        <Fact>
        Public Sub ReminderReturnsPressedButton()
            ' Reminder 5 is the reminder whose message is expected to mention registration marks.
            udtReminders.Reminder = 5
            Dim sText As String = ""
            Dim t As New Timer With {.Interval = 300}
            AddHandler t.Tick, Sub()
                                   If My.Forms.frmReminder.Visible Then
                                       t.Stop()
                                       sText = My.Forms.frmReminder.lblInfo.Text
                                       MarkerLayoutStart.Click(My.Forms.frmReminder.btn2)
                                   End If
                               End Sub
            t.Start()
            ' Reminders shows frmReminder modally and returns once btn2 is clicked, and that click
            ' comes from the timer started above.
            Assert.Equal(2, Reminders(2))
            Assert.Contains("registration marks", sText)
        End Sub

        ' The settings help page for a setting is written as HTML
        <Fact>
        Public Sub SettingsHelpPageWritten()
            GenerateSettingsHTML("Allow Tilt")
            ' GetFullPath turns gsSettingsHelpHTML, built from the install folder, into the full
            ' path of the page written for that setting.
            Assert.Contains("Allow Tilt", IO.File.ReadAllText(IO.Path.GetFullPath(gsSettingsHelpHTML)))
        End Sub

        ' Help on the welcome screen opens the help, whose style settings tree writes the
        ' page of the setting picked
        <Fact>
        Public Sub HelpSettingsTreeWritesSettingPage()
            Dim sPage As String = IO.Path.GetFullPath(gsSettingsHelpHTML)
            ' The page is deleted first, so the text read at the end must have been written during
            ' this test.
            If IO.File.Exists(sPage) Then IO.File.Delete(sPage)
            gsFormFlag = "frmWelcome"
            ShowForm()
            MarkerLayoutStart.Click(My.Forms.frmWelcome.btnHelp)
            Application.DoEvents()
            Dim frm = My.Forms.frmHelp
            Dim bShown As Boolean = frm.Visible
            ' Settings sit one level below the tree's top-level groups, so the search flattens
            ' that level to find "Armhole Depth".
            Dim node As TreeNode = frm.tvSettings.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).First(Function(n) n.Text = "Armhole Depth")
            ' Setting SelectedNode raises AfterSelect, the same as a user click, and the page is
            ' written then, before the form is disposed.
            frm.tvSettings.SelectedNode = node
            frm.Dispose()
            Assert.True(bShown)
            Dim sText As String = IO.File.ReadAllText(sPage)
            Assert.Contains("Armhole Depth", sText)
            Assert.Contains("Armhole depth sets the amount", sText)
        End Sub

    End Class

End Namespace
