' Tests the jobs the program runs only past the licence check by setting gbRetailMode to True
' around each one and back to False in a Finally block, so the evaluation-mode tests that follow
' still find it off. The modal windows these jobs open, the print preview and the file open
' dialog, are handled by a Windows Forms timer. Its Tick runs inside the dialog's message loop,
' finds the visible form through Application.OpenForms, and reads, drives or closes it. Each test
' also removes what it creates: saved styles through the catalogue, the chart through the chart
' screen, and the temporary picture folder on disk.
Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The jobs that lie behind the licence check (save and save-next, printing the summary, deleting
    ''' a chart), begun behind it as the existing tests do, and the full screen's import dialog.
    ''' </summary>
    <Collection("BriroRia")>
    Public Class ChildrenRetailJobTests

        ''' <summary>Closes the modal print preview the action opens and gives its page count.</summary>
        Private Shared Function PreviewPages(ByVal action As Action) As Integer
            ' -1 is returned when no visible preview was found before the action returned, and
            ' callers test for at least 1, so a preview that never opened fails the test.
            Dim iPages As Integer = -1
            Dim tmr As New Timer With {.Interval = 200}
            ' The Tick runs on the UI thread while the preview's modal loop blocks the action.
            ' Closing the preview ends that loop, so the action can return.
            AddHandler tmr.Tick, Sub()
                                     Dim pv = Application.OpenForms.OfType(Of DevExpress.XtraPrinting.PrintPreviewFormEx).FirstOrDefault(Function(f) f.Visible)
                                     ' Ticks that fire before the preview is shown do nothing, and
                                     ' the timer keeps polling every 200 ms.
                                     If pv Is Nothing Then Exit Sub
                                     iPages = pv.PageCount
                                     pv.Close()
                                 End Sub
            tmr.Start()
            Try
                action()
                Application.DoEvents()
            Finally
                ' The timer is stopped and disposed even if the action throws, so it cannot close
                ' a preview opened by a later test.
                tmr.Stop()
                tmr.Dispose()
            End Try
            Return iPages
        End Function

        ''' <summary>Deletes a saved style where the program deletes styles, in the catalogue.</summary>
        Private Shared Sub DeleteInCatalog(ByVal sName As String)
            ' The same switch to the catalogue as in the print-summary test: the current screen is
            ' recorded as the previous one and unloaded, and then ShowForm opens the form named by
            ' gsFormFlag.
            gsPrevFormLoadedFlag = gsFormFlag
            UnloadPrevFormLoaded()
            gsFormFlag = "frmCatalog"
            ShowForm()
            Application.DoEvents()
            My.MyProject.Forms.frmCatalog.GetOpenStyleName(sName, 2)
            CatalogDeleteBtn()
            ' The name is set again before the lookup, so CheckForStyleRecord searches for this
            ' style whatever the delete left in udtStyle.
            udtStyle.StyleName = sName
            Assert.False(CheckForStyleRecord())
        End Sub

        <Fact>
        Public Sub Save_WritesTheStyleAndSaveNextGoesBackToTheScreen()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            Dim sReports As String = "", sImages As String = ""
            GetReportsFilePath("Summary", sReports, sImages)
            ' The pattern file's name is built from the name that the save is expected to store.
            Dim sPattern As String = GetFilePathForPatterns(2) & "\Kids_Saved_Top.pat"
            ' The install folder of the summary's drawings (data/Styles/Summaries holds no garment folders yet).
            IO.Directory.CreateDirectory(sImages)
            ' Saving is allowed only in retail mode. The Finally block below turns it off again
            ' even when an assertion fails.
            gbRetailMode = True
            Try
                ChildrenStart.Boxes.Clear()
                GarmentToolbars("tbSave")
                Application.DoEvents()
                Dim frm = My.MyProject.Forms.frmSave
                ' The texts collected in ChildrenStart.Boxes become the failure message, so any
                ' message box that stopped the save can be seen.
                Assert.True(frm.Visible, String.Join(" | ", ChildrenStart.Boxes))
                Assert.True(gbSaveStyle)
                Assert.True(ChildrenStart.EntityCount(frm.CADAll) > 0)
                frm.txtStyleName.Text = "Kids Saved Top"
                frm.txtShortDesc.Text = "Saved by the test"
                frm.btnSave.PerformClick()
                Application.DoEvents()
                Dim frmNext = My.MyProject.Forms.frmSaveNext
                Assert.True(frmNext.Visible, String.Join(" | ", ChildrenStart.Boxes))
                ' The name typed with spaces is stored with underscores, so "Kids Saved Top"
                ' becomes "Kids_Saved_Top". The record, pattern, report and drawing files checked
                ' next all use that form.
                Assert.Equal("Kids_Saved_Top", udtStyle.StyleName)
                Assert.True(CheckForStyleRecord())
                Assert.True(IO.File.Exists(sPattern))
                Assert.True(IO.File.Exists(sReports & "Kids_Saved_Top.docx"))
                Assert.True(IO.File.Exists(sReports & "Kids_Saved_Top.pdf"))
                Assert.True(IO.File.Exists(sImages & "Kids_Saved_Top_Front.png"))
                ' Save and edit: back to the tops screen to keep designing.
                frmNext.btnSE.PerformClick()
                Application.DoEvents()
                Assert.False(gbSaveStyle)
                Assert.Equal("frmBlouses", gsFormFlag)
                Assert.True(My.MyProject.Forms.frmBlouses.Visible)
            Finally
                gbRetailMode = False
            End Try
            ' This runs after retail mode is off. The pattern file is expected to be removed along
            ' with the catalogue record.
            DeleteInCatalog("Kids_Saved_Top")
            Assert.False(IO.File.Exists(sPattern))
        End Sub

        <Fact>
        Public Sub Catalog_PrintSummaryShowsTheStylesSummaryInThePreview()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            ChildrenStart.SaveTestStyle("Kids_Summary_Top")
            gsPrevFormLoadedFlag = gsFormFlag
            UnloadPrevFormLoaded()
            gsFormFlag = "frmCatalog"
            ShowForm()
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmCatalog
            frm.GetOpenStyleName("Kids_Summary_Top", 2)
            Assert.True(frm.rtfSummary.Document.Range.Length > 0)
            Dim iPages As Integer
            gbRetailMode = True
            Try
                ' CatalogPrintSummaryBtn opens a modal preview, so the call goes through
                ' PreviewPages, which closes the preview and returns its page count.
                iPages = PreviewPages(Sub() CatalogPrintSummaryBtn())
            Finally
                gbRetailMode = False
            End Try
            Assert.True(iPages >= 1)
            CatalogDeleteBtn()
            udtStyle.StyleName = "Kids_Summary_Top"
            Assert.False(CheckForStyleRecord())
        End Sub

        <Fact>
        Public Sub Measurements_AChartOtherThanTheSampleIsDeleted()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            ' An instance of the chart screen that exists but is hidden is disposed. The next
            ' access through My.MyProject.Forms then creates a fresh one for the toolbar to show.
            If Not My.MyProject.Forms.frmMeasure.Visible Then My.MyProject.Forms.frmMeasure.Dispose()
            GarmentToolbars("tbCharts")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmMeasure
            Assert.Equal("Cameo_Sample_Client_Child", frm.txtChartName.Text)
            ' The sample's measurements written under a chart name of the test's own, as the chart
            ' screen's Save writes them behind the licence check.
            udtMeas.ChartName = "Kids_Delete_Chart"
            ' Each record is saved only if it is missing, so a chart left behind by an earlier run
            ' is not written a second time.
            If Not CheckforMeasurementRecord() Then SaveMeasurementChart()
            If Not CheckForOptionalMeasurementRecord() Then SaveOptionalMeasurementChart()
            LoadMeasurementChartListBox()
            Assert.Contains("Kids_Delete_Chart", frm.lstCharts.Items.Cast(Of Object).Select(Function(i) i.ToString))
            ' The selection is cleared first, so only the test's chart is selected and
            ' MeasureDeleteBtn cannot delete the sample as well.
            frm.lstCharts.ClearSelected()
            frm.lstCharts.SelectedItem = "Kids_Delete_Chart"
            ChildrenStart.Boxes.Clear()
            gbRetailMode = True
            Try
                MeasureDeleteBtn()
            Finally
                gbRetailMode = False
            End Try
            ' The confirmation text shows that the delete went through its prompt. The record
            ' checks that follow show that both the measurement record and the optional one are
            ' gone.
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("Delete selected chart(s)?"))
            udtMeas.ChartName = "Kids_Delete_Chart"
            Assert.False(CheckforMeasurementRecord())
            Assert.False(CheckForOptionalMeasurementRecord())
            Assert.Equal("", frm.txtChartName.Text)
            ' The sample chart is opened again for the tests that follow.
            LoadMeasurementChartListBox()
            frm.lstCharts.ClearSelected()
            frm.lstCharts.SelectedItem = "Cameo_Sample_Client_Child"
            Dim bOpened As Boolean = False
            MeasureOpenBtn(bOpened)
            Assert.Equal("Cameo_Sample_Client_Child", udtMeas.ChartName)
        End Sub

        <Fact>
        Public Sub FullScreen_ImportAddsThePicturePickedInTheOpenDialog()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            GarmentToolbars("tbFullScreen")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmFullScreen
            Dim iBefore As Integer = ChildrenStart.EntityCount(frm.CADAll)
            ' A GUID in the folder name keeps each run's folder apart from older ones, so the file
            ' list should hold only the single picture.
            Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "Kids_open_" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(sDir)
            Using bm As New Drawing.Bitmap(40, 30)
                bm.Save(IO.Path.Combine(sDir, "Kids_import.png"), Drawing.Imaging.ImageFormat.Png)
            End Using
            Dim sListed As String = ""
            ' The user opens Computer, the root drive and each folder down to the file's (each
            ' AfterSelect lists the folder), picks the file to preview it, and presses Open.
            Dim tmr As New Timer With {.Interval = 200}
            AddHandler tmr.Tick, Sub()
                                     Dim dlg = Application.OpenForms.OfType(Of frmOpen).FirstOrDefault(Function(f) f.Visible AndAlso f.Modal)
                                     If dlg Is Nothing Then Exit Sub
                                     ' The timer is stopped on the first tick that finds the
                                     ' dialog, so the navigation runs only once.
                                     tmr.Stop()
                                     Try
                                         ' The walk starts at the node tagged "/" under Computer,
                                         ' and the temporary path is split on "/" to pick one
                                         ' child node for each folder. Setting SelectedNode raises
                                         ' AfterSelect, which lists that folder's files.
                                         Dim node = dlg.tvOpenFiles.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Computer").Nodes.Cast(Of TreeNode).First(Function(n) CStr(n.Tag) = "/")
                                         dlg.tvOpenFiles.SelectedNode = node
                                         For Each sPart As String In sDir.Trim("/"c).Split("/"c)
                                             node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = sPart)
                                             dlg.tvOpenFiles.SelectedNode = node
                                         Next
                                         ' This records which files the dialog listed for the last
                                         ' folder, before the first one is selected and opened.
                                         sListed = String.Join(",", dlg.lvwFiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                         dlg.lvwFiles.Items(0).Selected = True
                                         dlg.btnOpen.PerformClick()
                                     Finally
                                         ' If Open did not close the dialog, or the navigation
                                         ' threw an exception, Cancel closes it so that
                                         ' tbFO.PerformClick can return and the test does not
                                         ' hang.
                                         If Not dlg.IsDisposed AndAlso dlg.Visible Then dlg.btnCancel.PerformClick()
                                     End Try
                                 End Sub
            tmr.Start()
            Try
                frm.tbFO.PerformClick()
                Application.DoEvents()
            Finally
                tmr.Stop()
                tmr.Dispose()
            End Try
            Assert.Equal("Kids_import.png", sListed)
            ' The folder the picture was opened from is remembered as the last CAD open path.
            Assert.Equal(sDir, udtFilePaths.LastCADOpenPath)
            Assert.True(ChildrenStart.EntityCount(frm.CADAll) > iBefore)
            IO.Directory.Delete(sDir, True)
            ' Done returns from the full screen to the tops screen, which gsFormFlag then names.
            frm.tbDone.PerformClick()
            Application.DoEvents()
            Assert.Equal("frmBlouses", gsFormFlag)
        End Sub

    End Class

End Namespace
