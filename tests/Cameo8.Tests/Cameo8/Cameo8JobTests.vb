' Runs Cameo8's screens and modules end to end inside the test process. The tests click buttons,
' call private handlers through reflection, and read the shared global records the screens write,
' such as udtStyle, udtClient, udtCosting and udtSpecSheet. Most tests begin with
' Cameo8Start.Start or OpenForm. Cameo8Start.Answering wraps an action, answers each message box
' with the given reply and returns the texts shown, so tests can assert on what was said or that
' nothing was. The program runs in evaluation mode, so several tests confirm that Save is refused
' and then call the method behind that check directly. Many tests delete the records and files
' they wrote before finishing.
Imports Xunit

Namespace Global.Cameo8.HomeTests

    ''' <summary>One test per job of Cameo8, through the program's own code.</summary>
    <Collection("Cameo8")>
    Public Class Cameo8JobTests

        <Fact>
        Public Sub Start_RunsInEvaluationModeAndContinuesToTheWelcomeScreen()
            ' Start shows the license screen first. In evaluation mode the title carries a suffix,
            ' and Continue must be clicked before the welcome screen appears.
            Cameo8Start.Start()
            Assert.False(gbRetailMode)
            Assert.EndsWith(" - Evaluation", udtGlobal.ProgramTitle)
            Assert.True(My.MyProject.Forms.frmLicense1.Visible)
            My.MyProject.Forms.frmLicense1.btnContinue.PerformClick()
            ' DoEvents lets the form changes queued by the click run before visibility is checked.
            Application.DoEvents()
            Assert.True(My.MyProject.Forms.frmWelcome.Visible)
        End Sub

        <Fact>
        Public Sub Welcome_AnAbsentCompanionProgramIsSkipped()
            Cameo8Start.OpenForm("frmWelcome")
            ' This is the test's precondition: with the companion executable absent from the
            ' system folder, the click must leave the welcome screen up.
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
            ' The flag passed to OpenForm need not match the form's name (Patterns opens
            ' frmPatternSetup, Specs opens frmSpecSetup), so the MDI child is looked up by sForm
            ' instead.
            Cameo8Start.OpenForm(sFlag)
            ' FirstOrDefault yields Nothing when no MDI child has that name, and NotNull then
            ' reports the failure.
            Dim frm As Form = My.MyProject.Forms.frmMain.MdiChildren.FirstOrDefault(Function(f) f.Name = sForm)
            Assert.NotNull(frm)
            Assert.True(frm.Visible)
            ' Closing each child keeps one case's screen from standing in the main window during
            ' the next case of the theory.
            frm.Close()
            Application.DoEvents()
        End Sub

        ' Measurements opens on the client charts: the start reads the chart type the settings hold (0 there lists none).
        <Fact>
        Public Sub Measurements_OpensOnTheClientCharts()
            Cameo8Start.OpenForm("frmWelcome")
            ' ChartType is reset to 0 before LoadSettings, so the list depends only on the value
            ' the stored settings supply. The asserts check that a client chart is listed and a
            ' size chart is not.
            udtMeas.ChartType = 0
            LoadSettings()
            My.MyProject.Forms.frmWelcome.btnMeasurements.PerformClick()
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmMeasure
            Assert.Contains("Jane Doe", frm.lstCharts.Items.Cast(Of Object).Select(Function(o) o.ToString()))
            Assert.DoesNotContain("Size 10", frm.lstCharts.Items.Cast(Of Object).Select(Function(o) o.ToString()))
            ' Closing the measure screen keeps it from lingering in the main window for later
            ' tests.
            frm.Close()
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub Costing_LabourAndTotalManufacturingCost()
            Cameo8Start.Start()
            Dim frm = My.MyProject.Forms.frmCosting
            ' A new NewStyleCost clears figures left by earlier tests, so only the values set
            ' below feed the two calculations.
            udtCosting = New NewStyleCost
            udtCosting.Patterns0 = 2 : udtCosting.Patterns1 = 10       ' 20.00
            udtCosting.Sewing0 = 3 : udtCosting.Sewing1 = 12.5         ' 37.50
            udtCosting.MaterialsCost = 42.5
            udtCosting.ILabor = 10                                      ' 10% of 57.50 = 5.75
            udtCosting.ICosts = 20                                      ' 20% of 100.00 = 20.00
            ' CalcLaborCost runs first because the expected total includes the direct labour it
            ' produces.
            frm.CalcLaborCost()
            frm.CalcTotalMfgCost()
            ' Direct labour is 20.00 + 37.50 = 57.50. The expected total is materials plus labour
            ' (100.00) plus both percentage amounts: 100.00 + 5.75 + 20.00 = 125.75.
            Assert.Equal(57.5, udtCosting.DLabor)
            Assert.Equal(125.75, udtCosting.TotalMfgCost)
        End Sub

        <Fact>
        Public Sub Styles_DateFilterShowsOnlyStylesCreatedInTheRange()
            Cameo8Start.OpenForm("frmStyles")
            ' The Date_Range view, with season and garment type at All, leaves the date window as
            ' the only filter on women's styles.
            udtShow.ShowView = eShowView.Date_Range
            udtShow.ShowSeason = "All"
            udtShow.ShowGarmentType = "All"
            udtShow.ShowBodyType = eBodyType.Women
            ' The later date is passed first, and the assertion checks that the earlier one
            ' becomes ShowFrom.
            frmFilter.SetDateRange(New Date(2025, 3, 2), New Date(2025, 2, 28))
            Assert.Equal(New Date(2025, 2, 28), udtShow.ShowFrom)
            ' The shared tvStyles tree is refilled after each filter change. Switching back to All
            ' must bring MTF100 back, which shows that the date window alone had removed it.
            LoadStylesListBox()
            Dim styles = modSMControlArrays.tvStyles.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToList()
            Assert.Contains("ST100", styles)
            Assert.DoesNotContain("MTF100", styles)
            udtShow.ShowView = eShowView.All
            LoadStylesListBox()
            Assert.Contains("MTF100", modSMControlArrays.tvStyles.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToList())
        End Sub

        <Fact>
        Public Sub Styles_SavedStyleAndScheduleOpenAgainAndWriteTheSummary()
            ' a fresh style sheet, as Done and the welcome screen's button give
            Application.OpenForms.OfType(Of frmStyles).ToList().ForEach(Sub(f) f.Dispose())
            Cameo8Start.OpenForm("frmStyles")
            Dim frm = My.MyProject.Forms.frmStyles
            ' evaluation mode: the sheet's Save is refused
            Assert.Contains("evaluation mode", String.Join("", Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnSave.PerformClick())))
            ' what Save does behind the check: the sheet into the schedule and style records
            udtGlobal.BodyType = eBodyType.Women
            frm.txtStyleNum.Text = "TESTST" : udtStyle.StyleNum = "TESTST"
            frm.txtStyleName.Text = "Wrap Dress" : frm.txtDescription.Text = "Test style"
            udtStyle.sGarmentType = "Dresses" : udtStyle.Season = "Fall"
            udtStyle.ColorPaletteName = "" : udtStyle.Schedule = True
            frm.chkUse3.Checked = True : frm.txtBy3.Text = "Ann"
            ' The schedule is saved before the style sheet record. Both are removed at the end by
            ' DeleteStyleSheet, which the two record lookups confirm.
            SaveStyleSchedule()
            AddStyleSheet()
            ' opened again from the tree (as a double click does)
            Cameo8Start.Answering(CustomBoxReturns.Yes, Sub() frm.btnNew.PerformClick())
            ' The style number is set again after New so that Open has the saved style to find.
            udtStyle.StyleNum = "TESTST"
            ' An empty result means Open raised no message box.
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnOpen.PerformClick()))
            Assert.Equal("Wrap Dress", frm.txtStyleName.Text)
            Assert.Equal("Dresses", frm.cboGarmentType.Text)
            Assert.True(frm.chkUse3.Checked)
            Assert.Equal("Ann", frm.txtBy3.Text)
            ' the style summary document
            Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "test_Style.docx")
            PrintStyleRecordRTF(sFile)
            Dim srv As New DevExpress.XtraRichEdit.RichEditDocumentServer
            Assert.True(srv.LoadDocument(sFile, DevExpress.XtraRichEdit.DocumentFormat.OpenXml))
            Assert.Contains("TESTST", srv.Text)
            Assert.Contains("Wrap Dress", srv.Text)
            ' Print (once saved; evaluation mode refuses the Save): the style document in the print preview
            GetType(frmStyles).GetField("bStyleSaved", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, True)
            Dim iPages As Integer = 0
            ' Print shows a modal preview that would block PerformClick. The timer ticks on the UI
            ' thread inside the preview's message loop, records the page count and closes the
            ' preview so the click can return.
            Dim tmr As New Timer With {.Interval = 200}
            AddHandler tmr.Tick, Sub()
                                     Dim pv = Application.OpenForms.OfType(Of DevExpress.XtraPrinting.PrintPreviewFormEx).FirstOrDefault(Function(f) f.Visible)
                                     ' Ticks that arrive before the preview is visible do nothing.
                                     If pv Is Nothing Then Exit Sub
                                     iPages = pv.PageCount
                                     pv.Close()
                                 End Sub
            tmr.Start()
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnPrint.PerformClick()))
            ' The timer is stopped once Print returns so it cannot close a later preview.
            tmr.Stop()
            Assert.True(iPages >= 1)
            ' Cleanup also checks the deletion: both the style record and its schedule record must
            ' be gone.
            DeleteStyleSheet()
            Assert.False(CheckForStyleRecord())
            Assert.False(CheckForStyleScheduleRecord())
            frm.Close()
        End Sub

        <Fact>
        Public Sub Colors_PaletteIsSavedLoadedAndDeleted()
            Cameo8Start.Start()
            udtColor.Name = "Test Palette"
            ' A palette left from an earlier run is deleted first, so the save below starts with
            ' no record.
            If CheckForColorName() Then DeleteColorPalette()
            ' udtColor.Name is set again after every delete and before the next lookup, as it is
            ' again further down, so each lookup targets this palette whatever the delete leaves
            ' in udtColor.
            udtColor.Name = "Test Palette"
            udtColor.NumColors = 2
            ' The arrays get 11 slots (0 to 10), and only the first two are filled, matching
            ' NumColors = 2.
            ReDim udtColor.Color(10) : ReDim udtColor.ColorCode(10) : ReDim udtColor.ColorName(10)
            udtColor.Color(0) = Color.Red : udtColor.ColorCode(0) = "R9" : udtColor.ColorName(0) = "Cherry"
            udtColor.Color(1) = Color.Navy : udtColor.ColorCode(1) = "N9" : udtColor.ColorName(1) = "Navy"
            SaveColorRecord()
            Assert.True(CheckForColorName())
            ' The count and arrays are cleared before LoadColorRecord, so the asserts see only
            ' what the load read back.
            udtColor.NumColors = 0
            ReDim udtColor.Color(10) : ReDim udtColor.ColorCode(10) : ReDim udtColor.ColorName(10)
            LoadColorRecord()
            Assert.Equal(2, udtColor.NumColors)
            ' Colours are compared by ARGB because a named Color such as Navy and a colour rebuilt
            ' from stored channel values are not equal as Color structures, even when their
            ' channels match.
            Assert.Equal(Color.Navy.ToArgb(), udtColor.Color(1).ToArgb())
            Assert.Equal("Cherry", udtColor.ColorName(0))
            DeleteColorPalette()
            udtColor.Name = "Test Palette"
            Assert.False(CheckForColorName())
        End Sub

        <Fact>
        Public Sub Clients_SummaryIsWrittenAsDocx()
            ' Save writes the client's document (whose document places the company logo) and shows it
            Application.OpenForms.OfType(Of frmClients).ToList().ForEach(Sub(f) f.Dispose())
            Cameo8Start.OpenForm("frmClients")
            Dim frm = My.MyProject.Forms.frmClients
            ' Besides the name, only the boxes whose labels are checked in the summary are filled.
            frm.txtFirstName.Text = "Maria" : frm.txtLastName.Text = "Santos" : frm.txtCompany.Text = "Atelier Porto"
            frm.txtCity.Text = "Porto" : frm.txtEmail.Text = "maria@atelier.pt" : frm.txtNotes.Text = "Prefers knits"
            ' Save must raise no message box, and the summary it writes is shown in the form's
            ' rtfEdit.
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnSave.PerformClick()))
            ' each value follows its label
            Assert.Contains("Client Record:", frm.rtfEdit.Text)
            Assert.Contains("Company:" & vbTab & "Atelier Porto", frm.rtfEdit.Text)
            Assert.Contains("City:" & vbTab & "Porto", frm.rtfEdit.Text)
            Assert.Contains("Email:" & vbTab & "maria@atelier.pt", frm.rtfEdit.Text)
            Assert.Contains("Prefers knits", frm.rtfEdit.Text)
            ' Dispose, not Close, is used so that the next access to My.MyProject.Forms.frmClients
            ' creates a new instance.
            frm.Dispose()
        End Sub

        <Fact>
        Public Sub PatternSelect_CopiesTheBasePatternToTheStyle()
            Cameo8Start.Start()
            udtGlobal.BodyType = eBodyType.Women
            ' GetPatternFilePath sets gsFilePath and gsFileExt from the body type and pattern type
            ' set just before, so it has to follow them.
            udtGlobal.PatternType = PatternTypeNum.Base
            GetPatternFilePath()
            IO.Directory.CreateDirectory(IO.Path.GetFullPath(gsFilePath))
            ' A stub file under the pattern folder is enough to be listed and copied, since these
            ' checks only look at files, not drawings.
            IO.File.WriteAllText(IO.Path.GetFullPath(gsFilePath & "TESTBase" & gsFileExt), "LAS")
            Assert.Contains("TESTBase", frmPatternSelect.GetBasePatterns())
            ' A copy returns True and leaves a file under the style's name in the same folder. A
            ' source that does not exist returns False.
            Assert.True(frmPatternSelect.CopyPatternToStyle("TESTBase", "TESTSTYLE"))
            Assert.True(IO.File.Exists(IO.Path.GetFullPath(gsFilePath & "TESTSTYLE" & gsFileExt)))
            Assert.False(frmPatternSelect.CopyPatternToStyle("NoSuchPattern", "TESTSTYLE"))
            ' Both files are removed so later runs start without them.
            IO.File.Delete(IO.Path.GetFullPath(gsFilePath & "TESTBase" & gsFileExt))
            IO.File.Delete(IO.Path.GetFullPath(gsFilePath & "TESTSTYLE" & gsFileExt))
        End Sub

        <Fact>
        Public Sub PatternInfo_PieceIsNamedAsSymbolAndSavedWithTheStyle()
            Cameo8Start.Start()
            udtGlobal.BodyType = eBodyType.Women
            ' A fresh NewStyle carries the style number that the pattern file and records are
            ' keyed on. The record is saved only when absent, so reruns reuse it.
            udtStyle = New NewStyle With {.StyleNum = "TESTPT", .StyleName = "Pattern Test", .sGarmentType = "Skirt", .Season = "Summer", .StyleActive = True}
            If Not CheckForStyleRecord() Then SaveStyleRecord()
            udtGlobal.PatternType = 1
            GetPatternFilePath()
            Dim sLas As String = IO.Path.GetFullPath(gsFilePath & "TESTPT" & gsFileExt)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(sLas))
            ' the style's drawing as the base pattern copy leaves it: a notch symbol and the outline
            Dim cad As New CADControl With {.Size = New Size(400, 300)}
            cad.AddLine(5, 0, 5, 0.5) : cad.SelectAll() : cad.SymbolCreate("NOTCH", 5, 0) : cad.DeSelectAll()
            cad.AddLine(0, 0, 10, 0) : cad.AddLine(10, 0, 10, 20) : cad.AddLine(10, 20, 0, 20) : cad.AddLine(0, 20, 0, 0)
            Assert.True(cad.SaveLAS(sLas))
            ' The form is shown as an MDI child of the main window, and DoEvents lets its load run
            ' before Apply's state is read.
            Dim frm = My.MyProject.Forms.frmPatternInfo
            frm.MdiParent = My.MyProject.Forms.frmMain
            frm.Show()
            Application.DoEvents()
            Assert.True(frm.btnApply.Enabled)
            ' The piece count of 1 is set before the piece is named, typed and given a body side.
            frm.txtNumPieces.Text = "1"
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnSetQty.PerformClick()))
            frm.txtPieceName.Text = "front"
            frm.cboPiecetype.SelectedIndex = 0
            Cameo8Start.Click(frm.optBodySide2)
            ' Everything in the drawing is selected before Apply. Afterwards a symbol named FRONT,
            ' the typed name upper-cased, must exist.
            frm.CAD1.SelectAll()
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnApply.PerformClick()))
            Assert.True(frm.CAD1.FoundSymbolName("FRONT"))
            Assert.True(frm.btnSave.Enabled)
            ' evaluation mode refuses Save; what it does behind the check:
            Assert.Contains("evaluation mode", String.Join("", Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnSave.PerformClick())))
            ' SavePatternSheet is private and is invoked by reflection to run what the refused
            ' Save does.
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() GetType(frmPatternInfo).GetMethod("SavePatternSheet", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)))
            ' udtPatterns is replaced with an empty record before loading, so the piece count,
            ' name and body side checked below come from storage.
            udtPatterns = New NewPattern
            LoadStyleRecord()
            LoadPatternRecord()
            Assert.True(udtStyle.PatternSheet)
            Assert.Equal(1, udtPatterns.NumPieces)
            Assert.Equal("FRONT", udtPatterns.PieceNames(0))
            ' BodySide is compared as a string through CStr, and the value 2 corresponds to
            ' optBodySide2 clicked above.
            Assert.Equal("2", CStr(udtPatterns.BodySide(0)))
            ' A second control loads the saved file to show that the FRONT symbol was written to
            ' disk, not just held in the form's drawing.
            Dim saved As New CADControl With {.Size = New Size(400, 300)}
            Assert.True(saved.LoadLAS(sLas))
            Assert.True(saved.FoundSymbolName("FRONT"))
            Dim sImagePath As String = ""
            ' GetReportsFilePath returns the Patterns report folder in sImagePath, where the saved
            ' sheet leaves a PNG of the pattern named after the style.
            GetReportsFilePath("Patterns", udtFilePaths.ReportCurrPath, sImagePath)
            Assert.True(IO.File.Exists(IO.Path.GetFullPath(sImagePath & "TESTPT_Pattern.png")))
            frm.Dispose()
            ' the pattern sheet set-up previews the saved pattern and its pieces
            Cameo8Start.OpenForm("frmPatterns")
            Dim setup = My.MyProject.Forms.frmPatternSetup
            ' chkShowSheets0 is ticked before the style node is found. The node click is then
            ' invoked through the private handler with a left single-click event.
            setup.chkShowSheets0.Checked = True
            Dim node As TreeNode = setup.tvStyles.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "TESTPT")
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() GetType(frmPatternSetup).GetMethod("tvStyles_NodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(setup, {setup.tvStyles, New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})))
            ' The preview shows the saved drawing, with FRONT as its first listed piece.
            Assert.True(setup.CAD1.FoundSymbolName("FRONT"))
            Assert.Equal("FRONT", setup.tvPatterns.Nodes(0).Text)
            setup.Dispose()
        End Sub

        <Fact>
        Public Sub Settings_CompanyLogoAndWatermarkAreCopiedSavedAndShownAgain()
            Cameo8Start.OpenForm("frmSettings")
            Dim frm = My.MyProject.Forms.frmSettings
            Dim sPicked As String = IO.Path.Combine(IO.Path.GetTempPath(), "test_logo.png")
            ' The picked file is a blank 480 by 120 PNG written to the temp folder.
            Using bm As New Bitmap(480, 120)
                bm.Save(sPicked, Imaging.ImageFormat.Png)
            End Using
            Dim sReports As String = gsSystemPath & "\Styles\Reports\"
            ' Earlier copies are deleted so the existence and width checks see only this run's
            ' files.
            IO.File.Delete(IO.Path.GetFullPath(sReports & "company_logo.png"))
            IO.File.Delete(IO.Path.GetFullPath(sReports & "company_watermark.png"))
            ' what the Logo and Watermark buttons do with the picked file
            udtCompany.Logo = "company_logo.png"
            ' OpenPhoto in mode 1 copies the picked image into the reports folder under
            ' udtCompany.Logo. The expected width of 240 from a 480-wide source shows the image is
            ' resized on the way.
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() OpenPhoto(1, sReports, udtCompany.Logo, sPicked)))
            udtCompany.Watermark = "company_watermark.png"
            ' OpenImages in mode 2 with 50 writes the watermark under udtCompany.Watermark, and
            ' only its existence is checked.
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() OpenImages(2, sReports, udtCompany.Watermark, sPicked, 50)))
            ' The Using block disposes the image, which releases the file.
            Using logo As Image = Image.FromFile(IO.Path.GetFullPath(sReports & "company_logo.png"))
                Assert.Equal(240, logo.Width)
            End Using
            Assert.True(IO.File.Exists(IO.Path.GetFullPath(sReports & "company_watermark.png")))
            ' Save on the company tab, then the screen opened again shows both
            frm.tabAll.SelectedTabPage = frm.tabCompany
            Assert.Same(frm.tabCompany, frm.tabAll.SelectedTabPage)
            frm.txtCompany.Text = "Test Apparel"
            ' evaluation mode leaves Save disabled on this tab; behind it, Save stores the company record
            Assert.False(frm.btnSave.Enabled)
            ' btnSave_Click is invoked by reflection with the sender and empty event arguments a
            ' real click would pass.
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() GetType(frmSettings).GetMethod("btnSave_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {frm.btnSave, EventArgs.Empty})))
            frm.Dispose()
            ' The form is disposed and udtCompany reset before reopening, so the company name and
            ' pictures shown must be read back from what was saved.
            udtCompany = New NewCompanyInfo
            Cameo8Start.OpenForm("frmSettings")
            frm = My.MyProject.Forms.frmSettings
            Assert.Equal("Test Apparel", frm.txtCompany.Text)
            Assert.NotNull(frm.picLogo.Image)
            Assert.NotNull(frm.picWatermark.Image)
            frm.Dispose()
        End Sub

        <Fact>
        Public Sub SpecSheet_GridWithTheStyleSizesIsExportedAsCsvDocxAndPdf()
            Cameo8Start.OpenForm("frmSpecs")
            Dim setup = My.MyProject.Forms.frmSpecSetup
            udtGlobal.BodyType = eBodyType.Women
            ' optSpecSheet0 picks the garment specification. Clicking the style node through the
            ' private handler fills the size range list, which must not be empty.
            Cameo8Start.Click(setup.optSpecSheet0)
            Dim node As TreeNode = setup.tvStyles.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "ST100")
            GetType(frmSpecSetup).GetMethod("tvStyles_NodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(setup, {setup.tvStyles, New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
            Assert.NotEmpty(setup.cboSizeRange.Properties.Items)
            setup.cboSizeRange.SelectedIndex = 0
            ' Next must open frmSpecSheet without a message box, and udtSpecSheet must then hold
            ' more than one size.
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() setup.btnNext.PerformClick()))
            Dim frm = My.MyProject.Forms.frmSpecSheet
            Assert.True(frm.Visible)
            Assert.True(udtSpecSheet.SizeCount > 1)
            ' each export writes its file, then hands it to the desktop to open, which Xvfb has not
            For Each btn In {frm.btnExportCSV, frm.btnExportDOCX, frm.btnExportPDF}
                ' A Win32Exception is swallowed so that all three exports run; the files are
                ' checked afterwards.
                Try
                    btn.PerformClick()
                Catch ex As System.ComponentModel.Win32Exception
                End Try
            Next
            ' All three files are named after the spec sheet in the current report folder, and the
            ' DOCX export adds _Table to its name.
            Dim sBase As String = IO.Path.GetFullPath(udtFilePaths.ReportCurrPath & udtSpecSheet.Name)
            Dim sCsv As String = IO.File.ReadAllText(sBase & ".csv")
            ' The CSV must contain the second size's label. A DOCX is a ZIP package and so starts
            ' with PK, while a PDF starts with %PDF.
            Assert.Contains(udtSpecSheet.Sizes(1), sCsv)
            Assert.StartsWith("PK", IO.File.ReadAllText(sBase & "_Table.docx"))
            Assert.StartsWith("%PDF", IO.File.ReadAllText(sBase & ".pdf"))
            frm.Dispose()
        End Sub

        ''' <summary>Garment Specification Sheet, women's style ST100 and its first size range, through Next: the sheet.</summary>
        Private Shared Function GarmentSpecSheetOfST100() As frmSpecSheet
            ' These are the same setup steps as the export test above, shared by the tests that
            ' need an open spec sheet for ST100.
            Cameo8Start.OpenForm("frmSpecs")
            Dim setup = My.MyProject.Forms.frmSpecSetup
            udtGlobal.BodyType = eBodyType.Women
            Cameo8Start.Click(setup.optSpecSheet0)
            Dim node As TreeNode = setup.tvStyles.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "ST100")
            GetType(frmSpecSetup).GetMethod("tvStyles_NodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(setup, {setup.tvStyles, New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
            setup.cboSizeRange.SelectedIndex = 0
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() setup.btnNext.PerformClick()))
            Return My.MyProject.Forms.frmSpecSheet
        End Function

        <Fact>
        Public Sub SpecSheet_DocxExportOfTheGridKeepsTheSavedReport()
            Dim frm = GarmentSpecSheetOfST100()
            ' Save writes the merged report, behind the evaluation check
            gbRetailMode = True
            Try
                Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnSave.PerformClick()))
            Finally
                gbRetailMode = False
            End Try
            Dim sReport As String = IO.Path.GetFullPath(udtFilePaths.ReportCurrPath & udtSpecSheet.Name & ".docx")
            ' The saved report's bytes are kept so the test can show that the DOCX export, whose
            ' file takes the _Table name, leaves the report byte for byte unchanged.
            Dim saved() As Byte = IO.File.ReadAllBytes(sReport)
            Try
                frm.btnExportDOCX.PerformClick()
            Catch ex As System.ComponentModel.Win32Exception
            End Try
            Assert.Equal(saved, IO.File.ReadAllBytes(sReport))
            frm.Dispose()
        End Sub

        <Fact>
        Public Sub Materials_VendorAndStripedMaterialOpenWithPreviewAndSummary()
            Cameo8Start.Start()
            ' the vendor and the material as the sheets' Save stores them (evaluation mode refuses Save itself)
            udtVendor = New NewVendor With {.VendorName = "Test Mills", .City = "Dallas", .Telephone = "555-0101", .VendorActive = True, .DateEntered = "03/01/2025"}
            If CheckForVendorRecord() Then UpdateVendorRecord() Else SaveVendorRecord()
            udtMaterial = New NewMaterial With {.Active = True, .Type = "Material", .Code = "M9", .Name = "Test Gingham", .Group = "Cottons",
                                                .Width = 45, .VendorName = "Test Mills", .StripePlaidName = "Gingham", .Price = 6.5, .Units = "Yards"}
            If CheckForMaterialsRecord() Then UpdateMaterialsRecord() Else SaveMaterialsRecord()
            ' vendor sheet: Open shows the record
            Cameo8Start.OpenForm("frmVendors")
            Dim fv = My.MyProject.Forms.frmVendors
            ' Open works on the vendor selected in the list.
            fv.lstVendors.SelectedItem = "Test Mills"
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() fv.btnOpen.PerformClick()))
            Assert.Equal("Dallas", fv.txtCity.Text)
            fv.Dispose()
            ' material sheet: a double click in the tree opens the material with its stripe preview and summary
            Cameo8Start.OpenForm("frmMaterials")
            Dim fm = My.MyProject.Forms.frmMaterials
            ' Nodes are matched on Tag, which holds the material name upper-cased, rather than on
            ' the displayed text.
            Dim node As TreeNode = fm.tvMaterials.Nodes.Cast(Of TreeNode).First(Function(n) CStr(n.Tag) = "TEST GINGHAM")
            ' A double click (click count 2) on the node goes through the private handler, which
            ' fills the sheet, draws the stripe repeat and writes the summary.
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() GetType(frmMaterials).GetMethod("tvMaterials_NodeMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fm, {fm.tvMaterials, New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 2, 0, 0)})))
            Assert.Equal("M9", fm.txtCode.Text)
            Assert.Equal("Test Mills", fm.cboVendors.Text)
            Dim iLines As Integer = 0
            Dim h As Long
            ' First and Next walk every entity in the stripe drawing, and the loop counts them.
            Dim bMore As Boolean = fm.CADStripes.First(h)
            While bMore
                iLines += 1
                bMore = fm.CADStripes.Next(h)
            End While
            Assert.Equal(8, iLines)     ' the repeat's outline and two stripes each way
            Dim sFile As String = ""
            ' GetDOCXPath returns in sFile the path of the material summary document.
            GetDOCXPath("Material", sFile)
            Dim srv As New DevExpress.XtraRichEdit.RichEditDocumentServer
            Assert.True(srv.LoadDocument(IO.Path.GetFullPath(sFile), DevExpress.XtraRichEdit.DocumentFormat.OpenXml))
            Assert.Contains("Test Gingham", srv.Text)
            fm.Dispose()
        End Sub

        <Fact>
        Public Sub Clients_RecordIsSavedListedAndOpenedWithPhotoAndPdf()
            Cameo8Start.OpenForm("frmClients")
            Dim frm = My.MyProject.Forms.frmClients
            frm.txtFirstName.Text = "Ann" : frm.txtLastName.Text = "Pzwei" : frm.txtCity.Text = "Austin"
            ' The client's PDF lands in the Charts folder under the first and last name. It is
            ' deleted first so the check sees this save's file.
            Dim sPdf As String = IO.Path.GetFullPath(gsSystemPath & "\Charts\Ann_Pzwei_Client.pdf")
            If IO.File.Exists(sPdf) Then IO.File.Delete(sPdf)
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnSave.PerformClick()))
            Assert.StartsWith("%PDF", IO.File.ReadAllText(sPdf))
            ' a photo, as Open Picture leaves it in Charts\Photos
            Using bm As New Bitmap(60, 80)
                ' The photo is linked through udtClient.Photo and UpdateClientRecord, not through
                ' the form.
                bm.Save(IO.Path.GetFullPath(gsSystemPath & "\Charts\Photos\Ann_Pzwei.png"), Imaging.ImageFormat.Png)
            End Using
            udtClient.Photo = "Ann_Pzwei.png"
            UpdateClientRecord()
            ' The city box is cleared so that seeing the city again after Open proves it came from
            ' the record.
            frm.txtCity.Text = ""
            LoadClientsListBox()
            ' The list shows last name before first name. FindString returns -1 when nothing
            ' matches, which the next assert catches.
            frm.lstClients.SelectedIndex = frm.lstClients.FindString("Pzwei Ann")
            Assert.True(frm.lstClients.SelectedIndex >= 0)
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnOpen.PerformClick()))
            Assert.Equal("Austin", frm.txtCity.Text)
            Assert.NotNull(frm.picPhoto.Image)
            frm.Dispose()
        End Sub

        <Fact>
        Public Sub Costing_SheetOpensFromSpecSetupAndIsSavedWithItsSummary()
            Cameo8Start.OpenForm("frmSpecs")
            Dim setup = My.MyProject.Forms.frmSpecSetup
            udtGlobal.BodyType = eBodyType.Women
            ' optSpecSheet2 makes Next open the costing sheet instead of a specification sheet.
            Cameo8Start.Click(setup.optSpecSheet2)
            Dim node As TreeNode = setup.tvStyles.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "ST100")
            GetType(frmSpecSetup).GetMethod("tvStyles_NodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(setup, {setup.tvStyles, New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() setup.btnNext.PerformClick()))
            Dim frm = My.MyProject.Forms.frmCosting
            Assert.True(frm.Visible)
            Assert.Contains("evaluation mode", String.Join("", Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnSave.PerformClick())))
            ' what Save does behind the check
            frm.txtIDLabor.Text = "10" : frm.txtIDCosts.Text = "20" : frm.txtMargin.Text = "35"
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() GetType(frmCosting).GetMethod("SaveCostSheet", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)))
            Assert.True(CheckForCostSheetName())
            Dim sFile As String = ""
            GetDOCXPath("Costing", sFile)
            Dim srv As New DevExpress.XtraRichEdit.RichEditDocumentServer
            Assert.True(srv.LoadDocument(IO.Path.GetFullPath(sFile), DevExpress.XtraRichEdit.DocumentFormat.OpenXml))
            Assert.Contains("ST100", srv.Text)
            frm.Dispose()
            ' The cost sheet is deleted at the end, and the lookup must then fail.
            DeleteCostSheet()
            Assert.False(CheckForCostSheetName())
        End Sub

        <Fact>
        Public Sub Stripes_LinesAreReadAsDistanceAndColour()
            Dim d() As Double = Nothing
            Dim c() As Color = Nothing
            Dim sError As String = ""
            ' Each line is a distance and a colour, given by name or hex, and the blank line is
            ' skipped, so two stripes come back. The 2 is the repeat size: a distance of 3 lies
            ' outside it, and text with no number fails as well.
            Assert.True(frmStripes.ParseStripes({"0.5, Red", "", "1.5, #0000FF"}, 2, d, c, sError))
            Assert.Equal({0.5, 1.5}, d)
            Assert.Equal(Color.Red.ToArgb(), c(0).ToArgb())
            Assert.Equal(Color.Blue.ToArgb(), c(1).ToArgb())
            Assert.False(frmStripes.ParseStripes({"3, Red"}, 2, d, c, sError))
            Assert.Contains("outside the repeat", sError)
            Assert.False(frmStripes.ParseStripes({"abc"}, 2, d, c, sError))
        End Sub

        <Fact>
        Public Sub Styles_DeleteRemovesTheStylesPatternFiles()
            Application.OpenForms.OfType(Of frmStyles).ToList().ForEach(Sub(f) f.Dispose())
            Cameo8Start.OpenForm("frmStyles")
            Dim frm = My.MyProject.Forms.frmStyles
            udtGlobal.BodyType = eBodyType.Women
            frm.txtStyleNum.Text = "TESTDEL" : udtStyle.StyleNum = "TESTDEL"
            ' its pattern sheet, tags, rules and nest
            Dim files = {"Base", "Tags", "Rules", "Nests"}.Zip({".gst", ".tag", ".rul", ".grd"}, Function(d, x) IO.Path.GetFullPath(gsSystemPath & "\Styles\Patterns\" & d & "\Women\TESTDEL" & x)).ToList()
            ' Empty files are enough, since the test only checks that Delete removes them.
            files.ForEach(Sub(f) IO.File.WriteAllText(f, ""))
            Cameo8Start.Answering(CustomBoxReturns.Yes, Sub() frm.btnDelete.PerformClick())
            Assert.All(files, Sub(f) Assert.False(IO.File.Exists(f)))
            frm.Close()
        End Sub

        <Fact>
        Public Sub SpecTemplate_SavedTemplateOpensAgainWithItsLines()
            ' Spec Sheets, Templates: a new template's lines, saved, are there when it is opened again
            Cameo8Start.OpenForm("frmSpecs")
            ' Template opens the template setup. Next on a new name, answered Yes, opens the
            ' template editor.
            My.MyProject.Forms.frmSpecSetup.btnTemplate.PerformClick()
            My.MyProject.Forms.frmSpecTemplateSetup.txtTemplateName.Text = "Test_Blouse_Basic"
            Cameo8Start.Answering(CustomBoxReturns.Yes, Sub() My.MyProject.Forms.frmSpecTemplateSetup.btnNext.PerformClick())
            My.MyProject.Forms.frmSpecTemplate.txtDescriptions.Lines = {"Chest", "Waist", "Hip"}
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() My.MyProject.Forms.frmSpecTemplate.btnSave.PerformClick()))
            ' Done returns to the setup, where the same name is entered again to reopen the
            ' template.
            My.MyProject.Forms.frmSpecTemplate.btnDone.PerformClick()
            ' Next on its name, Yes to edit it
            My.MyProject.Forms.frmSpecTemplateSetup.txtTemplateName.Text = "Test_Blouse_Basic"
            Cameo8Start.Answering(CustomBoxReturns.Yes, Sub() My.MyProject.Forms.frmSpecTemplateSetup.btnNext.PerformClick())
            Assert.Equal({"Chest", "Waist", "Hip"}, My.MyProject.Forms.frmSpecTemplate.txtDescriptions.Lines)
            My.MyProject.Forms.frmSpecTemplate.btnDone.PerformClick()
            My.MyProject.Forms.frmSpecTemplateSetup.txtTemplateName.Text = "Test_Blouse_Basic"
            ' The template is deleted at the end so later runs can create it again.
            Cameo8Start.Answering(CustomBoxReturns.Yes, Sub() My.MyProject.Forms.frmSpecTemplateSetup.btnDelete.PerformClick())
            My.MyProject.Forms.frmSpecTemplateSetup.Close()
        End Sub

        <Fact>
        Public Sub SpecTemplate_NameWithASpaceKeepsItsLines()
            ' a template name may hold a space (letters, digits, underscores and spaces pass the name check)
            Cameo8Start.OpenForm("frmSpecs")
            My.MyProject.Forms.frmSpecSetup.btnTemplate.PerformClick()
            My.MyProject.Forms.frmSpecTemplateSetup.txtTemplateName.Text = "Test Skirt Basic"
            Cameo8Start.Answering(CustomBoxReturns.Yes, Sub() My.MyProject.Forms.frmSpecTemplateSetup.btnNext.PerformClick())
            My.MyProject.Forms.frmSpecTemplate.txtDescriptions.Lines = {"Waist", "Hip"}
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() My.MyProject.Forms.frmSpecTemplate.btnSave.PerformClick()))
            My.MyProject.Forms.frmSpecTemplate.btnDone.PerformClick()
            My.MyProject.Forms.frmSpecTemplateSetup.txtTemplateName.Text = "Test Skirt Basic"
            Cameo8Start.Answering(CustomBoxReturns.Yes, Sub() My.MyProject.Forms.frmSpecTemplateSetup.btnNext.PerformClick())
            Assert.Equal({"Waist", "Hip"}, My.MyProject.Forms.frmSpecTemplate.txtDescriptions.Lines)
            My.MyProject.Forms.frmSpecTemplate.btnDone.PerformClick()
            My.MyProject.Forms.frmSpecTemplateSetup.txtTemplateName.Text = "Test Skirt Basic"
            ' Skip(1) passes over the first box, the one answered Yes, and requires that no
            ' message follows it.
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.Yes, Sub() My.MyProject.Forms.frmSpecTemplateSetup.btnDelete.PerformClick()).Skip(1))
            My.MyProject.Forms.frmSpecTemplateSetup.Close()
        End Sub

        <Fact>
        Public Sub SpecTemplate_SavedTemplateIsListedForASewingSpecification()
            ' a template is kept under the body type; the setup lists it for a sewing sheet too
            Cameo8Start.OpenForm("frmSpecs")
            udtGlobal.BodyType = eBodyType.Women
            My.MyProject.Forms.frmSpecSetup.btnTemplate.PerformClick()
            My.MyProject.Forms.frmSpecTemplateSetup.txtTemplateName.Text = "Test_Sewing_Basic"
            Cameo8Start.Answering(CustomBoxReturns.Yes, Sub() My.MyProject.Forms.frmSpecTemplateSetup.btnNext.PerformClick())
            My.MyProject.Forms.frmSpecTemplate.txtDescriptions.Lines = {"Seams", "Hem"}
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() My.MyProject.Forms.frmSpecTemplate.btnSave.PerformClick()))
            My.MyProject.Forms.frmSpecTemplate.btnDone.PerformClick()
            ' Back returns to frmSpecSetup, and DoEvents lets it show before the sewing option is
            ' clicked.
            My.MyProject.Forms.frmSpecTemplateSetup.btnBack.PerformClick()
            Application.DoEvents()
            Dim setup = My.MyProject.Forms.frmSpecSetup
            ' optSpecSheet1 switches the setup to a sewing specification, whose template list must
            ' still include the template saved under the women's body type.
            Cameo8Start.Click(setup.optSpecSheet1)
            Assert.Contains("Test_Sewing_Basic", setup.lstTemplates.Items.Cast(Of Object).Select(Function(o) o.ToString()))
            setup.btnTemplate.PerformClick()
            My.MyProject.Forms.frmSpecTemplateSetup.txtTemplateName.Text = "Test_Sewing_Basic"
            Cameo8Start.Answering(CustomBoxReturns.Yes, Sub() My.MyProject.Forms.frmSpecTemplateSetup.btnDelete.PerformClick())
            My.MyProject.Forms.frmSpecTemplateSetup.Close()
        End Sub

        <Fact>
        Public Sub SpecTemplate_BlankLinesAreLeftOut()
            ' Four lines go in and two are kept. The space-only and empty lines are dropped, and
            ' the second kept line is Waist with its trailing spaces gone.
            frmSpecTemplate.SetDescriptions({"Chest", " ", "Waist  ", ""})
            Assert.Equal(2, udtSpecTemplate.SpecDescCount)
            Assert.Equal("Waist", udtSpecTemplate.SpecDesc(1))
        End Sub

        <Fact>
        Public Sub PatternInfo_PieceTypesFollowTheGarmentGroup()
            ' Garment group 8 offers skirt pieces and no sleeve, while group 9 offers pants.
            Assert.Contains("Skirt", GetPieceTypes(8))
            Assert.DoesNotContain("Sleeve", GetPieceTypes(8))
            Assert.Contains("Pant", GetPieceTypes(9))
        End Sub

        <Fact>
        Public Sub Activation_ButtonsAreDisabledInEvaluationMode()
            Cameo8Start.OpenForm("frmModules")
            ' In evaluation mode both unlock buttons are disabled as soon as the screen opens.
            Assert.False(My.MyProject.Forms.frmModules.btnUnlockOnline.Enabled)
            Assert.False(My.MyProject.Forms.frmModules.btnUnlockPhone.Enabled)
        End Sub

        <Fact>
        Public Sub Activation_EmailRequestFallsBackToActivationTxt()
            Cameo8Start.OpenForm("frmModules")
            Dim frm = My.MyProject.Forms.frmModules
            Dim sFile As String = IO.Path.GetFullPath(gsSystemPath & "\activation.txt")
            ' Any previous activation.txt is deleted so the file read below is the one this
            ' request wrote.
            If IO.File.Exists(sFile) Then IO.File.Delete(sFile)
            udtGlobal.Name = "Jane Doe" : udtGlobal.Email = "jane@example.com" : udtGlobal.Telephone = "555-0100"
            ' evaluation mode leaves the button disabled; behind it no mail server is reachable, so
            ' the request is written to activation.txt instead
            Assert.False(frm.btnEmail.Enabled)
            ' The private click handler runs through reflection even though the button is
            ' disabled. The first box it shows is the note about email activation.
            Dim said = Cameo8Start.Answering(CustomBoxReturns.OK, Sub() GetType(frmModules).GetMethod("btnEmail_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {frm.btnEmail, EventArgs.Empty}))
            Assert.Contains("Activation via email may take up to 24 hours", said(0))
            Dim sText As String = IO.File.ReadAllText(sFile)
            Assert.Contains("Name:  Jane Doe", sText)
            Assert.Contains("Email:  jane@example.com", sText)
            ' The file must carry the computer ID exactly as lblComputerID shows it.
            Assert.Contains("Computer ID:  " & frm.lblComputerID.Text, sText)
        End Sub

        <Fact>
        Public Sub Clients_InactiveClientOpensInactiveAndStaysSoWhenSaved()
            Application.OpenForms.OfType(Of frmClients).ToList().ForEach(Sub(f) f.Dispose())
            Cameo8Start.OpenForm("frmClients")
            Dim frm = My.MyProject.Forms.frmClients
            frm.txtFirstName.Text = "Ida" : frm.txtLastName.Text = "Pvier"
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnSave.PerformClick()))
            ' unticking the box writes the flag to the record at once
            frm.chkChartActive.Checked = False
            frm.Dispose()
            ' the sheet opens again, lists inactive clients too, and the client is opened and saved
            Cameo8Start.OpenForm("frmClients")
            frm = My.MyProject.Forms.frmClients
            ' Unticking chkActive makes the list include inactive clients, so this client can be
            ' found.
            frm.chkActive.Checked = False
            frm.lstClients.SelectedIndex = frm.lstClients.FindString("Pvier Ida")
            Assert.True(frm.lstClients.SelectedIndex >= 0)
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnOpen.PerformClick()))
            Assert.False(frm.chkChartActive.Checked)
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnSave.PerformClick()))
            ' The name is put back in udtClient before LoadClientRecord so the flag read back
            ' belongs to this client.
            udtClient.FirstName = "Ida" : udtClient.LastName = "Pvier"
            LoadClientRecord()
            Assert.False(udtClient.ChartActive)
            frm.Dispose()
        End Sub

        <Fact>
        Public Sub Vendors_NewVendorIsSavedWithItsSummaryUnderItsName()
            Cameo8Start.OpenForm("frmVendors")
            Dim fv = My.MyProject.Forms.frmVendors
            udtVendor.VendorName = "Test Weavers"
            ' A vendor left by an earlier run is deleted first so Save adds a new record.
            If CheckForVendorRecord() Then DeleteVendorRecord()
            fv.txtVendorName.Text = "Test Weavers" : fv.txtAccountNum.Text = "A-77" : fv.txtCity.Text = "Lyon"
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() fv.btnSave.PerformClick()))
            Assert.True(CheckForVendorRecord())
            ' the new vendor stays on the sheet and its summary is saved under its name
            Assert.Equal("Lyon", fv.txtCity.Text)
            ' The summary DOCX sits in the current report folder under the vendor's name, and its
            ' text also appears in rtfEdit.
            Assert.True(IO.File.Exists(IO.Path.GetFullPath(udtFilePaths.ReportCurrPath & "Test Weavers.docx")))
            Assert.Contains("Lyon", fv.rtfEdit.Text)
            fv.Dispose()
        End Sub

        <Fact>
        Public Sub PatternSpec_DeletedTrimIsTheOneLeftOutOfTheSheet()
            Cameo8Start.Start()
            udtGlobal.BodyType = eBodyType.Women
            udtStyle = New NewStyle With {.StyleNum = "ST100"}
            ' Loading ST100 into udtStyle supplies the style the pattern spec sheet opens on.
            LoadStyleRecord()
            udtPatternSpecSheet.EditFlag = False
            Dim frm = My.MyProject.Forms.frmPatternSpecSheet
            frm.MdiParent = My.MyProject.Forms.frmMain
            ' Show is wrapped in Answering so any box raised while the sheet loads is caught, and
            ' none may arise.
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.Show()))
            frm.tabAll.SelectedTabPage = frm.tabTrims
            Application.DoEvents()
            ' two trims, each picked in the trims tree and added; the list shows them by name
            Dim fTrim = GetType(frmPatternSpecSheet).GetField("sTrimName", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each sTrim As String In {"ZIPPER", "BUTTON"}
                fTrim.SetValue(frm, sTrim)
                frm.txtTrimQty.Text = "2"
                Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnAddTrim.PerformClick()))
            Next
            ' BUTTON, though added second, is listed first, so the list does not keep add order
            ' and the zipper is item 1.
            Assert.Equal("BUTTON", frm.lvwTrims.Items(0).Text)
            ' the zipper is deleted from the list, and from what Save writes
            frm.lvwTrims.Items(1).Selected = True
            ' The delete is confirmed. The record must then hold only BUTTON, showing that the
            ' selected row, not the first one, was removed.
            Cameo8Start.Answering(CustomBoxReturns.Yes, Sub() frm.btnDeleteTrim.PerformClick())
            Assert.Equal(1, udtPatternSpecSheet.TrimCount)
            Assert.Equal("BUTTON", udtPatternSpecSheet.TrimName(0))
            frm.Dispose()
        End Sub

        <Fact>
        Public Sub SpecSheet_RowAddedAfterADeleteGetsAnIdOfItsOwnAndIsSaved()
            Dim frm = GarmentSpecSheetOfST100()
            ' The grid's DataTable is kept so row IDs can be read after the edits.
            Dim tbl = CType(frm.tblSpecs.DataSource, DataTable)
            Dim save As Action = Sub() GetType(frmSpecSheet).GetMethod("SaveGrid", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)
            ' two descriptions are added and saved (what Save does behind the evaluation check)
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnAdd.PerformClick()))
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnAdd.PerformClick()))
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, save))
            ' the first description is deleted, then one is added
            frm.GridView1.FocusedRowHandle = 0
            Cameo8Start.Answering(CustomBoxReturns.Yes, Sub() frm.btnDelete.PerformClick())
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnAdd.PerformClick()))
            ' Deleted rows are skipped because reading their columns throws. The remaining IDs
            ' must all differ, so the added row did not reuse an existing ID.
            Dim ids = tbl.Rows.Cast(Of DataRow).Where(Function(r) r.RowState <> DataRowState.Deleted).Select(Function(r) CInt(r("ID"))).ToList()
            Assert.Equal(ids.Count, ids.Distinct().Count())
            ' Saving again, with the deletion and the new row in place, must raise no message.
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, save))
            frm.Dispose()
        End Sub

        <Fact>
        Public Sub PatternInfo_NameOfAPieceNotYetAppliedIsNotTakenAsUsed()
            Cameo8Start.Start()
            giPieceCounter = 0      ' as Done leaves it
            udtGlobal.BodyType = eBodyType.Women
            udtStyle = New NewStyle With {.StyleNum = "TESTPN", .StyleName = "Piece Name Test", .sGarmentType = "Skirt", .Season = "Summer", .StyleActive = True}
            If Not CheckForStyleRecord() Then SaveStyleRecord()
            udtGlobal.PatternType = 1
            GetPatternFilePath()
            Dim sLas As String = IO.Path.GetFullPath(gsFilePath & "TESTPN" & gsFileExt)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(sLas))
            Dim cad As New CADControl With {.Size = New Size(400, 300)}
            cad.AddLine(5, 0, 5, 0.5) : cad.SelectAll() : cad.SymbolCreate("NOTCH", 5, 0) : cad.DeSelectAll()
            cad.AddLine(0, 0, 10, 0) : cad.AddLine(10, 0, 10, 20) : cad.AddLine(10, 20, 0, 20) : cad.AddLine(0, 20, 0, 0)
            Assert.True(cad.SaveLAS(sLas))
            Dim frm = My.MyProject.Forms.frmPatternInfo
            frm.MdiParent = My.MyProject.Forms.frmMain
            frm.Show()
            Application.DoEvents()
            ' Two pieces are set so that a piece slot exists when Apply is pressed without a type.
            frm.txtNumPieces.Text = "2"
            Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnSetQty.PerformClick())
            ' Apply without a piece type stops at its question, after the name is written to the piece's slot
            frm.txtPieceName.Text = "back"
            ' Apply must stop at the pattern-type question.
            Assert.Contains("Please select a pattern type.", String.Join("", Cameo8Start.Answering(CustomBoxReturns.OK, Sub() frm.btnApply.PerformClick())))
            ' leaving the name box to pick the type does not call the name used
            Assert.Empty(Cameo8Start.Answering(CustomBoxReturns.OK, Sub() GetType(frmPatternInfo).GetMethod("txtPieceName_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {frm.txtPieceName, EventArgs.Empty})))
            frm.Dispose()
        End Sub

    End Class

End Namespace
