' Tests of the bodywear screens drive each control the way a user would. Click raises the
' protected OnClick through reflection, Pick moves a DevExpress combo to another entry and works
' out the value the handler should store, and GroupOf brings the control's tab page forward before
' checking where the control sits. Each test opens a garment type and picks a style through
' BodywearStart. It then compares the shared globals udtStyle, udtSetting and udtDefault, or the
' drawing in CAD1, against what the screen shows. The class sits in the SolsaNix collection with
' the other tests that use these globals and form instances.
Imports Xunit

Namespace Global.SolsaNix.Tests

    ''' <summary>
    ''' The bodywear controls 004's code adds to the borrowed screens (frm*.BLB.vb): each sits in its group
    ''' on the screen's Bodywear page, and a click or a combo pick sets the style or setting as the
    ''' screen's other controls do.
    ''' </summary>
    <Collection("SolsaNix")>
    Public Class BodywearControlsTests

        ''' <summary>
        ''' Raises the control's protected OnClick through reflection, so its click handlers run
        ''' without mouse input. A disabled control fails the assert first, because a user could not
        ''' click it. DoEvents then lets messages queued by the handlers be processed before the
        ''' test reads any state.
        ''' </summary>
        Private Shared Sub Click(ByVal ctl As Control)
            Assert.True(ctl.Enabled, ctl.Name & " is disabled")
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>Picks the combo's second entry; returns the setting the handler should store.</summary>
        Private Shared Function Pick(ByVal cmb As DevExpress.XtraEditors.ComboBoxEdit) As Double
            Assert.True(cmb.Enabled, cmb.Name & " is disabled")
            Assert.True(cmb.Properties.Items.Count > 1, cmb.Name & " has no entries")
            ' Toggles between entries 1 and 2 so the index always changes and the change handler
            ' fires: from 1 it goes to 2, and from 0, 2 or any other index it goes to 1.
            cmb.SelectedIndex = If(cmb.SelectedIndex = 1, 2, 1)
            Application.DoEvents()
            ' Divides the shown text by udtGlobal.dUnits to get the value the handler is expected
            ' to store; for example, a text of 2.5 with dUnits 2 gives 1.25.
            Return CDbl(cmb.Text) / udtGlobal.dUnits
        End Function

        ''' <summary>The group caption a control sits in, checking the group is on the Bodywear page of tabAll.</summary>
        Private Shared Function GroupOf(ByVal ctl As Control) As String
            ' The control's parent must be a GroupControl and the group's parent a page whose name
            ' starts with tabBodywear. The page's parent is then cast to the XtraTabControl whose
            ' selected page is set below.
            Assert.IsType(Of DevExpress.XtraEditors.GroupControl)(ctl.Parent)
            Assert.StartsWith("tabBodywear", ctl.Parent.Parent.Name)
            ' shown once its page is picked, as a click on the page's tab does
            CType(ctl.Parent.Parent.Parent, DevExpress.XtraTab.XtraTabControl).SelectedTabPage = CType(ctl.Parent.Parent, DevExpress.XtraTab.XtraTabPage)
            ' Visible is only true once the page is selected and its layout processed, so the
            ' check comes after DoEvents.
            Application.DoEvents()
            Assert.True(ctl.Visible, ctl.Name & " hidden")
            Return ctl.Parent.Text
        End Function

        <Fact>
        Public Sub Slopers_BraCupWaistFitAndSideseamControlsAreUsable()
            BodywearStart.OpenGarmentType(SLOPER)
            Dim frm As frmSlopers = My.MyProject.Forms.frmSlopers
            Assert.Equal("Bra Cup Shape", GroupOf(frm.optBraShape2))
            Assert.Equal("Waist Fit", GroupOf(frm.optWaistFit2))
            Assert.Equal("Settings", GroupOf(frm.cmbSideHipPoint))
            BodywearStart.PickStyle("Fitting Bra")
            Click(frm.optBraShape1)
            Assert.Equal(1, udtStyle.BraCupShape)
            Assert.True(frm.optBraShape1.Checked)
            Assert.False(frm.optBraShape0.Checked)
            BodywearStart.PickStyle("Fitting Leotard")
            Dim d As Double = Pick(frm.cmbSideHipPoint)
            ' Precision 6 allows the stored value to differ from the expected one by less than a
            ' millionth.
            Assert.Equal(d, udtSetting.SideHipPoint, 6)
            ' The stretch combo is set directly rather than through Pick, because the stored
            ' StretchType is expected to equal the index, not a converted value.
            frm.cmbStretch.SelectedIndex = 1
            Application.DoEvents()
            Assert.Equal(1, udtSetting.StretchType)
        End Sub

        ''' <summary>The sum of the line ends of a drawing: another for another draft.</summary>
        Private Shared Function LineSum(ByVal cad As CADEngine.NET.CADControl) As Double
            ' Adds both end points of every valid entity of kind 1. Two drafts that move any such
            ' line end usually give different sums, but equal sums do not prove the drawings are
            ' equal.
            Dim dSum As Double = 0
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                If cad.GetKind(lHandle) = 1 Then
                    Dim x0, y0, x1, y1 As Double
                    cad.GetPoint(lHandle, 0, x0, y0)
                    cad.GetPoint(lHandle, 1, x1, y1)
                    dSum += x0 + y0 + x1 + y1
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Return dSum
        End Function

        <Fact>
        Public Sub Foundation_TheBraHeightAndWidthCombosSetTheirSettingsAndRedraftTheBra()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            BodywearStart.PickStyle("Underwire Bra")
            Dim frm = My.MyProject.Forms.frmFoundation
            ' Each tuple pairs a combo with the name of the NewStyleSetting field it should set.
            ' The field is read by reflection, so a renamed field fails at run time, when GetValue
            ' is called on the Nothing that GetField returns.
            For Each c In {(frm.cmbCbHeight, "BraCbHeight"), (frm.cmbCfHeight, "BraCfHeight"), (frm.cmbCfWidth, "BraCfWidth"), (frm.cmbUnderarmHeight, "BraUnderarmHeight")}
                ' The sum is taken again before each pick, so each combo must change the drawing
                ' on its own.
                Dim dBefore As Double = LineSum(frm.CAD1)
                Dim d As Double = Pick(c.Item1)
                Assert.Equal(d, CDbl(GetType(NewStyleSetting).GetField(c.Item2).GetValue(udtSetting)), 6)
                Assert.NotEqual(dBefore, LineSum(frm.CAD1))
            Next
        End Sub

        <Fact>
        Public Sub Pants_PantyLegAndCrotchWidthAreUsable()
            BodywearStart.OpenGarmentType(PANTS)
            Dim frm As frmPants = My.MyProject.Forms.frmPants
            Assert.Equal("Panty Leg Style", GroupOf(frm.optPantyLeg3))
            Assert.Equal("Settings", GroupOf(frm.cmbCrotchWidth))
            BodywearStart.PickStyle("Briefs")
            Click(frm.optPantyLeg3)
            ' The panty leg option is expected in LeotardLegStyle.
            Assert.Equal(3, udtStyle.LeotardLegStyle)
            Dim d As Double = Pick(frm.cmbCrotchWidth)
            Assert.Equal(d, udtSetting.CrotchWidth, 6)
        End Sub

        <Fact>
        Public Sub Pants_TheDartStyleNoneJoinsItsSiblingsAndIsTheStylesStart()
            BodywearStart.OpenGarmentType(PANTS)
            Dim frm As frmPants = My.MyProject.Forms.frmPants
            ' optLDarts0 must share a group with optLDarts1 and sit below optLDarts4, and that
            ' group must end above GroupControl7.
            Assert.Same(frm.optLDarts1.Parent, frm.optLDarts0.Parent)
            Assert.Equal("Dart Style", frm.GroupControl8.Text)
            Assert.True(frm.optLDarts0.Top >= frm.optLDarts4.Bottom)
            Assert.True(frm.GroupControl8.Bottom <= frm.GroupControl7.Top)
            BodywearStart.PickStyle("Classic")
            Assert.Equal(0, udtStyle.LDarts)
            Assert.True(frm.optLDarts0.Checked)
        End Sub

        <Fact>
        Public Sub Pants_EachWaistlineButtonDraftsTheWaistlineItNames()
            BodywearStart.OpenGarmentType(PANTS)
            BodywearStart.PickStyle("Classic")
            Dim frm As frmPants = My.MyProject.Forms.frmPants
            ' the waist piece each waistline drafts (the casings are drawn on the front and back)
            Dim piece As New Dictionary(Of String, String) From {{"Casing", ""}, {"Waistband", "Pattern: Waistband"}, {"Drawstring", ""}, {"Ribbing", "Pattern: Ribbing Waistband"}}
            ' For each waistline button, the summary text after "Waistline:" must begin with the
            ' button's caption. The drawing must also hold exactly the waist piece titles the
            ' dictionary gives for that button.
            For Each opt As DevExpress.XtraEditors.CheckEdit In {frm.optWaist1, frm.optWaist2, frm.optWaist3, frm.optWaist4}
                Click(opt)
                Dim sSummary As String = rtfSummary.Text
                ' Adding 10 skips the ten characters of "Waistline:" before the leading spaces are
                ' trimmed.
                Assert.StartsWith(opt.Text, sSummary.Substring(sSummary.IndexOf("Waistline:") + 10).TrimStart())
                Dim texts As New List(Of String)
                Dim lHandle As Long
                Dim bOK As Boolean = gActiveCAD.First(lHandle)
                While bOK
                    texts.Add(gActiveCAD.GetTextString(lHandle))
                    bOK = gActiveCAD.Next(lHandle)
                End While
                For Each sPiece As String In {"Pattern: Waistband", "Pattern: Ribbing Waistband"}
                    ' Each of the two titles must appear exactly when it is this button's piece.
                    ' For Casing and Drawstring the entry is empty, so neither title may appear.
                    Assert.Equal(sPiece = piece(opt.Text), texts.Contains(sPiece))
                Next
            Next
        End Sub

        <Fact>
        Public Sub Skirts_LengthAndPanelWidthArePlaced()
            BodywearStart.OpenGarmentType(SKIRTS)
            Dim frm As frmSkirts = My.MyProject.Forms.frmSkirts
            Assert.Equal("Settings", GroupOf(frm.cmbLength))
            Assert.Equal("Settings", GroupOf(frm.cmbPanelWidth))
        End Sub

        ''' <summary>
        ''' The Skirts' hem sweep buttons: on the Classic skirt Flared widens the hem and Tapered narrows it; a
        ''' style picked afterwards shows the sweep it takes (the Classic Straight, the Flared style Flared).
        ''' </summary>
        <Fact>
        Public Sub Skirts_TheHemSweepButtonsChangeTheHemWidth()
            BodywearStart.OpenGarmentType(SKIRTS)
            Dim frm As frmSkirts = My.MyProject.Forms.frmSkirts
            BodywearStart.PickStyle("Classic")
            Click(frm.optHemSweep1)
            ' dStraight is the hem width with Straight picked. Flared must add more than 1 to it,
            ' and Tapered must take more than 0.5 off it.
            Dim dStraight As Double = HemWidth(frm.CAD1)
            Click(frm.optHemSweep2)
            Assert.Equal(2, udtStyle.HemlineSweep)
            Assert.True(HemWidth(frm.CAD1) > dStraight + 1, "Flared: " & HemWidth(frm.CAD1) & " against " & dStraight)
            Click(frm.optHemSweep3)
            Assert.Equal(3, udtStyle.HemlineSweep)
            Assert.True(HemWidth(frm.CAD1) < dStraight - 0.5, "Tapered: " & HemWidth(frm.CAD1) & " against " & dStraight)
            BodywearStart.PickStyle("Flared")
            Assert.True(frm.optHemSweep2.Checked)
            BodywearStart.PickStyle("Classic")
            Assert.True(frm.optHemSweep1.Checked)
            ' Going back to Classic must give the straight hem again to six decimal places, so the
            ' earlier sweep clicks must leave no trace.
            Assert.Equal(dStraight, HemWidth(frm.CAD1), 6)
        End Sub

        <Fact>
        Public Sub Swimwear_LegStyleAndNecklineSettingsAreUsable()
            BodywearStart.OpenGarmentType(SWIMWEAR)
            Dim frm As frmSwimwear = My.MyProject.Forms.frmSwimwear
            Assert.Equal("Leg Style", GroupOf(frm.optLeotardLegStyle2))
            Assert.Equal("Front Neck", GroupOf(frm.lstFNeckStyles))
            Click(frm.optLeotardLegStyle2)
            Assert.Equal(2, udtStyle.LeotardLegStyle)
            Dim d As Double = Pick(frm.cmbNeckWidth)
            Assert.Equal(d, udtSetting.NeckWidth, 6)
            ' the sixth panty style joins the first four in their group, below Shorty
            Assert.Same(frm.optPanties4.Parent, frm.optPanties6.Parent)
            Assert.True(frm.optPanties6.Top >= frm.optPanties4.Bottom)
            ' The sixth option's bottom must fit inside its group's client area, so it is not cut
            ' off.
            Assert.True(frm.optPanties6.Bottom <= frm.optPanties6.Parent.ClientSize.Height)
        End Sub

        <Fact>
        Public Sub Swimwear_ThePantyStretchListSetsThePantiesStretch()
            BodywearStart.OpenGarmentType(SWIMWEAR)
            BodywearStart.PickStyle("Bikini")
            Dim frm As frmSwimwear = My.MyProject.Forms.frmSwimwear
            Assert.Equal("Panty Stretch", GroupOf(frm.cmbPantyStretch))
            Assert.True(frm.cmbPantyStretch.Enabled)
            ' Toggles between indexes 5 and 6 so the handler always sees a change. The stored type
            ' must equal the index, and the style text must equal the shown text.
            frm.cmbPantyStretch.SelectedIndex = If(frm.cmbPantyStretch.SelectedIndex = 5, 6, 5)
            Application.DoEvents()
            Assert.Equal(frm.cmbPantyStretch.SelectedIndex, udtSetting.PantyStretchType)
            Assert.Equal(frm.cmbPantyStretch.Text, udtStyleText.PantyStretch)
            ' the stretch's reduction: 5 (30 %) 0.85, 6 (50 %) 0.8
            Assert.Equal(If(frm.cmbPantyStretch.SelectedIndex = 5, 0.85, 0.8), udtSetting.PantyStretchReduction)
        End Sub

        <Fact>
        Public Sub Defaults_BraSettingsAndSleeveLengthsAreOnTheScreenAndReadBySave()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            ' gsFormFlag is set to frmDefaults, with its former value kept in
            ' gsPrevFormLoadedFlag, before ShowForm is called.
            gsPrevFormLoadedFlag = gsFormFlag
            gsFormFlag = "frmDefaults"
            ShowForm()
            Application.DoEvents()
            Dim frm As frmDefaults = My.MyProject.Forms.frmDefaults
            Assert.Equal("Foundation Settings", GroupOf(frm.cmbBraHeight))
            Assert.Equal("Bra Cup Shape", GroupOf(frm.optBraShape0))
            ' the sleeve length combos 004's code reads stand where 005's stood
            Assert.Same(frm.cmbSleeveShort.Parent, frm.cmbSleeveShortLen.Parent)
            Assert.Equal(frm.cmbSleeveShort.Location, frm.cmbSleeveShortLen.Location)
            ' On the Hemline page, only the length combo at that spot may be visible, not the one
            ' it stands over.
            frm.tabAll.SelectedTabPage = frm.tabHemline
            Application.DoEvents()
            Assert.False(frm.cmbSleeveShort.Visible)
            Assert.True(frm.cmbSleeveShortLen.Visible, "sleeve length combo hidden")
            ' Reset shows the factory bra values, not the saved ones; a typed value is what Save takes
            frm.cmbBraHeight.Text = "4"
            ' The watcher is armed with SaveDesignDefaultGlobals before Reset. After Reset, the
            ' bra height must read 3 again, not the typed 4, and waist fit button 1 must be
            ' checked.
            BodywearStart.WatchPrintDialog(AddressOf SaveDesignDefaultGlobals)
            frm.btnReset.PerformClick()
            Application.DoEvents()
            Assert.Equal("3", frm.cmbBraHeight.Text)
            Assert.True(WaistFitBtns(1).Checked)
            frm.cmbBraHeight.Text = "2.5"
            BodywearStart.WatchPrintDialog(AddressOf SaveDesignDefaultGlobals)
            ' Save stores the typed value divided by dUnits and rounded to RoundUnits places; for
            ' example, 2.5 with dUnits 2 and RoundUnits 3 gives 1.25.
            Assert.Equal(Math.Round(2.5 / udtGlobal.dUnits, udtGlobal.RoundUnits), udtDefault.BraHeight, 6)
            frm.Close()
            Application.DoEvents()
        End Sub

        ''' <summary>A belted Peplum's details table gives the belt width the belt is drafted to (2), not the kick pleat height (7).</summary>
        <Fact>
        Public Sub DetailsTable_ABeltedPeplumsBeltWidthRowShowsTheBeltWidth()
            ' The global document and the three style records are copied before the test and put
            ' back in Finally. DetailsTable therefore writes into a throwaway
            ' RichEditDocumentServer document instead of the program's own.
            BodywearStart.Start()
            Dim oldDoc = doc
            Dim oldStyle = udtStyle
            Dim oldText = udtStyleText
            Dim oldSetting = udtSetting
            Try
                Using server As New DevExpress.XtraRichEdit.RichEditDocumentServer()
                    doc = server.Document
                    udtStyleText.UStyle = "Peplum"
                    udtStyle.BeltedFront = True
                    udtSetting.BeltWidth = 2
                    udtSetting.KickPleatHeight = 7
                    DetailsTable()
                    ' The table DetailsTable builds is taken to be the last one in the document.
                    Dim t = server.Document.Tables(server.Document.Tables.Count - 1)
                    Dim sWidth As String = Nothing
                    For i As Integer = 0 To t.Rows.Count - 1
                        ' Every row is scanned for the "Belt Width:" label in its first cell, and
                        ' the second cell's text of the last match is kept. If no row matches,
                        ' sWidth stays Nothing and the assert fails.
                        If server.Document.GetText(t.Rows(i).Cells(0).Range).Trim() = "Belt Width:" Then sWidth = server.Document.GetText(t.Rows(i).Cells(1).Range).Trim()
                    Next
                    ' The expected text is the belt width of 2 multiplied by dUnits and rounded by
                    ' RoundNum, so a value drawn from the kick pleat height of 7 fails the check.
                    Assert.Equal(RoundNum(2 * udtGlobal.dUnits).ToString, sWidth)
                End Using
            Finally
                udtStyle = oldStyle
                udtStyleText = oldText
                udtSetting = oldSetting
                doc = oldDoc
            End Try
        End Sub

    End Class

End Namespace
