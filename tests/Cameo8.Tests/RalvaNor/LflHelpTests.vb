Imports Xunit

Namespace Global.RalvaNor.Tests

    ''' <summary>
    ''' More Line for Line jobs (evaluation refusals, editor tools and toolbar, toolbar layout, help
    ''' print and save, tech support), each through the program's own code after its start;
    ''' message boxes are answered as a user would.
    ''' </summary>
    <Collection("RalvaNor")>
    Public Class LflHelpTests

        ''' <summary>
        ''' Runs a command whose message boxes (frmDialog) are modal: a timer presses each box's
        ''' visible button captioned sAnswer, else its first visible one. Returns the texts shown.
        ''' </summary>
        Friend Shared Function RunAnsweringDialogs(command As Action, Optional sAnswer As String = "") As List(Of String)
            Dim lShown As New List(Of String)
            Dim tmr As New Timer With {.Interval = 200}
            AddHandler tmr.Tick, Sub()
                                     Dim dlg = Application.OpenForms.OfType(Of frmDialog)().FirstOrDefault(Function(f) f.Visible)
                                     If dlg Is Nothing Then Exit Sub
                                     lShown.Add(dlg.lblInfo.Text)
                                     Dim btn = {dlg.btn0, dlg.btn1, dlg.btn2, dlg.btn3}.Where(Function(b) b.Visible).OrderBy(Function(b) If(b.Text = sAnswer, 0, 1)).First()
                                     btn.PerformClick()
                                 End Sub
            tmr.Start()
            command()
            tmr.Stop()
            Application.DoEvents()
            Return lShown
        End Function

        ''' <summary>After a message box the main window can be used again.</summary>
        <Fact>
        Public Sub MessageBoxLeavesMainWindowEnabled()
            LflStart.Ui(
                Sub()
                    LflStart.Forms.frmMain.Show()
                    Dim lShown = RunAnsweringDialogs(Sub() CustomBox("Test box", CustomBoxStyle.ButtonsOK))
                    Assert.Equal({"Test box"}, lShown)
                    Assert.True(LflStart.Forms.frmMain.Enabled)
                End Sub)
        End Sub

        ''' <summary>In evaluation mode help printing is refused and writes nothing.</summary>
        <Fact>
        Public Sub HelpPrintRefusedInEvaluation()
            LflStart.Ui(
                Sub()
                    Dim frm = LflStart.Forms.frmHelp
                    frm.Show()
                    frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(5)
                    Application.DoEvents()
                    Assert.False(frm.tbPrint.Enabled)
                    ' the handler refuses too, should the button be reached
                    frm.tbPrint.Enabled = True
                    Dim lShown = RunAnsweringDialogs(Sub() frm.tbPrint.PerformClick())
                    Assert.Single(lShown)
                    Assert.Contains("evaluation mode", lShown(0))
                    frm.Close()
                End Sub)
        End Sub

        ''' <summary>
        ''' A help article is saved as a .docx that reads back with its text (Save is
        ''' offered when gbReleaseMode is off).
        ''' </summary>
        <Fact>
        Public Sub HelpArticleSavedAsDocx()
            LflStart.Ui(
                Sub()
                    gbReleaseMode = False
                    LflStart.Forms.frmHelp = Nothing
                    Dim frm = LflStart.Forms.frmHelp
                    frm.Show()
                    Assert.True(frm.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Always)
                    frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(5)
                    Application.DoEvents()
                    ' an article whose name can be a file name ("Cameo Import/Export" can't)
                    Dim node As TreeNode = frm.tvArticles.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text.IndexOfAny(IO.Path.GetInvalidFileNameChars()) < 0)
                    frm.tvArticles.SelectedNode = node
                    ' the article page wrote the article; the RTF editor takes it as Print does
                    RTFLoadDocument(frm.rtfEdit, gsArticleHTML)
                    Dim sText As String = frm.rtfEdit.Text.Trim()
                    Assert.NotEqual("", sText)
                    Dim sFile As String = gsSystemPath & "\Contents\Summary\" & node.Text.Trim() & ".docx"
                    If IO.File.Exists(sFile) Then IO.File.Delete(sFile)

                    frm.btnSave.PerformClick()

                    Assert.True(IO.File.Exists(sFile))
                    Using srv As New DevExpress.XtraRichEdit.RichEditDocumentServer()
                        srv.LoadDocument(sFile, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
                        Assert.Contains(sText.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)(0).Trim(), srv.Text)
                    End Using
                    IO.File.Delete(sFile)
                    frm.Close()
                    gbReleaseMode = True
                    LflStart.Forms.frmHelp = Nothing
                End Sub)
        End Sub

        ''' <summary>
        ''' In the Learning tab's Projects view the Pattern Design project lists its 15
        ''' lessons, and each step opens its own lesson (13 labels, 15 prints).
        ''' </summary>
        <Fact>
        Public Sub LearningProjectsOpenEveryPatternDesignLesson()
            LflStart.Ui(
                Sub()
                    LflStart.Forms.frmHelp = Nothing
                    Dim frm = LflStart.Forms.frmHelp
                    frm.Show()
                    frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(3)
                    frm.cmbLearning.SelectedIndex = frm.cmbLearning.Properties.Items.IndexOf("View Projects")
                    Application.DoEvents()
                    Dim project As TreeNode = frm.tvLearning.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text.Trim() = "Pattern Design").Nodes(0)
                    Assert.Equal(15, project.Nodes.Count)

                    frm.tvLearning.SelectedNode = project.Nodes(12)
                    Assert.Contains("Lesson 13: Add Text", IO.File.ReadAllText(gsArticleHTML))
                    frm.tvLearning.SelectedNode = project.Nodes(14)
                    Assert.Contains("Lesson 15: Print Patterns", IO.File.ReadAllText(gsArticleHTML))

                    frm.cmbLearning.SelectedIndex = frm.cmbLearning.Properties.Items.IndexOf("View All Lessons")
                    frm.Close()
                    LflStart.Forms.frmHelp = Nothing
                End Sub)
        End Sub

        ''' <summary>
        ''' Tech support: the ticket can't be mailed here (no connection, or the SMTP
        ''' server can't be reached), so it is written to TechSupport.txt.
        ''' </summary>
        <Fact>
        Public Sub TechSupportTicketFallsBackToTextFile()
            LflStart.Ui(
                Sub()
                    Dim sFile As String = gsSystemPath & "\TechSupport.txt"
                    If IO.File.Exists(sFile) Then IO.File.Delete(sFile)
                    LflStart.Forms.frmTechSupport = Nothing
                    Dim frm = LflStart.Forms.frmTechSupport
                    RunAnsweringDialogs(Sub() frm.Show())
                    frm.txtName.Text = "Ada Tester"
                    frm.txtEmail.Text = "ada@example.com"
                    frm.txtTelephone.Text = "555-0100"
                    frm.txtComments.Text = "Toolbar question"

                    Dim lShown = RunAnsweringDialogs(Sub() frm.btnSend.PerformClick())

                    Assert.Contains(lShown, Function(s) s.StartsWith("To contact technical support"))
                    Dim sTicket As String = IO.File.ReadAllText(sFile)
                    Assert.Contains("Registered Owner: Ada Tester", sTicket)
                    Assert.Contains("Email: ada@example.com", sTicket)
                    Assert.Contains("Comments: Toolbar question", sTicket)
                    If Not frm.IsDisposed Then frm.Dispose()
                    IO.File.Delete(sFile)
                    IO.File.Delete(gsSystemPath & "\error_Ada Tester.txt")
                End Sub)
        End Sub

        ''' <summary>
        ''' In evaluation mode the editor refuses open, merge, save, save as, DXF, PNG and
        ''' print, and the drawing is left as it was.
        ''' </summary>
        <Fact>
        Public Sub EditorSaveAndPrintRefusedInEvaluation()
            LflStart.Ui(
                Sub()
                    gsFormFlag = "frmEditor"
                    ShowForm()
                    Application.DoEvents()
                    Dim frm = LflStart.Forms.frmEditor
                    Dim iCount As Integer = LflStart.EntityCount(gActiveCAD)
                    Dim lShown = RunAnsweringDialogs(
                        Sub()
                            For Each item In {frm.btnOpen, frm.btnMerge, frm.btnSave, frm.btnSaveAs, frm.btnDXF, frm.btnPNG, frm.btnPrint}
                                item.PerformClick()
                            Next
                        End Sub)
                    Assert.Equal(7, lShown.Count)
                    Assert.All(lShown, Sub(s) Assert.Contains("evaluation mode", s))
                    Assert.Equal(iCount, LflStart.EntityCount(gActiveCAD))
                    Assert.True(LflStart.Forms.frmMain.Enabled)
                    glCurrUserTool = 0
                End Sub)
        End Sub

        ''' <summary>
        ''' Behind the evaluation check, the merge tool's open dialog (frmOpenCAD) lists a
        ''' folder's drawings; merging the demo skirt into itself doubles its objects, and the
        ''' editor is usable afterwards.
        ''' </summary>
        <Fact>
        Public Sub MergeThroughOpenDialogAddsDrawing()
            LflStart.Ui(
                Sub()
                    gsPrevFormLoadedFlag = "frmEditor"
                    UnloadPrevFormLoaded()
                    gsFormFlag = "frmEditor"
                    ShowForm()
                    Application.DoEvents()
                    Dim iCount As Integer = LflStart.EntityCount(gActiveCAD)
                    Dim bPicked As Boolean = False
                    Dim tmr As New Timer With {.Interval = 200}
                    AddHandler tmr.Tick, Sub()
                                             Dim dlg = Application.OpenForms.OfType(Of frmOpenCAD)().FirstOrDefault(Function(f) f.Visible)
                                             If dlg Is Nothing OrElse bPicked Then Exit Sub
                                             bPicked = True
                                             ' the user browses to the folder and picks the file
                                             Dim node As TreeNode = dlg.tvOpenFiles.Nodes.Add("Women")
                                             node.Tag = gsSystemPath & "\TechDrawings\Women"
                                             dlg.tvOpenFiles.SelectedNode = node
                                             dlg.lvwFiles.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "Demo_Skirt.tdr").Selected = True
                                             dlg.btnOpen.PerformClick()
                                         End Sub
                    tmr.Start()
                    glCurrUserTool = 2084
                    TrackUndo()
                    tmr.Stop()
                    Application.DoEvents()

                    Assert.True(bPicked)
                    Assert.Equal(2 * iCount, LflStart.EntityCount(gActiveCAD))
                    Assert.True(LflStart.Forms.frmMain.Enabled)
                    Assert.True(LflStart.Forms.frmEditor.Enabled)
                    glCurrUserTool = 0
                End Sub)
        End Sub

        ''' <summary>In evaluation mode the designer's Save is refused and the designer stays.</summary>
        <Fact>
        Public Sub DesignerSaveRefusedInEvaluation()
            LflStart.Ui(
                Sub()
                    giGarmentType = gnBLOUSE
                    gsFormFlag = "frmWDesigner"
                    ShowForm()
                    Application.DoEvents()
                    Dim lShown = RunAnsweringDialogs(Sub() LflStart.Forms.frmWDesigner.btnSave.PerformClick())
                    Assert.Single(lShown)
                    Assert.Contains("Saving files has been disabled", lShown(0))
                    Assert.Equal("frmWDesigner", gsFormFlag)
                End Sub)
        End Sub

        ''' <summary>
        ''' Delete Invalid Objects erases a line too short to be real (under 0.15) and keeps
        ''' the drawing's own objects.
        ''' </summary>
        <Fact>
        Public Sub EraseInvalidRemovesTinyLine()
            LflStart.Ui(
                Sub()
                    gsFormFlag = "frmEditor"
                    ShowForm()
                    Application.DoEvents()
                    Dim iCount As Integer = LflStart.EntityCount(gActiveCAD)
                    gActiveCAD.AddLine(1, 1, 1.1, 1)
                    Assert.Equal(iCount + 1, LflStart.EntityCount(gActiveCAD))

                    Dim lShown = RunAnsweringDialogs(Sub() LflStart.Forms.frmEditor.btnEraseInvalid.PerformClick())

                    Assert.Equal({"1 invalid objects erased."}, lShown)
                    Assert.Equal(iCount, LflStart.EntityCount(gActiveCAD))
                    glCurrUserTool = 0
                End Sub)
        End Sub

        ''' <summary>Trace mode stays off until a raster image is open to trace.</summary>
        <Fact>
        Public Sub TraceModeNeedsAnImage()
            LflStart.Ui(
                Sub()
                    gsFormFlag = "frmEditor"
                    ShowForm()
                    Application.DoEvents()
                    Dim frm = LflStart.Forms.frmEditor
                    Dim lShown = RunAnsweringDialogs(Sub() frm.chkTR.Checked = True)
                    Assert.Single(lShown)
                    Assert.Contains("raster image", lShown(0))
                    Assert.False(gbTraceMode)
                    Assert.False(frm.chkTR.Checked)
                End Sub)
        End Sub

        ''' <summary>
        ''' The editor keeps its toolbar layout in Contents\Toolbars\TDRToolbarLayout.xml; a
        ''' new editor restores it, and Settings' Reset (answered Yes) deletes it, so the next
        ''' editor has the factory toolbars.
        ''' </summary>
        <Fact>
        Public Sub ToolbarLayoutRestoredAndReset()
            LflStart.Ui(
                Sub()
                    Dim sFile As String = gsSystemPath & "\Contents\Toolbars\TDRToolbarLayout.xml"
                    Dim openEditor = Sub()
                                         gsPrevFormLoadedFlag = "frmEditor"
                                         UnloadPrevFormLoaded()
                                         gsFormFlag = "frmEditor"
                                         ShowForm()
                                         Application.DoEvents()
                                     End Sub
                    openEditor()
                    LflStart.Forms.frmEditor.barTouchMode.Visible = False
                    ' what Exit writes
                    LflStart.Forms.frmEditor.LFLBarManager.SaveLayoutToXml(sFile)
                    openEditor()
                    Assert.False(LflStart.Forms.frmEditor.barTouchMode.Visible)

                    gsFormFlag = "frmWelcome"
                    ShowForm()
                    LflStart.Forms.frmWelcome.btnSettings.PerformClick()
                    Application.DoEvents()
                    Dim lShown = RunAnsweringDialogs(Sub() LflStart.Forms.frmSettings.btnReset.PerformClick(), "Yes")
                    Assert.Single(lShown)
                    Assert.False(IO.File.Exists(sFile))
                    LflStart.Forms.frmSettings.Dispose()

                    openEditor()
                    Assert.True(LflStart.Forms.frmEditor.barTouchMode.Visible)
                End Sub)
        End Sub

        ''' <summary>Save with an empty text height says so and changes nothing, instead of failing.</summary>
        <Fact>
        Public Sub SettingsSaveAsksForNumericHeight()
            LflStart.Ui(
                Sub()
                    Dim frm = LflStart.Forms.frmSettings
                    frm.Show()
                    Application.DoEvents()
                    Dim dHeight As Double = udtText.TextHeight
                    frm.cboHeight.Text = ""
                    Dim lShown = RunAnsweringDialogs(Sub() frm.btnSave.PerformClick())
                    frm.Dispose()

                    Assert.Single(lShown)
                    Assert.Contains("numeric", lShown(0))
                    Assert.Equal(dHeight, udtText.TextHeight)
                End Sub)
        End Sub

        ''' <summary>
        ''' A toolbar item joined to its tool id: Name and Group starts tool 1056 on the
        ''' selection (ProcessCommands asks for the symbol's handle point).
        ''' </summary>
        <Fact>
        Public Sub NameAndGroupItemStartsItsTool()
            LflStart.Ui(
                Sub()
                    gsFormFlag = "frmEditor"
                    ShowForm()
                    Application.DoEvents()
                    Dim frm = LflStart.Forms.frmEditor
                    gActiveCAD.SelectAll()
                    frm.btnNameGroup.PerformClick()
                    Assert.Equal(1056, glCurrUserTool)
                    Assert.Equal("Snap to handle point for symbol.", frm.lblCmd.Text)
                    gActiveCAD.AbortTool()
                    gActiveCAD.DeSelectAll()
                    glCurrUserTool = 0
                End Sub)
        End Sub

    End Class

End Namespace
