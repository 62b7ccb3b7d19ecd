Imports Xunit

Namespace Global.BribeDor.Tests

    ''' <summary>The home screen, print and piece-tool jobs of the Men's Library, through its own screens.</summary>
    <Collection("MensLibrary")>
    Public Class MensScreenTests

        ''' <summary>Runs a step, answering each modal message box with OK; returns the boxes' texts.</summary>
        Private Shared Function AnswerBoxes(ByVal stepToRun As Action) As List(Of String)
            Dim boxes As New List(Of String)
            Using t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       Dim dlg = My.MyProject.Forms.frmDialog
                                       If dlg.Visible AndAlso dlg.Modal Then
                                           boxes.Add(dlg.lblInfo.Text)
                                           dlg.btn0.PerformClick()
                                       End If
                                       For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           If TypeOf f Is CADEngine.NET.PrintDlg AndAlso f.Visible Then
                                               boxes.Add("PrintDlg")
                                               f.Close()
                                           ElseIf f.Modal AndAlso f.Visible AndAlso f IsNot dlg Then
                                               boxes.Add(f.Name)
                                               f.DialogResult = DialogResult.Cancel
                                           End If
                                       Next
                                   End Sub
                t.Start()
                stepToRun()
                ' the engine's printer setup may still come up after its print dialog closed: answered here
                Dim tEnd As Date = Now.AddSeconds(2)
                While Now < tEnd
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
            End Using
            Return boxes
        End Function

        <Fact>
        Public Sub Welcome_EachButtonShownOpensAMensScreen()
            MensStart.Start()
            If gsFormFlag <> "frmWelcome" Then GarmentToolbars("tbHome")
            Application.DoEvents()
            Dim w = My.MyProject.Forms.frmWelcome
            Assert.False(w.btnDresses.Visible)
            Assert.False(w.btnSkirts.Visible)
            Assert.False(w.btnSwimwear.Visible)
            Assert.False(w.btnInfants.Visible)
            Assert.False(w.btnToddlers.Visible)
            Assert.Equal("Shirts", w.btnBlouses.Text)
            Dim shown As New Dictionary(Of Control, String) From {
                {w.btnFitGarments, "frmSlopers"}, {w.btnBlouses, "frmShirts"}, {w.btnJackets, "frmJackets"},
                {w.btnJumpsuits, "frmJumpsuits"}, {w.btnPants, "frmPants"}, {w.btnAccessories, "frmAccessories"}}
            For Each kv In shown
                GarmentToolbars("tbHome")
                Application.DoEvents()
                Assert.True(kv.Key.Visible)
                MensStart.ClickOption(kv.Key)
                Assert.Equal(kv.Value, gsFormFlag)
                Assert.True(My.MyProject.Forms.frmMain.ActiveMdiChild IsNot Nothing AndAlso My.MyProject.Forms.frmMain.ActiveMdiChild.Name = kv.Value)
            Next
        End Sub

        <Fact>
        Public Sub Pants_OpensWithItsToolbarAndPatternPanesAndItsHomeButtonGoesHome()
            MensStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            ' the drafted pants lie on the Patterns page, the thumbnails in their panes below
            For Each cad In {frm.CAD1, frm.CAD2, frm.CAD3}
                Dim p As Control = cad
                While p IsNot Nothing AndAlso p IsNot frm.tabPatt
                    p = p.Parent
                End While
                Assert.Same(frm.tabPatt, p)
            Next
            Assert.Same(frm.tabPatt, frm.tabPatterns.SelectedTabPage)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
            ' the toolbar stands at the top with its Home button, which leads back to the home screen
            Dim home As ToolStripItem = frm.barDockControlTop.Controls.OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).FirstOrDefault(Function(i) i.Name = "tbHome")
            Assert.NotNull(home)
            Assert.Equal("Home", home.Text)
            home.PerformClick()
            Application.DoEvents()
            Assert.Equal("frmWelcome", gsFormFlag)
        End Sub

        <Fact>
        Public Sub StyleOptions_JumpsuitBackDartClosureLegHemAndWaistFitShowNoErrorBox()
            MensStart.OpenGarmentForm("frmJumpsuits")
            Dim frm = My.MyProject.Forms.frmJumpsuits
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            ' the back vent and action pleat (no casing on this screen), the back gusset that takes the hem treatments
            ' away (this screen's hem buttons are the legs'), the cased leg hem and the unfitted waist
            Dim opts As Control() = {frm.optBDarts7, frm.optBDarts8, frm.optBDarts9, frm.optBDarts0, frm.optBClosure2,
                                     frm.optBClosure0, frm.optHem5, frm.optHem0, frm.optWaistFit3, frm.optWaistFit1}
            Try
                Assert.Equal(New List(Of String), AnswerBoxes(Sub()
                                                                  For Each opt In opts
                                                                      MensStart.ClickOption(opt)
                                                                  Next
                                                              End Sub))
                Assert.Equal(0, udtStyle.BDarts)
                Assert.Equal(0, udtStyle.BClosure)
                Assert.Equal(1, udtStyle.WaistFit)
            Finally
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

        <Fact>
        Public Sub Print_ASavedShirtGoesFromTheStyleListToThePrintScreen()
            MensStart.OpenGarmentForm("frmShirts")
            ' a style with its sleeve (Classic asks for a sleeve first)
            Dim shirts = My.MyProject.Forms.frmShirts
            shirts.lstMainStyles.SelectedIndex = shirts.lstMainStyles.FindStringExact("Tee Shirt")
            MensStart.ClickOption(shirts.lstMainStyles)
            Assert.True(CheckForSleeve())
            ' a style saved as frmSave's Save does behind the licence check (the toolbar's Save is refused in evaluation)
            udtStyle.StyleName = "Mens_Print_Shirt"
            udtStyle.DateEntered = Today.ToShortDateString
            udtStyle.StyleActive = True
            ' (kept for the next run: DeleteStyleRecord reloads the catalogue's navigation bar, which needs the catalogue open)
            If CheckForStyleRecord() Then UpdateStyleRecord() Else SaveStyleRecord()
            Assert.Equal(New List(Of String), AnswerBoxes(Sub() GarmentToolbars("tbPrint")))
            Dim lst = My.MyProject.Forms.frmStyleName
            Assert.True(lst.Visible)
            Dim i As Integer = lst.lstStyles.Items.Cast(Of Object).Select(Function(o) o.ToString).ToList.IndexOf("Mens_Print_Shirt")
            Assert.True(i >= 0)
            lst.lstStyles.SelectedIndex = i
            lst.btnOK.PerformClick()
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmPrint
            Assert.Equal("frmPrint", gsFormFlag)
            Assert.True(MensStart.EntityCount(frm.CADAll) > 0)
            ' evaluation: printing refused
            Dim boxes = AnswerBoxes(Sub() frm.btnPrintPatterns.PerformClick())
            Assert.Contains(boxes, Function(s) s.Contains("evaluation mode"))
            ' behind the licence check the men's sample chart is still refused
            gbRetailMode = True
            Try
                boxes = AnswerBoxes(Sub() frm.btnPrintPatterns.PerformClick())
            Finally
                gbRetailMode = False
            End Try
            Assert.Contains(boxes, Function(s) s.Contains("sample measurement chart"))
            ' and with a client's chart the pattern goes to the print dialog (closed unprinted)
            udtReminders.PrintNoSeams = False
            gbRetailMode = True
            Try
                boxes = AnswerBoxes(AddressOf PrintStyle)
            Finally
                gbRetailMode = False
            End Try
            Assert.Contains("PrintDlg", boxes)
            frm.btnBack.PerformClick()
            Application.DoEvents()
            Assert.Equal("frmShirts", gsFormFlag)
        End Sub

        <Fact>
        Public Sub PieceTools_FullScreenButtonsRunTheirTools()
            MensStart.OpenGarmentForm("frmShirts")
            GarmentToolbars("tbFullScreen")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmFullScreen
            Assert.True(MensStart.EntityCount(frm.CADAll) > 0)
            Dim lHandle As Long
            frm.CADAll.First(lHandle)
            While frm.CADAll.GetKind(lHandle) <> 1 AndAlso frm.CADAll.Next(lHandle)
            End While
            frm.CADAll.SetSelected(lHandle, True)
            ' Align waits for the first point on the selection
            frm.tbAL.PerformClick()
            Application.DoEvents()
            Assert.StartsWith("Align (AL)", frm.lblCmd.Text)
            Assert.True(frm.CADAll.IsAnythingSelected)
            frm.CADAll.AbortTool()
            ' Erase removes the selected piece line
            frm.CADAll.SetSelected(lHandle, True)
            Assert.True(frm.CADAll.IsAnythingSelected)
            frm.tbErase.PerformClick()
            Application.DoEvents()
            Assert.False(frm.CADAll.IsValid(lHandle))
            ' Measure Distance starts the engine's own measuring tool (MS)
            frm.tbMS.PerformClick()
            Application.DoEvents()
            Assert.StartsWith("Measure Distance (MS)", frm.lblCmd.Text)
            Assert.Equal(CInt(Commands.tbMS), frm.CADAll.GetCurrentToolId())
            frm.CADAll.AbortTool()
            frm.tbDone.PerformClick()
            Application.DoEvents()
            Assert.Equal("frmShirts", gsFormFlag)
        End Sub

        <Fact>
        Public Sub Reprint_ASavedLayoutGoesFromTheCatalogToThePrintDialogBehindTheCheck()
            MensStart.OpenGarmentForm("frmShirts")
            Dim sFile As String = gsReprintsPath & "Mens_Reprint.pat"
            IO.Directory.CreateDirectory(gsReprintsPath)
            My.MyProject.Forms.frmShirts.CAD1.SaveLAS(sFile)
            Assert.True(IO.File.Exists(sFile))
            GarmentToolbars("tbHome")
            Application.DoEvents()
            MensStart.ClickOption(My.MyProject.Forms.frmWelcome.btnStyleCatalog)
            Assert.Equal("frmCatalog", gsFormFlag)
            Dim cat = My.MyProject.Forms.frmCatalog
            ' evaluation: the reprint screen is refused
            Dim boxes = AnswerBoxes(Sub() cat.btnReprint.PerformClick())
            Assert.Contains(boxes, Function(s) s.Contains("evaluation mode"))
            Assert.Equal("frmCatalog", gsFormFlag)
            ' behind the licence check the saved layout goes to the print dialog (closed unprinted)
            gbRetailMode = True
            Try
                cat.btnReprint.PerformClick()
                Application.DoEvents()
                Assert.Equal("frmReprint", gsFormFlag)
                Dim frm = My.MyProject.Forms.frmReprint
                frm.lstReprints.SelectedItem = "Mens_Reprint.pat"
                boxes = AnswerBoxes(Sub() frm.btnPrint.PerformClick())
                Assert.Contains("PrintDlg", boxes)
                frm.btnDone.PerformClick()
                Application.DoEvents()
            Finally
                gbRetailMode = False
                IO.File.Delete(sFile)
            End Try
            Assert.Equal("frmCatalog", gsFormFlag)
        End Sub

        ''' <summary>
        ''' The Blazer goes to the print screen as pieces (CreateBlocks makes blocks of the layers 100 to 300), laid apart
        ''' from its sleeve and facings: nothing is left outside a piece and no two pieces overlap; so do the Blazer with a
        ''' Shawl neckline (its Shawl Collar Facing) and the Classic with a Band neckline, whose front is closed.
        ''' </summary>
        <Theory>
        <InlineData("Blazer", "")>
        <InlineData("Blazer", "Shawl")>
        <InlineData("Classic", "Band")>
        Public Sub Print_TheJacketsPiecesLieApartOnThePrintScreen(sStyle As String, sNeck As String)
            MensStart.OpenGarmentForm("frmJackets")
            Dim jackets = My.MyProject.Forms.frmJackets
            jackets.lstMainStyles.SelectedIndex = jackets.lstMainStyles.FindStringExact(sStyle)
            MensStart.ClickOption(jackets.lstMainStyles)
            If sNeck <> "" Then
                jackets.lstFNeckStyles.SelectedIndex = jackets.lstFNeckStyles.FindStringExact(sNeck)
                MensStart.ClickOption(jackets.lstFNeckStyles)
                ' the front (100) is closed: each end of its outline meets another of its lines
                Dim ends As New List(Of String), allEnds As New List(Of String)
                Dim lHandle As Long
                Dim bOK As Boolean = jackets.CAD1.FirstValid(lHandle)
                While bOK
                    Dim k As Integer = CInt(jackets.CAD1.GetKind(lHandle))
                    Dim x0, y0, x1, y1 As Double
                    Dim r, g, b As Long
                    jackets.CAD1.GetColorRGB(lHandle, r, g, b)
                    If jackets.CAD1.GetLayer(lHandle) = 100 AndAlso (k = 1 OrElse k = 8) AndAlso jackets.CAD1.GetPoint(lHandle, 0, x0, y0) AndAlso
                       jackets.CAD1.GetPoint(lHandle, If(k = 1, 1, 2), x1, y1) Then
                        Dim e = {Math.Round(x0, 2) & "," & Math.Round(y0, 2), Math.Round(x1, 2) & "," & Math.Round(y1, 2)}
                        allEnds.AddRange(e)
                        If Color.FromArgb(CInt(r), CInt(g), CInt(b)).ToArgb() = colUFront.ToArgb() Then ends.AddRange(e)
                    End If
                    bOK = jackets.CAD1.NextValid(lHandle)
                End While
                Assert.True(ends.Count > 0)
                Assert.Equal(New List(Of String), ends.Where(Function(e) allEnds.LastIndexOf(e) = allEnds.IndexOf(e)).ToList())
            End If
            jackets.tabAll.SelectedTabPage = jackets.tabSleeve
            Application.DoEvents()
            jackets.lstSleeveStyles.SelectedIndex = jackets.lstSleeveStyles.FindStringExact("Two Piece")
            MensStart.ClickOption(jackets.lstSleeveStyles)
            jackets.tabAll.SelectedTabPage = jackets.tabStyle
            Application.DoEvents()
            udtStyle.StyleName = "Mens_Print_Blazer"
            udtStyle.DateEntered = Today.ToShortDateString
            udtStyle.StyleActive = True
            If CheckForStyleRecord() Then UpdateStyleRecord() Else SaveStyleRecord()
            Assert.Equal(New List(Of String), AnswerBoxes(Sub() GarmentToolbars("tbPrint")))
            Dim lst = My.MyProject.Forms.frmStyleName
            lst.lstStyles.SelectedIndex = lst.lstStyles.Items.Cast(Of Object).Select(Function(o) o.ToString).ToList.IndexOf("Mens_Print_Blazer")
            lst.btnOK.PerformClick()
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmPrint
            Assert.Equal("frmPrint", gsFormFlag)
            Try
                Dim pieces As New List(Of Double())
                Dim lHandle As Long
                Dim bOK As Boolean = frm.CADAll.First(lHandle)
                While bOK
                    Dim x0, y0, x1, y1 As Double
                    Assert.Equal(14, CInt(frm.CADAll.GetKind(lHandle)))
                    frm.CADAll.GetEntityExtents(lHandle, x0, y0, x1, y1)
                    pieces.Add({x0, x1})
                    bOK = frm.CADAll.Next(lHandle)
                End While
                Assert.True(pieces.Count >= 4)
                pieces = pieces.OrderBy(Function(p) p(0)).ToList()
                For i = 1 To pieces.Count - 1
                    Assert.True(pieces(i)(0) >= pieces(i - 1)(1), String.Format("{0:F2} to {1:F2} overlaps {2:F2} to {3:F2}", pieces(i)(0), pieces(i)(1), pieces(i - 1)(0), pieces(i - 1)(1)))
                Next
            Finally
                frm.btnBack.PerformClick()
                Application.DoEvents()
            End Try
            Assert.Equal("frmJackets", gsFormFlag)
        End Sub

    End Class

End Namespace
