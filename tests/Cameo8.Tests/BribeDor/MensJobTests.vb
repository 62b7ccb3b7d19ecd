' Drives the men's library screens under xUnit through the program's own forms and globals, and
' checks the drafts they produce. Each test opens a garment screen with MensStart.OpenGarmentForm
' and changes its controls with MensStart.ClickOption, control properties or toolbar calls.
' Application.DoEvents lets change handling run, and the test then reads the style globals
' (udtStyle, udtStyleText, udtSetting, udtDefault). For geometry it walks the CADControl's
' entities from FirstValid through NextValid. The forms are the default instances from
' My.MyProject.Forms and the globals are module-wide, so every test shares one program state; the
' Collection attribute keeps the tests of this collection from running in parallel, and many tests
' put their picks back in a Finally block. The defaults tests also write to the styles databases,
' and some of them delete the records they saved.
Imports Xunit

Namespace Global.BribeDor.Tests

    ''' <summary>Jobs of the Men's Library, through the program's own code.</summary>
    <Collection("MensLibrary")>
    Public Class MensJobTests

        ''' <summary>
        ''' Runs the program's start routine and checks the state it leaves: retail mode off, the
        ''' evaluation title, the sample men's chart named in udtMeas and the chart-loaded flag set.
        ''' The other tests read these same globals.
        ''' </summary>
        <Fact>
        Public Sub Start_IsTheMensLibraryInEvaluationWithTheMensSampleChart()
            MensStart.Start()
            Assert.False(gbRetailMode)
            Assert.Equal("Cameo© v8 Apparel Software System - Men's Library Evaluation", udtGlobal.ProgramTitle)
            Assert.Equal("Cameo_Sample_Client_Men", udtMeas.ChartName)
            Assert.True(gbChartLoadedFlag)
        End Sub

        <Fact>
        Public Sub Welcome_OpensTheShirtsScreenWithItsStylesAndDraftsTheFirst()
            ' The checks read the default instance from My.MyProject.Forms. Garment type 2 and the
            ' type text Shirts are what this screen is expected to set.
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            Assert.Equal(2, giGarmentType)
            Assert.Equal("Shirts", udtStyle.sGarmentType)
            ' An ItemCount above zero shows the style list was filled, and an EntityCount above
            ' zero shows something was drafted on the pattern pane.
            Assert.True(frm.lstMainStyles.ItemCount > 0)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub StyleOptions_ElbowSleeveTakesTheElbowLengthAndRedrafts()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            ' The second sleeve length button is expected to set option 2 with the text Elbow,
            ' copy the default elbow length into the working sleeve length, and leave a drawing.
            MensStart.ClickOption(frm.optSlvLength2)
            Assert.Equal(2, udtStyle.SleeveLenOption)
            Assert.Equal("Elbow", udtStyleText.SleeveLenOption)
            Assert.Equal(udtDefault.SleeveElbowLen, udtSetting.SleeveLength)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_PantsScreenDraftsTheLowerStyle()
            MensStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            ' Pants are garment type 6. The lower style text must not be empty once the screen
            ' drafts.
            Assert.Equal(6, giGarmentType)
            Assert.True(frm.lstMainStyles.ItemCount > 0)
            Assert.False(String.IsNullOrEmpty(udtStyleText.LStyle))
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_JacketsScreenDraftsTheFirstStyle()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            Assert.Equal(4, giGarmentType)
            Assert.True(frm.lstMainStyles.ItemCount > 0)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_JumpsuitWithAShoulderGoreDraftsTheGoredPant()
            MensStart.OpenGarmentForm("frmJumpsuits")
            Dim frm = My.MyProject.Forms.frmJumpsuits
            ' Jumpsuits are garment type 5.
            Assert.Equal(5, giGarmentType)
            Assert.True(frm.lstMainStyles.ItemCount > 0)
            ' Front darts option 1 with back darts option 5 must set lower style 2. The loop below
            ' then checks four panel layers: uFront, uSFront, uBack and uSBack.
            MensStart.ClickOption(frm.optFDarts1)
            MensStart.ClickOption(frm.optBDarts5)
            Assert.Equal(1, udtStyle.FDarts)
            Assert.Equal(5, udtStyle.BDarts)
            Assert.Equal(2, udtStyle.LStyle)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
            ' each panel's hem allowance (its lowest line) ends at its own panel seam's allowance (the vertical seam
            ' line down to the hem)
            For Each iLayer In {uFront, uSFront, uBack, uSBack}
                ' dSeam keeps the x and the lower end of the upright seam-coloured line that
                ' reaches lowest. dBottom keeps both x ends and the upper end of the line whose
                ' upper end is lowest, which settles on the layer's bottom line. The MaxValue
                ' starts let the first match win. If no seam line is found, dSeam stays at x 0.
                Dim dSeam As Double() = {0, Double.MaxValue}, dBottom As Double() = {0, 0, Double.MaxValue}
                Dim lHandle As Long
                ' FirstValid and NextValid return True while a handle is set, so the loop visits
                ' every entity of the drawing, and the layer test keeps one panel's lines.
                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                While bOK
                    Dim x0, y0, x1, y1 As Double
                    Dim r, g, b As Long
                    frm.CAD1.GetColorRGB(lHandle, r, g, b)
                    ' Only kind 1 entities are read, through their points 0 and 1, and only when
                    ' both GetPoint calls succeed. AndAlso skips the point reads for other layers
                    ' and kinds.
                    If frm.CAD1.GetLayer(lHandle) = iLayer AndAlso frm.CAD1.GetKind(lHandle) = 1 AndAlso frm.CAD1.GetPoint(lHandle, 0, x0, y0) AndAlso
                       frm.CAD1.GetPoint(lHandle, 1, x1, y1) Then
                        ' x0 = x1 is compared exactly, so only a truly upright line counts as the
                        ' panel seam. The colour is compared as ARGB values built from the
                        ' entity's RGB.
                        If Color.FromArgb(CInt(r), CInt(g), CInt(b)).ToArgb() = colSeams.ToArgb() AndAlso x0 = x1 AndAlso
                           Math.Min(y0, y1) < dSeam(1) Then dSeam = {x0, Math.Min(y0, y1)}
                        ' Any colour counts here, so the hem allowance is whichever line lies
                        ' lowest. Example: lines whose upper ends are at -30 and -31.5 leave
                        ' dBottom on the -31.5 line.
                        If Math.Max(y0, y1) < dBottom(2) Then dBottom = {x0, x1, Math.Max(y0, y1)}
                    End If
                    bOK = frm.CAD1.NextValid(lHandle)
                End While
                ' Passes when either end of the bottom line is within 0.01 of the seam's x.
                ' Example: a hem from 4.00 to 9.25 with the seam at 9.25 gives distances of 5.25
                ' and 0, and the smaller one passes.
                Assert.True(Math.Min(Math.Abs(dBottom(0) - dSeam(0)), Math.Abs(dBottom(1) - dSeam(0))) < 0.01,
                            String.Format("layer {0}: hem allowance {1:F2} to {2:F2}, panel seam at {3:F2}", iLayer, dBottom(0), dBottom(1), dSeam(0)))
            Next
        End Sub

        <Fact>
        Public Sub GarmentDesign_SlopersScreenDraftsTheSloper()
            MensStart.OpenGarmentForm("frmSlopers")
            ' Slopers are garment type 1.
            Assert.Equal(1, giGarmentType)
            Assert.True(MensStart.EntityCount(My.MyProject.Forms.frmSlopers.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_AccessoriesScreenOpensDraftedOnItsFirstStyleAndDraftsTheOnePicked()
            MensStart.OpenGarmentForm("frmAccessories")
            Dim frm = My.MyProject.Forms.frmAccessories
            ' Accessories are garment type 9.
            Assert.Equal(9, giGarmentType)
            ' the men's list begins with the Neck Tie, which the screen opens on and drafts
            Assert.Equal("Neck Tie", udtStyleText.UStyle)
            Assert.Equal(1, udtStyle.UStyle)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
            ' FindStringExact gives -1 when no item matches exactly, so a missing style shows up
            ' in the UStyle check that follows rather than drafting another item.
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Bow Tie")
            ' Setting SelectedIndex alone is not relied on to apply the pick. Each pick in these
            ' tests is followed by ClickOption on the list.
            MensStart.ClickOption(frm.lstMainStyles)
            Assert.Equal("Bow Tie", udtStyleText.UStyle)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        ''' <summary>
        ''' The Bow Tie's grainline is on the bias: its shaft (the marking-coloured line as long as the width less 1/2)
        ''' runs at 45 degrees.
        ''' </summary>
        <Fact>
        Public Sub Draft_TheBowTiesGrainlineRunsOnTheBias()
            MensStart.OpenGarmentForm("frmAccessories")
            Dim frm = My.MyProject.Forms.frmAccessories
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Bow Tie")
            MensStart.ClickOption(frm.lstMainStyles)
            Assert.Equal("Bow Tie", udtStyleText.UStyle)
            ' Counts the lines that pass as the grainline's shaft, so the test can require exactly
            ' one.
            Dim iShafts As Integer = 0
            Dim lHandle As Long
            Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                Dim r, g, b As Long
                frm.CAD1.GetColorRGB(lHandle, r, g, b)
                ' The shaft is found by kind 1, the colMarking colour, and a length equal to
                ' udtAccess.Width less 0.5 within 0.001. With a Width of 3 the shaft is 2.5 long.
                ' At 45 degrees its runs are about 1.77 each way, so |dx| - |dy| is near 0.
                If frm.CAD1.GetKind(lHandle) = 1 AndAlso Color.FromArgb(CInt(r), CInt(g), CInt(b)).ToArgb() = colMarking.ToArgb() AndAlso
                   frm.CAD1.GetPoint(lHandle, 0, x0, y0) AndAlso frm.CAD1.GetPoint(lHandle, 1, x1, y1) AndAlso
                   Math.Abs(Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2) - (udtAccess.Width - 0.5)) < 0.001 Then
                    iShafts += 1
                    Assert.True(Math.Abs(Math.Abs(x1 - x0) - Math.Abs(y1 - y0)) < 0.01,
                                String.Format("({0:F2}, {1:F2}) to ({2:F2}, {3:F2}) is not at 45 degrees", x0, y0, x1, y1))
                End If
                bOK = frm.CAD1.NextValid(lHandle)
            End While
            ' Exactly one such line must exist, so finding none or a second marking of the same
            ' length fails.
            Assert.Equal(1, iShafts)
        End Sub

        ''' <summary>
        ''' The Cummerbund's pleated section holds its pleats: every foldline (x = 0 to L / 2) and pleat tick (L / 2 less
        ''' 1/2 to L / 2) lies no higher than the top of its x = L / 2 edge.
        ''' </summary>
        <Fact>
        Public Sub Draft_TheCummerbundsPleatMarksLieWithinItsPleatedSection()
            MensStart.OpenGarmentForm("frmAccessories")
            Dim frm = My.MyProject.Forms.frmAccessories
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Cummerbund")
            MensStart.ClickOption(frm.lstMainStyles)
            Assert.Equal("Cummerbund", udtStyleText.UStyle)
            ' dEdgeX is 0.4 of the cummerbund's length, halved. A Length of 30 puts the edge at x
            ' 6, a foldline from 0 to 6 and a tick from 5.5 to 6.
            Dim dEdgeX As Double = udtAccess.Length * 0.4 / 2
            ' dTop starts at 0, so the check that it is above 0 fails when no edge line is found.
            Dim dTop As Double = 0
            Dim lstMarks As New List(Of Double)
            Dim lHandle As Long
            Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                Dim r, g, b As Long
                frm.CAD1.GetColorRGB(lHandle, r, g, b)
                ' the seam allowance (colSeams) runs SeamAll outside the piece
                If frm.CAD1.GetLayer(lHandle) = 100 AndAlso frm.CAD1.GetKind(lHandle) = 1 AndAlso
                   Color.FromArgb(CInt(r), CInt(g), CInt(b)).ToArgb() <> colSeams.ToArgb() AndAlso
                   frm.CAD1.GetPoint(lHandle, 0, x0, y0) AndAlso frm.CAD1.GetPoint(lHandle, 1, x1, y1) Then
                    ' An upright line at x = dEdgeX whose lower end is at y 0 is the edge. dTop
                    ' keeps the highest top among such lines.
                    If Math.Abs(x0 - dEdgeX) < 0.001 AndAlso Math.Abs(x1 - dEdgeX) < 0.001 AndAlso Math.Abs(Math.Min(y0, y1)) < 0.001 Then
                        dTop = Math.Max(dTop, Math.Max(y0, y1))
                    ElseIf Math.Abs(y0 - y1) < 0.001 AndAlso Math.Abs(Math.Max(x0, x1) - dEdgeX) < 0.001 AndAlso
                           (Math.Abs(Math.Min(x0, x1)) < 0.001 OrElse Math.Abs(Math.Min(x0, x1) - (dEdgeX - 0.5)) < 0.001) Then
                        ' A level line ending at dEdgeX that starts at x 0 (a foldline) or at
                        ' dEdgeX less 0.5 (a tick) is a mark. y0 serves for both ends because the
                        ' line is level within 0.001.
                        lstMarks.Add(y0)
                    End If
                End If
                bOK = frm.CAD1.NextValid(lHandle)
            End While
            Assert.True(dTop > 0)
            ' Requires at least two marks per whole unit of width, with CInt rounding the width; a
            ' Width of 5 needs 10 or more. This also keeps the loop from passing when no marks are
            ' found.
            Assert.True(lstMarks.Count >= 2 * CInt(udtAccess.Width))
            For Each y In lstMarks
                ' The 0.001 slack matches the tolerance used to recognise the lines, so a mark
                ' drawn exactly at the top passes.
                Assert.True(y <= dTop + 0.001, String.Format("a mark at {0:F2} lies above the top at {1:F2}", y, dTop))
            Next
        End Sub

        <Fact>
        Public Sub Summaries_StyleSummaryTabShowsTheDraftedStyle()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            ' Deleting the summary file first means that its presence after the tab change shows
            ' this run wrote it. File.Delete does not fail when the file is already absent.
            IO.File.Delete(gsSummaryRTF)
            frm.tabPatterns.SelectedTabPage = frm.tabSummary
            ' DoEvents lets the tab-change handling run before the file and the text are checked.
            Application.DoEvents()
            Assert.True(IO.File.Exists(gsSummaryRTF))
            ' The summary text must contain the current style's name.
            Assert.Contains(udtStyleText.UStyle, frm.rtfSummary.Text)
        End Sub

        <Fact>
        Public Sub Defaults_ShirtDefaultsAreSavedAsTheChartsRecords()
            MensStart.OpenGarmentForm("frmShirts")
            ' Opens the defaults screen through the program's toolbar routine. DoEvents lets it
            ' show before its Visible state and text are read.
            GarmentToolbars("tbDefaults")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmDefaults
            Assert.True(frm.Visible)
            Assert.False(String.IsNullOrEmpty(frm.rtfDefaults.Text))
            ' 0.625 is typed into the Seams box and saved. The checks then look for both defaults
            ' records and read back the stored Seams value.
            frm.cmbSeams.Text = "0.625"
            frm.btnSave.PerformClick()
            Application.DoEvents()
            Assert.True(CheckforDesignDefaultsRecord())
            Assert.True(CheckforFitDefaultsRecord())
            ' the design row stores the seam allowance shown (an inch user's, as entered)
            Using cn As New SqlServerCe.SqlCeConnection(gsLibStylesData)
                cn.Open()
                ' The row is keyed by chart name, garment type and program flag, all taken from
                ' the program's globals, so the query reads this chart's row for this garment.
                Using cmd As New SqlServerCe.SqlCeCommand("SELECT Seams FROM Defaults WHERE ChartName = @c AND GarmentType = @g AND ProgramFlag = @f", cn)
                    cmd.Parameters.AddWithValue("@c", udtMeas.ChartName)
                    cmd.Parameters.AddWithValue("@g", udtDefault.GarmentType)
                    cmd.Parameters.AddWithValue("@f", udtGlobal.ProgramFlag)
                    ' Both sides are compared as Doubles with no tolerance, so the expected 0.625
                    ' is first rounded to udtGlobal.RoundUnits places.
                    Assert.Equal(Math.Round(0.625, udtGlobal.RoundUnits), CDbl(cmd.ExecuteScalar()))
                End Using
            End Using
            ' Done returns to the shirts screen. gsFormFlag names the screen that is now current.
            frm.btnDone.PerformClick()
            Application.DoEvents()
            Assert.Equal("frmShirts", gsFormFlag)
            ' the shirt keeps its seam allowance
            Assert.Equal(Math.Round(0.625, udtGlobal.RoundUnits), udtSetting.SeamAll)
        End Sub

        <Fact>
        Public Sub Defaults_TheElbowSleeveLengthIsSavedAsEntered()
            MensStart.OpenGarmentForm("frmShirts")
            ' frm is taken before the defaults screen opens, so the Finally block can reach it
            ' even if opening fails.
            Dim frm = My.MyProject.Forms.frmDefaults
            Try
                GarmentToolbars("tbDefaults")
                Application.DoEvents()
                ' Typing the elbow length must not put the same text into the elbow circumference
                ' box. This is checked before saving.
                frm.cmbSleeveElbowLen.Text = "9"
                Assert.NotEqual("9", frm.cmbSleeveElbowCirc.Text)
                frm.btnSave.PerformClick()
                Application.DoEvents()
                ' The saved default is read both from udtDefault and from the Defaults row, each
                ' compared with no tolerance.
                Assert.Equal(9.0, udtDefault.SleeveElbowLen)
                Using cn As New SqlServerCe.SqlCeConnection(gsLibStylesData)
                    cn.Open()
                    Using cmd As New SqlServerCe.SqlCeCommand("SELECT SleeveElbowLen FROM Defaults WHERE ChartName = @c AND GarmentType = @g AND ProgramFlag = @f", cn)
                        cmd.Parameters.AddWithValue("@c", udtMeas.ChartName)
                        cmd.Parameters.AddWithValue("@g", udtDefault.GarmentType)
                        cmd.Parameters.AddWithValue("@f", udtGlobal.ProgramFlag)
                        Assert.Equal(9.0, CDbl(cmd.ExecuteScalar()))
                    End Using
                End Using
            Finally
                ' Done is pressed only if the defaults screen is still current, so it is not
                ' pressed when a failure came before the screen opened or after it closed.
                If gsFormFlag = "frmDefaults" Then frm.btnDone.PerformClick()
                Application.DoEvents()
                ' Deleting both records returns the chart to its factory defaults for the tests
                ' run after this one.
                DeleteDefaultsRecord()
                DeleteFitDefaultsRecord()
            End Try
        End Sub

        ''' <summary>
        ''' A centimetre user (Settings.Units 1, as 002's Settings -> Units stores it) saves 2 cm as the shirt's seam
        ''' allowance: the design row stores its 0.75 in (rounded to the centimetres' one decimal, as Save rounds every
        ''' value). Back in inches, the shirt's Seams box and its style summary show 0.75.
        ''' </summary>
        <Fact>
        Public Sub Defaults_ACentimetreSeamAllowanceIsSavedConvertedAndShownInInches()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmDefaults
            Try
                ' Centimetres are written and loaded before the defaults screen opens, so the
                ' screen shows and saves its values in centimetres.
                SetUnits(1)
                GarmentToolbars("tbDefaults")
                Application.DoEvents()
                frm.cmbSeams.Text = "2"
                frm.btnSave.PerformClick()
                Application.DoEvents()
                Using cn As New SqlServerCe.SqlCeConnection(gsLibStylesData)
                    cn.Open()
                    ' GarmentType is fixed at 2, the shirts' type, here rather than read from
                    ' udtDefault.
                    Using cmd As New SqlServerCe.SqlCeCommand("SELECT Seams FROM Defaults WHERE ChartName = @c AND GarmentType = 2 AND ProgramFlag = @f", cn)
                        cmd.Parameters.AddWithValue("@c", udtMeas.ChartName)
                        cmd.Parameters.AddWithValue("@f", udtGlobal.ProgramFlag)
                        Assert.Equal(Math.Round(0.75, udtGlobal.RoundUnits), CDbl(cmd.ExecuteScalar()))
                    End Using
                End Using
                ' Units go back to inches before Done so the shirts screen reloads in inches. The
                ' Finally block sets 0 again in case a check above failed.
                SetUnits(0)
                frm.btnDone.PerformClick()
                Application.DoEvents()
                Dim shirts = My.MyProject.Forms.frmShirts
                ' The shirts screen's Seams box must show the stored inch value as the text 0.75,
                ' not the 2 that was typed.
                Assert.Equal("0.75", shirts.cmbSeams.Text)
                shirts.tabPatterns.SelectedTabPage = shirts.tabSummary
                Application.DoEvents()
                ' The summary puts the label and the value on separate lines, hence a vbCrLf on
                ' each side of the value.
                Assert.Contains("Seam Allowance:" & vbCrLf & "0.75" & vbCrLf, shirts.rtfSummary.Text)
                shirts.tabPatterns.SelectedTabPage = shirts.tabPatt
                Application.DoEvents()
            Finally
                SetUnits(0)
                If gsFormFlag = "frmDefaults" Then frm.btnDone.PerformClick()
                Application.DoEvents()
                ' the next screens take the factory defaults again, not the ones saved in centimetres
                DeleteDefaultsRecord()
                DeleteFitDefaultsRecord()
            End Try
        End Sub

        ''' <summary>Stores the units as 002's Settings -> Units does and reads them as the program's start does.</summary>
        Private Shared Sub SetUnits(iUnits As Integer)
            ' The UPDATE has no WHERE clause, so every Settings row takes the new units.
            ' LoadSettings is then called so the program picks the units up for the next screen.
            Using cn As New SqlServerCe.SqlCeConnection(gsStylesData)
                cn.Open()
                Using cmd As New SqlServerCe.SqlCeCommand("UPDATE Settings SET Units = @u", cn)
                    cmd.Parameters.AddWithValue("@u", iUnits)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            LoadSettings()
        End Sub

        <Fact>
        Public Sub StyleOptions_KneeLengthPantsTakeTheKneeLengthAndNoBandHem()
            MensStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            ' Knee length (option 3) must copy the default knee length into the finished length
            ' and disable the second hem button.
            MensStart.ClickOption(frm.optPantLength3)
            Assert.Equal(3, udtStyle.PantLenOption)
            Assert.Equal(udtDefault.PantKneeLen, udtSetting.PantsFinLength)
            Assert.False(frm.optHem2.Enabled)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub Draft_AClassicShirtTakesASetInSleeveAndAShirtCollar()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            Assert.Equal("Classic", udtStyleText.UStyle)
            Try
                ' the sleeve tab lists the sleeves and drafts the sleeve picked
                frm.tabAll.SelectedTabPage = frm.tabSleeve
                Application.DoEvents()
                ' The sleeve tab is expected to set component flag 3. The collar tab sets 2 and
                ' the style tab 1, as checked below and after the Finally block.
                Assert.Equal(3, giComponentFlag)
                Assert.True(frm.lstSleeveStyles.ItemCount > 0)
                frm.lstSleeveStyles.SelectedIndex = frm.lstSleeveStyles.FindStringExact("Set In")
                MensStart.ClickOption(frm.lstSleeveStyles)
                Assert.Equal(2, udtStyle.SleeveStyle)
                Assert.True(CheckForSleeve())
                ' Layer 119 must hold entities once the Set In sleeve (style 2) is picked.
                Assert.True(frm.CAD1.GetLayerHasData(119))
                ' the collar tab drafts the collar picked
                frm.tabAll.SelectedTabPage = frm.tabCollar
                Application.DoEvents()
                Assert.Equal(2, giComponentFlag)
                frm.lstCollarStyles.SelectedIndex = frm.lstCollarStyles.FindStringExact("Shirt")
                MensStart.ClickOption(frm.lstCollarStyles)
                Assert.Equal(2, udtStyle.CollarStyle)
                Assert.Equal("Shirt", udtStyleText.CollarStyle)
                Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
            Finally
                ' Returning to the style tab in Finally brings the flag back to 1 even if a check
                ' failed, and the assertion after the block confirms it.
                frm.tabAll.SelectedTabPage = frm.tabStyle
                Application.DoEvents()
            End Try
            Assert.Equal(1, giComponentFlag)
        End Sub

        <Fact>
        Public Sub Draft_ABarrelCuffIsDraftedWithTheSleeve()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                frm.tabAll.SelectedTabPage = frm.tabSleeve
                Application.DoEvents()
                frm.lstSleeveStyles.SelectedIndex = frm.lstSleeveStyles.FindStringExact("Set In")
                MensStart.ClickOption(frm.lstSleeveStyles)
                frm.lstSleeveCuffs.SelectedIndex = frm.lstSleeveCuffs.FindStringExact("No Cuff")
                MensStart.ClickOption(frm.lstSleeveCuffs)
                ' The count with No Cuff is the baseline, and the Barrel cuff must add entities to
                ' it.
                Dim iSleeveOnly As Integer = MensStart.EntityCount(frm.CAD1)
                frm.lstSleeveCuffs.SelectedIndex = frm.lstSleeveCuffs.FindStringExact("Barrel")
                MensStart.ClickOption(frm.lstSleeveCuffs)
                Assert.Equal(1, udtStyle.SleeveCuff)
                Assert.Equal("Barrel", udtStyleText.SleeveCuff)
                Assert.True(MensStart.EntityCount(frm.CAD1) > iSleeveOnly)
            Finally
                frm.tabAll.SelectedTabPage = frm.tabStyle
                Application.DoEvents()
            End Try
        End Sub

        <Fact>
        Public Sub Draft_APatchPocketTakesItsDefaultSizeAndIsDrafted()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            Try
                frm.tabAll.SelectedTabPage = frm.tabPocket
                Application.DoEvents()
                ' The pocket tab sets component flag 4. The pocket box is set by index followed by
                ' DoEvents, without ClickOption.
                Assert.Equal(4, giComponentFlag)
                frm.cmbPocket1.SelectedIndex = frm.cmbPocket1.Properties.Items.IndexOf("Patch")
                Application.DoEvents()
                Assert.Equal("Patch", udtStyleText.Pocket1)
                Assert.True(udtStyle.Pocket1 > 0)
                Assert.True(frm.cmbPktHeight1.Enabled)
                ' A patch pocket takes 4 by 3 as its default height and width, and layer 150 must
                ' then be drawn.
                Assert.Equal(4.0, udtSetting.PktHeight1)
                Assert.Equal(3.0, udtSetting.PktWidth1)
                Assert.True(frm.CAD1.GetLayerHasData(150))
            Finally
                ' Index 0 is taken as No Pocket, which the assertion after the block checks.
                frm.cmbPocket1.SelectedIndex = 0
                frm.tabAll.SelectedTabPage = frm.tabStyle
                Application.DoEvents()
            End Try
            Assert.Equal("No Pocket", udtStyleText.Pocket1)
        End Sub

        <Fact>
        Public Sub Draft_AShirtWithoutACollarGetsItsNecklineFacing()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            ' The first closure button is clicked before the collar is removed. The test then
            ' checks only that collar style 0 still leaves a drawing.
            MensStart.ClickOption(frm.optClosure1)
            Try
                frm.tabAll.SelectedTabPage = frm.tabCollar
                Application.DoEvents()
                frm.lstCollarStyles.SelectedIndex = frm.lstCollarStyles.FindStringExact("No Collar")
                MensStart.ClickOption(frm.lstCollarStyles)
                Assert.Equal(0, udtStyle.CollarStyle)
                Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
            Finally
                frm.tabAll.SelectedTabPage = frm.tabStyle
                Application.DoEvents()
            End Try
        End Sub

        <Fact>
        Public Sub Summaries_DefaultsAndDimensionsTabsShowTheirSummaries()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            Try
                ' Each summary file is deleted before its tab is shown, so its presence afterwards
                ' shows that tab wrote it.
                IO.File.Delete(gsDefaultsRTF)
                frm.tabPatterns.SelectedTabPage = frm.tabDefaults
                Application.DoEvents()
                Assert.True(IO.File.Exists(gsDefaultsRTF))
                Assert.Contains("Defaults Summary", frm.rtfDefaults.Text)
                IO.File.Delete(gsDimensionsRTF)
                frm.tabPatterns.SelectedTabPage = frm.tabDimensions
                Application.DoEvents()
                Assert.True(IO.File.Exists(gsDimensionsRTF))
                Assert.Contains("Garment Dimensions", frm.rtfDimensions.Text)
            Finally
                frm.tabPatterns.SelectedTabPage = frm.tabPatt
                Application.DoEvents()
            End Try
        End Sub

        <Fact>
        Public Sub Defaults_ResetGivesTheFactorySettings()
            MensStart.OpenGarmentForm("frmShirts")
            GarmentToolbars("tbDefaults")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmDefaults
            Try
                ' Two boxes are changed before Reset, so the checks show that Reset overwrites
                ' typed values both in udtDefault and on the screen.
                frm.cmbSeams.Text = "1"
                frm.cmbShirtThigh.Text = "1"
                frm.btnReset.PerformClick()
                Application.DoEvents()
                Assert.Equal(0.625, udtDefault.SeamAll)
                Assert.Equal(0.625, CDbl(frm.cmbSeams.Text))
                ' The shirt lengths show Cb plus the factory offsets (thigh: half the knee depth).
                Assert.Equal(CInt(udtSetting.KneeDepth / 2), udtDefault.ShirtThighLen)
                ' The box shows the centre back length plus the offset, scaled by udtGlobal.dUnits
                ' and rounded to a whole number. Example: Cb 18 with an offset of 8 and dUnits 1
                ' reads 26.
                Assert.Equal(CInt((udtMeas.Cb + udtDefault.ShirtThighLen) * udtGlobal.dUnits).ToString, frm.cmbShirtThigh.Text)
                ' Assert.Same is reference equality: DcmbShirtFloorLen must be this form's own
                ' combo, so writes through it reach the screen.
                Assert.Same(frm.cmbShirtFloor, DcmbShirtFloorLen)
            Finally
                frm.btnDone.PerformClick()
                Application.DoEvents()
            End Try
            Assert.Equal("frmShirts", gsFormFlag)
        End Sub

        ''' <summary>Angle of the highest line longer than 1 of a layer (a back piece's shoulder seam or its allowance), run
        ''' left to right.</summary>
        Private Shared Function TopLineAngle(cad As CADEngine.NET.CADControl, lLayer As Long) As Double
            ' dTop starts at MinValue so the first long line wins. dAngle stays NaN when the layer
            ' has no straight line longer than 1, and any tolerance check against NaN then fails.
            Dim dTop As Double = Double.MinValue, dAngle As Double = Double.NaN
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                If cad.GetLayer(lHandle) = lLayer AndAlso cad.GetKind(lHandle) = 1 Then
                    Dim x0, y0, x1, y1 As Double
                    cad.GetPoint(lHandle, 0, x0, y0)
                    cad.GetPoint(lHandle, 1, x1, y1)
                    ' A line replaces the current one only if its higher end is more than 0.001
                    ' above it, so near-ties keep the line met first. Lines of length 1 or less
                    ' are skipped.
                    If Math.Max(y0, y1) > dTop + 0.001 AndAlso Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2) > 1 Then
                        dTop = Math.Max(y0, y1)
                        ' The angle is always taken from the left end to the right, so a line
                        ' drawn either way gives one angle. Example: (5, 2) to (1, 0) is read as
                        ' (1, 0) to (5, 2), and Atan2(2, 4) ≈ 0.4636 rad. An upright line keeps
                        ' its drawn direction, ±π/2.
                        dAngle = If(x1 >= x0, Math.Atan2(y1 - y0, x1 - x0), Math.Atan2(y0 - y1, x0 - x1))
                    End If
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Return dAngle
        End Function

        <Fact>
        Public Sub Draft_AShoulderGoredBackWithAShoulderLengthKeepsAStraightShoulderSeam()
            ' the back (104) and side back (105) halves of the shoulder seam lie on one line, for the
            ' classic shirt and the peplum jacket, once a shoulder length raises the shoulder point
            For Each sDraft In {"frmShirts Classic", "frmJackets Peplum"}
                ' Each entry holds a form name and a style name separated by one space, and Split
                ' takes them apart.
                MensStart.OpenGarmentForm(sDraft.Split(" "c)(0))
                ' The two forms are different classes, so frmShirts is cast to Form to give If a
                ' single type. Controls are then found by name.
                Dim frm As Form = If(sDraft.StartsWith("frmShirts"), CType(My.MyProject.Forms.frmShirts, Form), My.MyProject.Forms.frmJackets)
                ' Controls.Find with True searches nested containers. The (0) index fails the test
                ' if the control is missing.
                Dim cmb = CType(frm.Controls.Find("cmbShoulderLength", True)(0), DevExpress.XtraEditors.ComboBoxEdit)
                Dim lst = CType(frm.Controls.Find("lstMainStyles", True)(0), DevExpress.XtraEditors.ImageListBoxControl)
                Dim cad = CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl)
                Try
                    lst.SelectedIndex = lst.FindStringExact(sDraft.Split(" "c)(1))
                    MensStart.ClickOption(lst)
                    ' Takes the first shoulder length item whose value is above 0. CDbl needs
                    ' every item it reaches to convert to a number.
                    cmb.SelectedIndex = cmb.Properties.Items.IndexOf(cmb.Properties.Items.Cast(Of Object)().First(Function(o) CDbl(o) > 0))
                    Application.DoEvents()
                    ' The shoulder gore is picked after the length is set, so the draft checked
                    ' has both.
                    MensStart.ClickOption(frm.Controls.Find("optBDarts5", True)(0))
                    Assert.Equal(5, udtStyle.BDarts)
                    Assert.NotEqual(0.0, udtSetting.ShoulderLength)
                    ' The two halves' angles must agree within 0.005 rad, about 0.29 degrees.
                    Dim dBack As Double = TopLineAngle(cad, 104), dSideBack As Double = TopLineAngle(cad, 105)
                    Assert.True(Math.Abs(dBack - dSideBack) < 0.005, String.Format("{0}: back shoulder at {1:F4} rad, side back at {2:F4}", sDraft, dBack, dSideBack))
                Finally
                    ' The length goes back to its first zero item and the style to Classic, ready
                    ' for the next form in the loop and for later tests.
                    cmb.SelectedIndex = cmb.Properties.Items.IndexOf(cmb.Properties.Items.Cast(Of Object)().First(Function(o) CDbl(o) = 0))
                    lst.SelectedIndex = lst.FindStringExact("Classic")
                    MensStart.ClickOption(lst)
                End Try
            Next
        End Sub

        ''' <summary>
        ''' A yoked Classic shirt with the Crew neckline keeps the Shoulder Gore back button on (EnableBackDarts leaves
        ''' 0, 5 and 6 on for necklines 3, 7 and 8). Its yoke back has no shoulder split, so with a shoulder placket it
        ''' draws its shoulder seam whole: no line of no length.
        ''' </summary>
        <Fact>
        Public Sub Draft_AYokedShirtWithACrewNeckShoulderGoreAndShoulderPlacketDrawsNoLineOfNoLength()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                ' Both yokes are ticked before the Crew neckline is picked, and the shoulder gore
                ' button must still be enabled afterwards.
                frm.chkFYoke.Checked = True
                frm.chkBYoke.Checked = True
                Application.DoEvents()
                frm.lstFNeckStyles.SelectedIndex = frm.lstFNeckStyles.FindStringExact("Crew")
                MensStart.ClickOption(frm.lstFNeckStyles)
                Assert.True(frm.optBDarts5.Enabled)
                MensStart.ClickOption(frm.optBDarts5)
                frm.chkShoulderPlacket.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.FYoke And udtStyle.BYoke And udtStyle.ShoulderPlacket)
                ' Crew is front neckline 3.
                Assert.Equal(3, udtStyle.FNeckline)
                Assert.Equal(5, udtStyle.BDarts)
                Dim lstNone As New List(Of Long)
                Dim lHandle As Long
                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                While bOK
                    Dim x0, y0, x1, y1 As Double
                    ' A line counts as having no length when its x and y runs sum to under 0.0001.
                    ' The layers of such lines are collected so a failure lists them.
                    If frm.CAD1.GetKind(lHandle) = 1 AndAlso frm.CAD1.GetPoint(lHandle, 0, x0, y0) AndAlso frm.CAD1.GetPoint(lHandle, 1, x1, y1) AndAlso
                       Math.Abs(x1 - x0) + Math.Abs(y1 - y0) < 0.0001 Then lstNone.Add(frm.CAD1.GetLayer(lHandle))
                    bOK = frm.CAD1.NextValid(lHandle)
                End While
                Assert.Empty(lstNone)
            Finally
                ' The placket and both yokes are unticked before Classic is picked again, leaving
                ' the shirt as the other tests expect.
                frm.chkShoulderPlacket.Checked = False
                frm.chkFYoke.Checked = False
                frm.chkBYoke.Checked = False
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

        <Fact>
        Public Sub Draft_AClassicJacketTakesItsSleeveFromTheSleeveTab()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            Assert.Equal("Classic", udtStyleText.UStyle)
            Try
                frm.tabAll.SelectedTabPage = frm.tabSleeve
                Application.DoEvents()
                Assert.Equal(3, giComponentFlag)
                frm.lstSleeveStyles.SelectedIndex = frm.lstSleeveStyles.FindStringExact("Two Piece")
                MensStart.ClickOption(frm.lstSleeveStyles)
                Assert.Equal(9, udtStyle.SleeveStyle)
                Assert.True(CheckForSleeve())
                Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
            Finally
                frm.tabAll.SelectedTabPage = frm.tabStyle
                Application.DoEvents()
            End Try
        End Sub

        <Fact>
        Public Sub Draft_ThePantsPocketTabDraftsThePocketPicked()
            MensStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            Try
                ' On the pants form the pocket tab is XtraTabPage4 (flag 4). Going back to
                ' XtraTabPage1 must set flag 5, which is checked after the block.
                frm.tabAll.SelectedTabPage = frm.XtraTabPage4
                Application.DoEvents()
                Assert.Equal(4, giComponentFlag)
                frm.cmbPocket1.SelectedIndex = frm.cmbPocket1.Properties.Items.IndexOf("Jeans")
                Application.DoEvents()
                Assert.Equal("Jeans", udtStyleText.Pocket1)
                Assert.True(frm.CAD1.GetLayerHasData(150))
            Finally
                frm.cmbPocket1.SelectedIndex = 0
                frm.tabAll.SelectedTabPage = frm.XtraTabPage1
                Application.DoEvents()
            End Try
            Assert.Equal(5, giComponentFlag)
        End Sub

        ''' <summary>
        ''' The Jeans pocket fills its Opening, Depth and Bag lists (inches: udtGlobal.iUnits 0) and shows the sizes it
        ''' takes; no piece of it (bag 147, facing 149) is wider or taller than the pants front (108).
        ''' </summary>
        <Fact>
        Public Sub Draft_TheJeansPocketsListsHoldItsSizes()
            MensStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            ' The front's extents are taken before any pocket is drawn, and serve as the size
            ' limit for the pocket pieces.
            Dim dFront As Double() = MensRuleTests.LayerExtents(frm.CAD1, 108)
            Try
                frm.tabAll.SelectedTabPage = frm.XtraTabPage4
                Application.DoEvents()
                MensStart.ClickOption(frm.optLPocket9)
                Assert.Equal("Jeans", udtStyleText.LPocket)
                ' Each tuple pairs a list box with the setting it should hold. The values are read
                ' when the array is built, just after the Jeans pocket is picked.
                For Each c In {(frm.cmbPktOpen, udtSetting.PktOpen), (frm.cmbPktDepth, udtSetting.PktDepth), (frm.cmbPktBag, udtSetting.BagDepth)}
                    Assert.True(c.Item1.Properties.Items.Count > 0, c.Item1.Name)
                    ' Boxed with CObj, the setting is matched by equality against each item, so an
                    ' item must have the same type and value as the setting.
                    Assert.Contains(CObj(c.Item2), c.Item1.Properties.Items.Cast(Of Object)().ToList())
                    ' The box text must equal the setting's ToString, so a formatting difference
                    ' such as a trailing zero fails.
                    Assert.Equal(c.Item2.ToString(), c.Item1.Text)
                Next
                Dim lHandle As Long
                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                While bOK
                    Dim x0, y0, x1, y1 As Double
                    ' Only layers 147 and 149 are checked, each entity by its own extents. Each
                    ' must be strictly smaller than the front in both width and height.
                    If {147L, 149L}.Contains(frm.CAD1.GetLayer(lHandle)) AndAlso frm.CAD1.GetEntityExtents(lHandle, x0, y0, x1, y1) Then
                        Assert.True(x1 - x0 < dFront(2) - dFront(0) AndAlso y1 - y0 < dFront(3) - dFront(1),
                                    String.Format("layer {0}: {1:F2} by {2:F2}, the front {3:F2} by {4:F2}", frm.CAD1.GetLayer(lHandle), x1 - x0, y1 - y0, dFront(2) - dFront(0), dFront(3) - dFront(1)))
                    End If
                    bOK = frm.CAD1.NextValid(lHandle)
                End While
            Finally
                MensStart.ClickOption(frm.optLPocket0)
                frm.tabAll.SelectedTabPage = frm.XtraTabPage1
                Application.DoEvents()
            End Try
        End Sub

        ''' <summary>
        ''' The Raglan jumpsuit's one-piece sleeve (119) takes its neck points from the raglan bodice: its shoulder dart
        ''' runs down from the neck and ends above the hem, and no sleeve line lies below the underarm seams' hem ends.
        ''' </summary>
        <Fact>
        Public Sub Draft_TheRaglanSleevesDartEndsAboveItsHem()
            MensStart.OpenGarmentForm("frmJumpsuits")
            Dim frm = My.MyProject.Forms.frmJumpsuits
            Try
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Raglan")
                MensStart.ClickOption(frm.lstMainStyles)
                frm.tabAll.SelectedTabPage = frm.tabSleeve
                Application.DoEvents()
                ' Raglan is sleeve style 12.
                Assert.Equal(12, udtStyle.SleeveStyle)
                Dim lstLines As New List(Of Double())
                Dim lHandle As Long
                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                While bOK
                    Dim x0, y0, x1, y1 As Double
                    Dim r, g, b As Long
                    frm.CAD1.GetColorRGB(lHandle, r, g, b)
                    ' Only straight lines on layer 119 in the colSleeve colour are collected, each
                    ' as {x0, y0, x1, y1}.
                    If frm.CAD1.GetLayer(lHandle) = 119 AndAlso frm.CAD1.GetKind(lHandle) = 1 AndAlso Color.FromArgb(CInt(r), CInt(g), CInt(b)).ToArgb() = colSleeve.ToArgb() AndAlso
                       frm.CAD1.GetPoint(lHandle, 0, x0, y0) AndAlso frm.CAD1.GetPoint(lHandle, 1, x1, y1) Then lstLines.Add({x0, y0, x1, y1})
                    bOK = frm.CAD1.NextValid(lHandle)
                End While
                ' the back underarm seam holds the sleeve's leftmost point; its lower end is on the hem
                Dim dLeft = lstLines.OrderBy(Function(l) Math.Min(l(0), l(2))).First()
                ' dHem is the lower end of the leftmost line, found by sorting the lines on their
                ' smaller x.
                Dim dHem As Double = Math.Min(dLeft(1), dLeft(3))
                For Each l In lstLines
                    ' Every collected line's lower end must be at or above the hem, with 0.01 of
                    ' slack.
                    Assert.True(Math.Min(l(1), l(3)) >= dHem - 0.01, String.Format("({0:F2}, {1:F2}) to ({2:F2}, {3:F2}) runs below the hem at {4:F2}", l(0), l(1), l(2), l(3), dHem))
                Next
            Finally
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
                frm.tabAll.SelectedTabPage = frm.tabStyle
                Application.DoEvents()
            End Try
        End Sub

        <Fact>
        Public Sub StyleOptions_ShirtLengthShoulderPlacketLapelShapeAndSleevePlacketRedraft()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                ' the shirt length takes its default length: a knee length front reaches lower
                MensStart.ClickOption(frm.optSheathLength1)
                ' Item 1 of LayerExtents is read as the front's lowest y. A longer shirt must give
                ' a smaller value.
                Dim dShortHem As Double = MensRuleTests.LayerExtents(frm.CAD1, 100)(1)
                MensStart.ClickOption(frm.optSheathLength3)
                Assert.Equal(3, udtStyle.SheathLenOption)
                ' FinLength must equal ShirtKneeLen converted to Double.
                Assert.Equal(CDbl(udtDefault.ShirtKneeLen), udtSetting.FinLength)
                Assert.True(MensRuleTests.LayerExtents(frm.CAD1, 100)(1) < dShortHem)
                Dim iCount As Integer = MensStart.EntityCount(frm.CAD1)
                frm.chkShoulderPlacket.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.ShoulderPlacket)
                ' Ticking the shoulder placket must change the entity count, whether up or down.
                Assert.NotEqual(iCount, MensStart.EntityCount(frm.CAD1))
                ' the lapel shape of a lapel neckline
                frm.lstFNeckStyles.SelectedIndex = frm.lstFNeckStyles.FindStringExact("Lapel")
                MensStart.ClickOption(frm.lstFNeckStyles)
                ' Lapel shape 1 is clicked first, so the count taken before shape 2 comes from a
                ' known shape.
                MensStart.ClickOption(frm.optLapelShape1)
                iCount = MensStart.EntityCount(frm.CAD1)
                MensStart.ClickOption(frm.optLapelShape2)
                Assert.Equal(2, udtStyle.LapelShape)
                Assert.NotEqual(iCount, MensStart.EntityCount(frm.CAD1))
                ' the placket of a cuffed sleeve
                frm.tabAll.SelectedTabPage = frm.tabSleeve
                Application.DoEvents()
                frm.lstSleeveStyles.SelectedIndex = frm.lstSleeveStyles.FindStringExact("Set In")
                MensStart.ClickOption(frm.lstSleeveStyles)
                frm.lstSleeveCuffs.SelectedIndex = frm.lstSleeveCuffs.FindStringExact("Barrel")
                MensStart.ClickOption(frm.lstSleeveCuffs)
                ' Placket 0 gives the baseline, and placket 1 must add entities.
                MensStart.ClickOption(frm.optPlacket0)
                iCount = MensStart.EntityCount(frm.CAD1)
                MensStart.ClickOption(frm.optPlacket1)
                Assert.Equal(1, udtStyle.SleevePlacket)
                Assert.True(MensStart.EntityCount(frm.CAD1) > iCount)
            Finally
                ' Finally unticks the placket, returns to the style tab and clicks the main style
                ' list again. The assertion after the block checks that the placket flag is off.
                frm.chkShoulderPlacket.Checked = False
                frm.tabAll.SelectedTabPage = frm.tabStyle
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
            Assert.False(udtStyle.ShoulderPlacket)
        End Sub

        <Fact>
        Public Sub StyleOptions_JacketBackShapeLapelCollarLiningAndPlacketsRedraft()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                ' a shaped centre back widens the back piece
                MensStart.ClickOption(frm.optCbBack1)
                ' Item 0 of the back's extents is its leftmost x, which the shaped back must move.
                Dim dStraight As Double = MensRuleTests.LayerExtents(frm.CAD1, 104)(0)
                MensStart.ClickOption(frm.optCbBack2)
                Assert.Equal(2, udtStyle.CbBackStyle)
                Assert.NotEqual(dStraight, MensRuleTests.LayerExtents(frm.CAD1, 104)(0))
                Dim iCount As Integer = MensStart.EntityCount(frm.CAD1)
                frm.chkShoulderPlacket.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.ShoulderPlacket)
                Assert.NotEqual(iCount, MensStart.EntityCount(frm.CAD1))
                ' The placket is unticked here as well, so the collar and sleeve checks below run
                ' without it.
                frm.chkShoulderPlacket.Checked = False
                Application.DoEvents()
                ' a lapel neckline's notched collar: its roll, lapel shape and lining
                frm.lstFNeckStyles.SelectedIndex = frm.lstFNeckStyles.FindStringExact("Lapel")
                MensStart.ClickOption(frm.lstFNeckStyles)
                frm.tabAll.SelectedTabPage = frm.tabCollar
                Application.DoEvents()
                frm.lstCollarStyles.SelectedIndex = frm.lstCollarStyles.FindStringExact("Notched")
                MensStart.ClickOption(frm.lstCollarStyles)
                ' Notched is collar style 18.
                Assert.Equal(18, udtStyle.CollarStyle)
                ' Roll type 3 gives the baseline count, and roll type 1 must change it.
                MensStart.ClickOption(frm.optRollType3)
                iCount = MensStart.EntityCount(frm.CAD1)
                MensStart.ClickOption(frm.optRollType1)
                Assert.Equal(1, udtStyle.CollarRollType)
                Assert.NotEqual(iCount, MensStart.EntityCount(frm.CAD1))
                MensStart.ClickOption(frm.optLapelShape1)
                iCount = MensStart.EntityCount(frm.CAD1)
                MensStart.ClickOption(frm.optLapelShape2)
                Assert.Equal(2, udtStyle.LapelShape)
                Assert.NotEqual(iCount, MensStart.EntityCount(frm.CAD1))
                MensStart.ClickOption(frm.optLining1)
                iCount = MensStart.EntityCount(frm.CAD1)
                ' Lining 2 must add entities over lining 1.
                MensStart.ClickOption(frm.optLining2)
                Assert.Equal(2, udtStyle.Lining)
                Assert.True(MensStart.EntityCount(frm.CAD1) > iCount)
                ' the placket of a cuffed sleeve
                frm.tabAll.SelectedTabPage = frm.tabSleeve
                Application.DoEvents()
                frm.lstSleeveStyles.SelectedIndex = frm.lstSleeveStyles.FindStringExact("Set In")
                MensStart.ClickOption(frm.lstSleeveStyles)
                frm.lstSleeveCuffs.SelectedIndex = frm.lstSleeveCuffs.FindStringExact("Barrel")
                MensStart.ClickOption(frm.lstSleeveCuffs)
                MensStart.ClickOption(frm.optPlacket0)
                iCount = MensStart.EntityCount(frm.CAD1)
                MensStart.ClickOption(frm.optPlacket2)
                Assert.Equal(2, udtStyle.SleevePlacket)
                Assert.True(MensStart.EntityCount(frm.CAD1) > iCount)
            Finally
                frm.chkShoulderPlacket.Checked = False
                frm.tabAll.SelectedTabPage = frm.tabStyle
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
            ' Picking the style tab last must leave component flag 1.
            Assert.Equal(1, giComponentFlag)
        End Sub

        <Fact>
        Public Sub StyleOptions_JumpsuitCrotchCutGussetShoulderPlacketAndLeotardLegRedraft()
            MensStart.OpenGarmentForm("frmJumpsuits")
            Dim frm = My.MyProject.Forms.frmJumpsuits
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                ' the crotch cut shapes the pant front's crotch
                MensStart.ClickOption(frm.optPantCut1)
                ' Item 2 of the front's extents, its rightmost x, is compared between crotch cuts
                ' 1 and 3.
                Dim dSlack As Double = MensRuleTests.LayerExtents(frm.CAD1, 100)(2)
                MensStart.ClickOption(frm.optPantCut3)
                Assert.Equal(3, udtStyle.CrotchCut)
                Assert.NotEqual(dSlack, MensRuleTests.LayerExtents(frm.CAD1, 100)(2))
                Dim iCount As Integer = MensStart.EntityCount(frm.CAD1)
                frm.chkPantGusset.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.PantGusset)
                Assert.True(MensStart.EntityCount(frm.CAD1) > iCount)
                ' The gusset is unticked and the count taken again before the placket, so each
                ' change is measured on its own.
                frm.chkPantGusset.Checked = False
                Application.DoEvents()
                iCount = MensStart.EntityCount(frm.CAD1)
                frm.chkShoulderPlacket.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.ShoulderPlacket)
                Assert.NotEqual(iCount, MensStart.EntityCount(frm.CAD1))
                frm.chkShoulderPlacket.Checked = False
                Application.DoEvents()
                ' the leotard's leg cut
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Leotard")
                MensStart.ClickOption(frm.lstMainStyles)
                MensStart.ClickOption(frm.optLeotardLegCut1)
                ' The whole extents array is kept for the leotard. Assert.NotEqual compares the
                ' two arrays item by item, so any moved edge passes.
                Dim dHipCut As Double() = MensRuleTests.LayerExtents(frm.CAD1, 100)
                MensStart.ClickOption(frm.optLeotardLegCut4)
                Assert.Equal(4, udtStyle.LeotardLegStyle)
                Assert.NotEqual(dHipCut, MensRuleTests.LayerExtents(frm.CAD1, 100))
            Finally
                frm.chkPantGusset.Checked = False
                frm.chkShoulderPlacket.Checked = False
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
            Assert.False(udtStyle.PantGusset)
        End Sub

        <Fact>
        Public Sub Draft_AShirtsNotchedCollarIsDraftedWithItsFacings()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            ' a shirt has no lining buttons: its reset leaves the facings only
            Assert.Equal(1, udtStyle.Lining)
            Assert.Equal("Facings Only", udtStyleText.Lining)
            Try
                frm.lstFNeckStyles.SelectedIndex = frm.lstFNeckStyles.FindStringExact("Lapel")
                MensStart.ClickOption(frm.lstFNeckStyles)
                frm.tabAll.SelectedTabPage = frm.tabCollar
                Application.DoEvents()
                frm.lstCollarStyles.SelectedIndex = frm.lstCollarStyles.FindStringExact("Notched")
                MensStart.ClickOption(frm.lstCollarStyles)
                Assert.Equal(18, udtStyle.CollarStyle)
                ' the front neckline facing, the upper collar and the back neckline facing
                Assert.True(frm.CAD1.GetLayerHasData(129))
                Assert.True(frm.CAD1.GetLayerHasData(116))
                Assert.True(frm.CAD1.GetLayerHasData(139))
                frm.lstCollarStyles.SelectedIndex = frm.lstCollarStyles.FindStringExact("Revere")
                MensStart.ClickOption(frm.lstCollarStyles)
                Assert.Equal(19, udtStyle.CollarStyle)
                ' Layer 129 must stay drawn when the Revere collar (style 19) replaces the Notched
                ' one.
                Assert.True(frm.CAD1.GetLayerHasData(129))
            Finally
                frm.tabAll.SelectedTabPage = frm.tabStyle
                Application.DoEvents()
                ' The Finally block puts the Jewel neckline back for the tests run after this one.
                frm.lstFNeckStyles.SelectedIndex = frm.lstFNeckStyles.FindStringExact("Jewel")
                MensStart.ClickOption(frm.lstFNeckStyles)
            End Try
        End Sub

        ''' <summary>
        ''' Opens the Shirts or the Jackets screen on its Classic style and its collar tab, as the user does: its collar
        ''' list, band box, tabs and pattern pane.
        ''' </summary>
        Private Shared Function OpenCollarTab(sForm As String) As (Collars As DevExpress.XtraEditors.ImageListBoxControl,
                Band As DevExpress.XtraEditors.CheckEdit, Tabs As DevExpress.XtraTab.XtraTabControl, StyleTab As DevExpress.XtraTab.XtraTabPage,
                Cad As CADEngine.NET.CADControl)
            ' The shirts and jackets forms are separate classes with like-named controls, so each
            ' branch fills the same tuple from its own form.
            MensStart.OpenGarmentForm(sForm)
            Dim lstStyles As DevExpress.XtraEditors.ImageListBoxControl, tabCollar As DevExpress.XtraTab.XtraTabPage
            Dim r As (DevExpress.XtraEditors.ImageListBoxControl, DevExpress.XtraEditors.CheckEdit, DevExpress.XtraTab.XtraTabControl,
                      DevExpress.XtraTab.XtraTabPage, CADEngine.NET.CADControl)
            If sForm = "frmShirts" Then
                With My.MyProject.Forms.frmShirts
                    lstStyles = .lstMainStyles : tabCollar = .tabCollar
                    r = (.lstCollarStyles, .chkCollarBand, .tabAll, .tabStyle, .CAD1)
                End With
            Else
                With My.MyProject.Forms.frmJackets
                    lstStyles = .lstMainStyles : tabCollar = .tabCollar
                    r = (.lstCollarStyles, .chkCollarBand, .tabAll, .tabStyle, .CAD1)
                End With
            End If
            ' Classic is picked and the collar tab shown before returning, so every caller starts
            ' on that tab with the Classic style.
            lstStyles.SelectedIndex = lstStyles.FindStringExact("Classic")
            MensStart.ClickOption(lstStyles)
            ' Item3 is the tab control. The collar page stays out of the tuple because callers
            ' only need the style page to go back.
            r.Item3.SelectedTabPage = tabCollar
            Application.DoEvents()
            Return r
        End Function

        ''' <summary>Picks a collar from the collar tab's list as the user does.</summary>
        Private Shared Sub PickCollar(lst As DevExpress.XtraEditors.ImageListBoxControl, sCollar As String)
            lst.SelectedIndex = lst.FindStringExact(sCollar)
            ' A collar missing from the list fails here with its name, before ClickOption runs
            ' with no selection.
            Assert.True(lst.SelectedIndex >= 0, sCollar)
            MensStart.ClickOption(lst)
        End Sub

        ''' <summary>
        ''' The Dress Shirt collar, on the Shirts and the Jackets screens, drafts its collar (116) and its stand (117)
        ''' with the band box checked for it, and the screen goes on (the box's handler ran again each time the collar
        ''' routine unchecked and checked it, until the stack overflowed); a band the user ticks on the Convertible
        ''' collar stays ticked and drafts the stand.
        ''' </summary>
        <Fact>
        Public Sub Draft_TheDressShirtCollarDraftsItsStandAndABandTickedIsKept()
            ' The same checks run on both screens through OpenCollarTab's tuple.
            For Each sForm In {"frmShirts", "frmJackets"}
                Dim c = OpenCollarTab(sForm)
                Try
                    PickCollar(c.Collars, "Dress Shirt")
                    ' Dress Shirt is collar style 26. It must set both the band box and
                    ' udtStyle.CollarBand and draw layers 116 and 117.
                    Assert.Equal(26, udtStyle.CollarStyle)
                    Assert.True(c.Band.Checked AndAlso udtStyle.CollarBand, sForm)
                    Assert.True(c.Cad.GetLayerHasData(116) AndAlso c.Cad.GetLayerHasData(117), sForm)
                    PickCollar(c.Collars, "Convertible")
                    ' The Convertible collar clears the band: the box, the flag and layer 117 must
                    ' all be off.
                    Assert.False(c.Band.Checked OrElse udtStyle.CollarBand OrElse c.Cad.GetLayerHasData(117), sForm)
                    ' Ticking the box directly and then calling DoEvents must keep it ticked and
                    ' draw layer 117.
                    c.Band.Checked = True
                    Application.DoEvents()
                    Assert.True(c.Band.Checked AndAlso udtStyle.CollarBand, sForm)
                    Assert.True(c.Cad.GetLayerHasData(116) AndAlso c.Cad.GetLayerHasData(117), sForm)
                    ' and through a collar style-line button
                    MensStart.ClickOption(If(sForm = "frmShirts", My.MyProject.Forms.frmShirts.optCollarLine1, My.MyProject.Forms.frmJackets.optCollarLine1))
                    ' Clicking a collar style-line button redrafts, and the band tick, the flag
                    ' and layer 117 must all survive it.
                    Assert.True(c.Band.Checked AndAlso udtStyle.CollarBand AndAlso c.Cad.GetLayerHasData(117), sForm & " style line")
                Finally
                    ' No Collar and the style tab are restored in Finally for each form, before
                    ' the next form's pass.
                    PickCollar(c.Collars, "No Collar")
                    c.Tabs.SelectedTabPage = c.StyleTab
                    Application.DoEvents()
                End Try
            Next
        End Sub

        ''' <summary>
        ''' The Stand/Fall collar (116) on the Shirts and the Jackets screens is closed: its centre back runs across the
        ''' stand and the fall, and with the back's No Closure it is the fold, with no placket extension past it.
        ''' </summary>
        <Fact>
        Public Sub Draft_TheStandFallCollarIsClosedOnItsCentreBackFold()
            For Each sForm In {"frmShirts", "frmJackets"}
                Dim c = OpenCollarTab(sForm)
                Try
                    ' Stand/Fall is collar style 21, and the back closure must be 0.
                    PickCollar(c.Collars, "Stand/Fall")
                    Assert.Equal(21, udtStyle.CollarStyle)
                    Assert.Equal(0, udtStyle.BClosure)
                    ' PieceAssert checks layer 116 as closed pieces and its colSeams outline as
                    ' closed. The label names the form in any failure.
                    PieceAssert.AssertClosedPieces(c.Cad, sForm & " Stand/Fall", 116)
                    PieceAssert.AssertClosedOutline(c.Cad, sForm & " Stand/Fall", 116, colSeams)
                    ' the centre back (x 0) runs from the stand's edge (-CollarWidth) to the fall's (CollarWidth), and nothing
                    ' lies past it
                    Dim bCB As Boolean = False
                    Dim lHandle As Long
                    Dim bOK As Boolean = c.Cad.FirstValid(lHandle)
                    While bOK
                        Dim x0, y0, x1, y1 As Double
                        If c.Cad.GetLayer(lHandle) = 116 AndAlso c.Cad.GetKind(lHandle) = 1 AndAlso c.Cad.GetEntityExtents(lHandle, x0, y0, x1, y1) AndAlso
                           Math.Abs(x0) < 0.01 AndAlso Math.Abs(x1) < 0.01 Then
                            ' bCB turns True once an upright line at x 0 reaches from -CollarWidth
                            ' to +CollarWidth within 0.01. Example: a CollarWidth of 1.5 needs y0
                            ' ≤ -1.49 and y1 ≥ 1.49.
                            bCB = bCB OrElse (y0 <= 0.01 - udtSetting.CollarWidth AndAlso y1 >= udtSetting.CollarWidth - 0.01)
                        End If
                        bOK = c.Cad.NextValid(lHandle)
                    End While
                    Assert.True(bCB, sForm & ": no centre back across the stand and the fall")
                    ' The layer's leftmost x must be 0 within 0.01.
                    Assert.InRange(MensRuleTests.LayerExtents(c.Cad, 116)(0), -0.01, 0.01)
                Finally
                    PickCollar(c.Collars, "No Collar")
                    c.Tabs.SelectedTabPage = c.StyleTab
                    Application.DoEvents()
                End Try
            Next
        End Sub

        <Fact>
        Public Sub Draft_AClassicJumpsuitHasEveryEntityWithinTheDraft()
            MensStart.OpenGarmentForm("frmJumpsuits")
            Dim frm = My.MyProject.Forms.frmJumpsuits
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            Assert.Equal("Classic", udtStyleText.UStyle)
            Dim lHandle As Long
            Dim iCount As Integer = 0
            Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                ' Every entity must report its extents, each coordinate must lie within ±200, and
                ' the extents must come as minimum then maximum.
                Assert.True(frm.CAD1.GetEntityExtents(lHandle, x0, y0, x1, y1))
                For Each d In {x0, y0, x1, y1}
                    Assert.InRange(d, -200.0, 200.0)
                Next
                Assert.True(x0 <= x1 AndAlso y0 <= y1)
                iCount += 1
                bOK = frm.CAD1.NextValid(lHandle)
            End While
            ' The loop must have met at least one entity, so an empty drawing fails.
            Assert.True(iCount > 0)
        End Sub

        <Fact>
        Public Sub Draft_TheJumpsuitsPantsGoOnFromItsBodiceWithoutAGap()
            MensStart.OpenGarmentForm("frmJumpsuits")
            Dim frm = My.MyProject.Forms.frmJumpsuits
            ' the Dolman and Kimono bodices run down their centre front and back to the pants as the Classic does (the
            ' Kimono's, 005's, ended at the waist while the jumpsuit kept the reset's Waist Length)
            Try
                For Each sStyle In {"Classic", "Dolman", "Kimono"}
                    frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact(sStyle)
                    MensStart.ClickOption(frm.lstMainStyles)
                    Assert.Equal(sStyle, udtStyleText.UStyle)
                    ' on the front (100) and back (104), at and below the waist (0), each end of an arc or of a straight seam
                    ' that lies on the line of a straight centre or side seam meets another line there, and every arc is drawn
                    For Each iLayer In {100, 104}
                        ' segs holds each line or arc as {x0, y0, x1, y1, kind}. For an arc, point
                        ' 2 is read as its far end.
                        Dim segs As New List(Of Double())
                        Dim lHandle As Long
                        Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                        While bOK
                            Dim k As Integer = CInt(frm.CAD1.GetKind(lHandle))
                            Dim x0, y0, x1, y1 As Double
                            If frm.CAD1.GetLayer(lHandle) = iLayer AndAlso (k = 1 OrElse k = 8) AndAlso frm.CAD1.GetPoint(lHandle, 0, x0, y0) AndAlso
                               frm.CAD1.GetPoint(lHandle, If(k = 1, 1, 2), x1, y1) Then
                                segs.Add({x0, y0, x1, y1, k})
                                ' an arc through three points in a line (the unfitted side as an arc) draws nothing
                                Dim ex0, ey0, ex1, ey1 As Double
                                ' An arc whose extents span 0.01 or less in either direction
                                ' counts as flat.
                                If k = 8 AndAlso frm.CAD1.GetEntityExtents(lHandle, ex0, ey0, ex1, ey1) Then Assert.True(ex1 - ex0 > 0.01 AndAlso ey1 - ey0 > 0.01, sStyle & " " & iLayer & ": flat arc")
                            End If
                            bOK = frm.CAD1.NextValid(lHandle)
                        End While
                        ' near is True when either end of o lies within 0.05 of (x, y) in both x
                        ' and y.
                        Dim near = Function(o As Double(), x As Double, y As Double) (Math.Abs(o(0) - x) < 0.05 AndAlso Math.Abs(o(1) - y) < 0.05) OrElse
                                                                                     (Math.Abs(o(2) - x) < 0.05 AndAlso Math.Abs(o(3) - y) < 0.05)
                        ' Upright straight lines are those whose x agrees within 0.01 and whose
                        ' rise is above 0.1.
                        Dim vertical = segs.Where(Function(o) o(4) = 1 AndAlso Math.Abs(o(2) - o(0)) < 0.01 AndAlso Math.Abs(o(3) - o(1)) > 0.1).ToList()
                        ' Ends are checked for upright lines at least 1 long and for every arc.
                        ' Shorter upright lines still count as lines an end may lie on, but their
                        ' own ends are not checked.
                        For Each s In vertical.Where(Function(o) Math.Abs(o(3) - o(1)) >= 1).Concat(segs.Where(Function(o) o(4) = 8))
                            For Each e In {0, 2}
                                Dim x As Double = s(e), y As Double = s(e + 1)
                                ' Only ends at or below the waist (y < 0.01) that share an x with
                                ' another upright line are checked. IsNot compares array
                                ' references, so a segment never matches itself.
                                If y < 0.01 AndAlso vertical.Any(Function(v) v IsNot s AndAlso Math.Abs(v(0) - x) < 0.05) Then
                                    ' Such an end must have another segment's end near it.
                                    ' Otherwise the message gives the style, the layer and the
                                    ' end's rounded position.
                                    Assert.True(segs.Any(Function(o) o IsNot s AndAlso near(o, x, y)), sStyle & " " & iLayer & ": " & Math.Round(x, 2) & "," & Math.Round(y, 2))
                                End If
                            Next
                        Next
                    Next
                Next
            Finally
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

        <Fact>
        Public Sub Summaries_ThePantsClosureIsTheOneItsScreenShows()
            MensStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            ' Single fails the test unless exactly one of these seven closure buttons is checked.
            ' Its caption is the text the style and the summary must show.
            Dim shown = {frm.optClosure0, frm.optClosure3, frm.optClosure6, frm.optClosure7, frm.optClosure8, frm.optClosure9, frm.optClosure13}.Single(Function(o) o.Checked)
            Assert.Equal(shown.Text, udtStyleText.LClosure)
            frm.tabPatterns.SelectedTabPage = frm.tabSummary
            Application.DoEvents()
            ' The summary puts the closure text on the line after its label.
            Assert.Contains("Closure:" & vbCrLf & shown.Text, frm.rtfSummary.Text)
            frm.tabPatterns.SelectedTabPage = frm.tabPatt
        End Sub

        <Fact>
        Public Sub Summaries_ThePantsTableOfAStyleWithoutAClosureBeginsWithItsFirstRow()
            MensStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            ' The current lower style is kept so the Finally block can return to it.
            Dim sStyle As String = udtStyleText.LStyle
            Try
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Tights")
                MensStart.ClickOption(frm.lstMainStyles)
                Assert.Equal("Tights", udtStyleText.LStyle)
                frm.tabPatterns.SelectedTabPage = frm.tabSummary
                Application.DoEvents()
                Dim doc = frm.rtfSummary.Document
                ' First takes the first table whose text contains Pant Length:, failing if there
                ' is none. That table's top-left cell must be the label itself, not an empty
                ' closure row.
                Dim tbl = Enumerable.First(doc.Tables, Function(t) doc.GetText(t.Range).Contains("Pant Length:"))
                Assert.Equal("Pant Length:", doc.GetText(tbl(0, 0).ContentRange).Trim())
            Finally
                frm.tabPatterns.SelectedTabPage = frm.tabPatt
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact(sStyle)
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

        ''' <summary>Entities of a layer crossing the level a quarter up from its lowest line: a drawn leg's side seam
        ''' and inseam cross it besides the grainline.</summary>
        Private Shared Function LegSeams(cad As CADEngine.NET.CADControl, lLayer As Long) As Integer
            ' LayerExtents items 1 and 3 are read as the layer's bottom and top. Example: a layer
            ' from -40 to 0 puts the level at -30.
            Dim e As Double() = MensRuleTests.LayerExtents(cad, lLayer)
            Dim dLevel As Double = e(1) + (e(3) - e(1)) / 4
            Dim iCount As Integer = 0
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                ' Counts entities whose extents strictly straddle the level. An entity that ends
                ' exactly on the level is not counted.
                If cad.GetLayer(lHandle) = lLayer AndAlso cad.GetEntityExtents(lHandle, x0, y0, x1, y1) AndAlso y0 < dLevel AndAlso y1 > dLevel Then iCount += 1
                bOK = cad.NextValid(lHandle)
            End While
            Return iCount
        End Function

        <Fact>
        Public Sub StyleOptions_EachPantsAndJumpsuitLegCutDrawsBothLegs()
            ' the pants' front and back legs (slacks layers 108 and 112) and the jumpsuit's (front and back pieces 100 and 104),
            ' first as the Classic style opens (Slim Cut), then for each leg cut
            For Each sForm In {"frmPants", "frmJumpsuits"}
                MensStart.OpenGarmentForm(sForm)
                Dim bPants As Boolean = sForm = "frmPants"
                Dim frm As Form = If(bPants, CType(My.MyProject.Forms.frmPants, Form), My.MyProject.Forms.frmJumpsuits)
                Dim lst = CType(frm.Controls.Find("lstMainStyles", True)(0), DevExpress.XtraEditors.ImageListBoxControl)
                Dim cad = CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl)
                ' Finds optLegCut1 through optLegCut5 by name. A missing button fails with an
                ' index error.
                Dim opts As Control() = Enumerable.Range(1, 5).Select(Function(i) frm.Controls.Find("optLegCut" & i, True)(0)).ToArray()
                lst.SelectedIndex = lst.FindStringExact("Classic")
                MensStart.ClickOption(lst)
                ' Classic must open on Slim Cut.
                Assert.Equal("Slim Cut", udtStyleText.PantLegStyle)
                Try
                    ' The first pass, with Nothing, checks the draft as the style opens. Each
                    ' later pass clicks one leg cut.
                    For Each opt As Control In {Nothing}.Concat(opts)
                        If opt IsNot Nothing Then MensStart.ClickOption(opt)
                        For Each iLayer In If(bPants, {108, 112}, {100, 104})
                            ' Each leg layer must have three or more entities crossing its quarter
                            ' level. The message names the form, the leg cut and the layer.
                            Assert.True(LegSeams(cad, iLayer) >= 3, sForm & " " & udtStyleText.PantLegStyle & " layer " & iLayer)
                        Next
                    Next
                Finally
                    ' opts(0), the first leg cut, is clicked back before the next form's pass.
                    MensStart.ClickOption(opts(0))
                End Try
            Next
        End Sub

        ''' <summary>Every entity's extents in drawing order: two drafts are alike when these are.</summary>
        Private Shared Function DraftExtents(cad As CADEngine.NET.CADControl) As List(Of String)
            Dim r As New List(Of String)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                ' The result of GetEntityExtents is not checked. Each entity's four numbers are
                ' rounded to 4 places and written in the invariant culture, so the strings do not
                ' depend on the machine's decimal separator.
                cad.GetEntityExtents(lHandle, x0, y0, x1, y1)
                r.Add(String.Join(" ", {x0, y0, x1, y1}.Select(Function(d) Math.Round(d, 4).ToString(Globalization.CultureInfo.InvariantCulture))))
                bOK = cad.NextValid(lHandle)
            End While
            ' Assert.Equal compares two such lists item by item in order, so the same entities
            ' drawn in another order count as a different draft.
            Return r
        End Function

        <Fact>
        Public Sub StyleOptions_AJacketsResetShawlAndLapelDraftAsTheRollAndTraditionalButtons()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            ' The style is only selected here. It is clicked inside Try, and clicked again later
            ' to reset the collar options.
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            Try
                ' a style picked resets the collar options: the shawl neckline takes the standard shawl, rolled as the Roll button rolls it
                MensStart.ClickOption(frm.lstMainStyles)
                frm.lstFNeckStyles.SelectedIndex = frm.lstFNeckStyles.FindStringExact("Shawl")
                MensStart.ClickOption(frm.lstFNeckStyles)
                ' reset is the draft taken right after the style reset and the Shawl pick. Roll
                ' type 1 must change it, and roll type 3 must bring it back exactly.
                Dim reset As List(Of String) = DraftExtents(frm.CAD1)
                MensStart.ClickOption(frm.optRollType1)
                Assert.NotEqual(reset, DraftExtents(frm.CAD1))
                MensStart.ClickOption(frm.optRollType3)
                Assert.Equal(reset, DraftExtents(frm.CAD1))
                ' the lapel neckline takes the Traditional lapel of the Straight shape
                MensStart.ClickOption(frm.lstMainStyles)
                frm.lstFNeckStyles.SelectedIndex = frm.lstFNeckStyles.FindStringExact("Lapel")
                MensStart.ClickOption(frm.lstFNeckStyles)
                reset = DraftExtents(frm.CAD1)
                ' Lapel 2 with shape 2 must differ from the reset draft, and lapel 1 with shape 1
                ' must match it.
                MensStart.ClickOption(frm.optLapel2)
                MensStart.ClickOption(frm.optLapelShape2)
                Assert.NotEqual(reset, DraftExtents(frm.CAD1))
                MensStart.ClickOption(frm.optLapel1)
                MensStart.ClickOption(frm.optLapelShape1)
                Assert.Equal(reset, DraftExtents(frm.CAD1))
            Finally
                frm.lstFNeckStyles.SelectedIndex = frm.lstFNeckStyles.FindStringExact("Jewel")
                MensStart.ClickOption(frm.lstFNeckStyles)
            End Try
        End Sub

        <Fact>
        Public Sub StyleOptions_PantsCrotchCutAndGussetRedraft()
            MensStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                MensStart.ClickOption(frm.optPantCut1)
                ' Item 0 of the back slacks layer (112) is its leftmost x, which crotch cut 3 must
                ' move.
                Dim dSlack As Double = MensRuleTests.LayerExtents(frm.CAD1, 112)(0)
                MensStart.ClickOption(frm.optPantCut3)
                Assert.Equal(3, udtStyle.CrotchCut)
                Assert.NotEqual(dSlack, MensRuleTests.LayerExtents(frm.CAD1, 112)(0))
                Dim iCount As Integer = MensStart.EntityCount(frm.CAD1)
                frm.chkPantGusset.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.PantGusset)
                Assert.True(MensStart.EntityCount(frm.CAD1) > iCount)
            Finally
                frm.chkPantGusset.Checked = False
                ' Finally unticks the gusset and clicks crotch cut 1, which the two assertions
                ' after the block check.
                MensStart.ClickOption(frm.optPantCut1)
            End Try
            Assert.False(udtStyle.PantGusset)
            Assert.Equal(1, udtStyle.CrotchCut)
        End Sub

        ''' <summary>
        ''' The Peplum jacket's Split and Waistband buttons draft their peplum: the belted Split back peplum (132) slants, the
        ''' Waistband takes a band (135) for the two peplum pieces (131, 132) and the belt away.
        ''' </summary>
        <Fact>
        Public Sub StyleOptions_APeplumJacketsSplitAndWaistbandButtonsRedraft()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Peplum")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                ' Keeps the back peplum's extents as drafted before the belt and the Split.
                Dim dStraight As Double() = MensRuleTests.LayerExtents(frm.CAD1, 132)
                ' The belted back box is ticked with no DoEvents, and the Split click follows.
                frm.chkBeltBack.Checked = True
                MensStart.ClickOption(frm.optPeplum2)
                Assert.Equal("Split", udtStyleText.PeplumStyle)
                Assert.NotEqual(dStraight, MensRuleTests.LayerExtents(frm.CAD1, 132))
                MensStart.ClickOption(frm.optPeplum3)
                Assert.Equal(3, udtStyle.PeplumStyle)
                Assert.True(frm.CAD1.GetLayerHasData(135))
                ' The Waistband draft must draw layer 135, leave layer 132 empty and clear the
                ' belted back flag.
                Assert.False(frm.CAD1.GetLayerHasData(132))
                Assert.False(udtStyle.BeltedBack)
            Finally
                MensStart.ClickOption(frm.optPeplum1)
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

        ''' <summary>
        ''' A jacket's lining (Lining and Facings) draws its back neckline without lowering the chart's centre back
        ''' length: the measurement stays and the back bodice drafts as before.
        ''' </summary>
        <Fact>
        Public Sub Draft_AJacketsLiningLeavesTheChartsCentreBackLength()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
            MensStart.ClickOption(frm.lstMainStyles)
            ' Cb and the back's extents are taken before the lining. After Finally returns to
            ' lining 1, the back must match them exactly.
            Dim dCb As Double = udtMeas.Cb
            Dim dBack As Double() = MensRuleTests.LayerExtents(frm.CAD1, 104)
            Try
                frm.tabAll.SelectedTabPage = frm.tabCollar
                Application.DoEvents()
                MensStart.ClickOption(frm.optLining2)
                ' Layer 178 must be drawn with lining 2.
                Assert.True(frm.CAD1.GetLayerHasData(178))
                Assert.Equal(dCb, udtMeas.Cb)
            Finally
                MensStart.ClickOption(frm.optLining1)
                frm.tabAll.SelectedTabPage = frm.tabStyle
                Application.DoEvents()
            End Try
            Assert.Equal(dBack, MensRuleTests.LayerExtents(frm.CAD1, 104))
        End Sub

        ''' <summary>
        ''' On a fresh start (no chest drafted yet) the Shirts screen opens with its torso dart position lists filled (up to half
        ''' the front chest it drafts), holding the positions it shows.
        ''' </summary>
        <Fact>
        Public Sub StyleOptions_TheShirtsDartPositionListsHoldTheirPositionsWhenTheScreenOpens()
            ' Zeroing gdFrontChest makes the screen open as if no chest had been drafted yet.
            gdFrontChest = 0
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            For Each c In {(frm.cmbFTorsoDartPosition, udtSetting.FTorsoDartPosition), (frm.cmbBTorsoDartPosition, udtSetting.BTorsoDartPosition)}
                ' Each list must hold the position its setting has, matched as boxed values.
                Assert.Contains(CObj(c.Item2), c.Item1.Properties.Items.Cast(Of Object)().ToList())
            Next
        End Sub

        ''' <summary>
        ''' A shirt picked after the Classic Vest (drafted to the waist) takes its own length back: the Dolman shows its length
        ''' and drafts its front (100) down to its hem as it does before the vest.
        ''' </summary>
        <Fact>
        Public Sub StyleOptions_AShirtPickedAfterTheVestTakesItsOwnLengthBack()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            Try
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Dolman")
                MensStart.ClickOption(frm.lstMainStyles)
                ' The Dolman's length text and front hem are kept, to be compared after the vest
                ' is picked and the Dolman is picked again.
                Dim sLength As String = frm.cmbLength.Text
                Dim dHem As Double = MensRuleTests.LayerExtents(frm.CAD1, 100)(1)
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic Vest")
                MensStart.ClickOption(frm.lstMainStyles)
                Assert.NotEqual(sLength, frm.cmbLength.Text)
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Dolman")
                MensStart.ClickOption(frm.lstMainStyles)
                Assert.Equal(sLength, frm.cmbLength.Text)
                ' The hem comparison is exact, so the Dolman must redraft to the same lowest y.
                Assert.Equal(dHem, MensRuleTests.LayerExtents(frm.CAD1, 100)(1))
            Finally
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

        ''' <summary>
        ''' The Blazer's front hem (on the front, 100) runs to centre front (0) with the Straight hem, and with the Round Front
        ''' stops 3 short of it, where the closure's rounded corner begins.
        ''' </summary>
        <Fact>
        Public Sub StyleOptions_TheBlazersStraightHemRunsToCentreFrontAndItsRoundFrontStopsAtTheCorner()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Blazer")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                ' Each tuple pairs a hem button with the x where the hem must end: 0 for Straight
                ' and -3 for Round Front.
                For Each h In {(frm.optHemShape1, 0.0), (frm.optHemShape4, -3.0)}
                    MensStart.ClickOption(h.Item1)
                    ' the centre front end of the hem: the level lines longer than the front extension at the finished length
                    Dim dEnd As Double = Double.MinValue
                    Dim lHandle As Long
                    Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                    While bOK
                        Dim x0, y0, x1, y1 As Double
                        ' Keeps level lines on the front at y = -FinLength within 0.01 that are
                        ' longer than 1, and dEnd takes the furthest right end among them.
                        ' Example: a FinLength of 30 looks at y -30.
                        If frm.CAD1.GetLayer(lHandle) = 100 AndAlso frm.CAD1.GetKind(lHandle) = 1 AndAlso frm.CAD1.GetEntityExtents(lHandle, x0, y0, x1, y1) AndAlso
                           Math.Abs(y0 + udtSetting.FinLength) < 0.01 AndAlso Math.Abs(y1 + udtSetting.FinLength) < 0.01 AndAlso x1 - x0 > 1 Then dEnd = Math.Max(dEnd, x1)
                        bOK = frm.CAD1.NextValid(lHandle)
                    End While
                    ' The third argument is a precision in decimal places, so an end at -3.0004
                    ' passes for -3.
                    Assert.Equal(h.Item2, dEnd, 3)
                Next
            Finally
                MensStart.ClickOption(frm.optHemShape1)
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

        ''' <summary>
        ''' The Bolero's back (104): its centre back runs from the waist up to the chart's centre back length less the back
        ''' neck depth, where the other backs' necklines meet centre back, the depth taken off once.
        ''' </summary>
        <Fact>
        Public Sub Draft_TheBolerosBackNecklineMeetsCentreBackOneNeckDepthDown()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Bolero")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                Assert.Equal("Bolero", udtStyleText.UStyle)
                Assert.NotEqual(0.0, udtSetting.BNeckDepth)
                ' the centre back: the leftmost upright line of the back's own colour
                Dim dX As Double = Double.MaxValue, dLength As Double = 0
                Dim lHandle As Long
                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                While bOK
                    Dim x0, y0, x1, y1 As Double
                    Dim r, g, b As Long
                    frm.CAD1.GetColorRGB(lHandle, r, g, b)
                    ' An upright line in the colUBack colour, longer than 1, replaces the
                    ' candidate only when it lies more than 0.001 to the left. The leftmost such
                    ' line is taken and its length kept.
                    If frm.CAD1.GetLayer(lHandle) = 104 AndAlso frm.CAD1.GetKind(lHandle) = 1 AndAlso Color.FromArgb(CInt(r), CInt(g), CInt(b)).ToArgb() = colUBack.ToArgb() AndAlso
                       frm.CAD1.GetEntityExtents(lHandle, x0, y0, x1, y1) AndAlso x1 - x0 < 0.001 AndAlso y1 - y0 > 1 AndAlso x0 < dX - 0.001 Then
                        dX = x0
                        dLength = y1 - y0
                    End If
                    bOK = frm.CAD1.NextValid(lHandle)
                End While
                ' Example: a Cb of 18 with a BNeckDepth of 1 expects a centre back 17 long,
                ' checked to 3 places.
                Assert.Equal(udtMeas.Cb - udtSetting.BNeckDepth, dLength, 3)
            Finally
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

        ''' <summary>
        ''' The Shoulder Gore jumpsuit's side front (102) and side back (105) go on from the top to the pants at the waist (0),
        ''' the Classic's and the Dolman's: each end there of a piece or allowance line meets another line of its colour, as the
        ''' No Darts jumpsuit's do.
        ''' </summary>
        <Theory>
        <InlineData("Classic")>
        <InlineData("Dolman")>
        Public Sub Draft_TheShoulderGoreJumpsuitsSidePanelsMeetAtTheWaist(sStyle As String)
            MensStart.OpenGarmentForm("frmJumpsuits")
            Dim frm = My.MyProject.Forms.frmJumpsuits
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact(sStyle)
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                ' Front darts 1 with back darts 5 give the side panels checked on uSFront and
                ' uSBack.
                MensStart.ClickOption(frm.optFDarts1)
                MensStart.ClickOption(frm.optBDarts5)
                For Each iLayer In {uSFront, uSBack}
                    Dim ends As New List(Of Double())
                    Dim lHandle As Long
                    Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                    While bOK
                        Dim k As Integer = CInt(frm.CAD1.GetKind(lHandle))
                        Dim x0, y0, x1, y1 As Double
                        Dim r, g, b As Long
                        frm.CAD1.GetColorRGB(lHandle, r, g, b)
                        ' Black lines (r + g + b of 0) are left out. Each line or arc adds both
                        ' its ends as {x, y, r, g}, so colours are matched on red and green only.
                        If frm.CAD1.GetLayer(lHandle) = iLayer AndAlso (k = 1 OrElse k = 8) AndAlso r + g + b > 0 AndAlso frm.CAD1.GetPoint(lHandle, 0, x0, y0) AndAlso
                           frm.CAD1.GetPoint(lHandle, If(k = 1, 1, 2), x1, y1) Then ends.AddRange({New Double() {x0, y0, r, g}, New Double() {x1, y1, r, g}})
                        bOK = frm.CAD1.NextValid(lHandle)
                    End While
                    ' Each end within 0.1 of the waist must match another end of the same red and
                    ' green within 0.05. The test is Count > 1 because the end matches itself.
                    For Each e In ends.Where(Function(o) Math.Abs(o(1)) < 0.1)
                        Assert.True(ends.Where(Function(o) o(2) = e(2) AndAlso o(3) = e(3) AndAlso Math.Abs(o(0) - e(0)) < 0.05 AndAlso Math.Abs(o(1) - e(1)) < 0.05).Count() > 1,
                                    String.Format("layer {0}: ({1:F2}, {2:F2}) meets nothing", iLayer, e(0), e(1)))
                    Next
                Next
            Finally
                ' Both dart options go back to 0 before Classic is picked.
                MensStart.ClickOption(frm.optFDarts0)
                MensStart.ClickOption(frm.optBDarts0)
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

        ''' <summary>
        ''' The Kimono with a Fitted waist, drafted short after a knee length Dolman: the front's outline (layer 100) reaches down
        ''' to its own hem and no further, and none of its arcs swings past its ends (the side seam was a half circle from the
        ''' waist, or ran down to the Dolman's hem).
        ''' </summary>
        <Fact>
        Public Sub Draft_TheFittedKimonosFrontSideSeamRunsToItsHem()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            Try
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Dolman")
                MensStart.ClickOption(frm.lstMainStyles)
                ' The Dolman is set to knee length first, then the Kimono is picked, given the
                ' fitted waist and set to the short length.
                MensStart.ClickOption(frm.optSheathLength3)
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Kimono")
                MensStart.ClickOption(frm.lstMainStyles)
                MensStart.ClickOption(frm.optWaistFit1)
                MensStart.ClickOption(frm.optSheathLength1)
                Assert.Equal(1, udtStyle.WaistFit)
                Dim dLowest As Double = Double.MaxValue
                Dim lHandle As Long
                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                While bOK
                    Dim k As Integer = CInt(frm.CAD1.GetKind(lHandle))
                    Dim x0, y0, x1, y1 As Double
                    Dim r, g, b As Long
                    frm.CAD1.GetColorRGB(lHandle, r, g, b)
                    ' Only lines and arcs on layer 100 in the colUFront colour count. dLowest
                    ' keeps the lowest bottom among their extents.
                    If frm.CAD1.GetLayer(lHandle) = 100 AndAlso Color.FromArgb(CInt(r), CInt(g), CInt(b)).ToArgb() = colUFront.ToArgb() AndAlso
                       (k = 1 OrElse k = 8) AndAlso frm.CAD1.GetEntityExtents(lHandle, x0, y0, x1, y1) Then
                        dLowest = Math.Min(dLowest, y0)
                        If k = 8 Then
                            ' The arc's three points are read through GetPoint indexes 0 to 2,
                            ' without checking whether the calls succeed.
                            Dim p = Enumerable.Range(0, 3).Select(Function(i)
                                                                     Dim px, py As Double
                                                                     frm.CAD1.GetPoint(lHandle, i, px, py)
                                                                     Return New Double() {px, py}
                                                                 End Function).ToList()
                            ' The arc's extents must lie within the box of its three points, with
                            ' 0.1 of slack. An arc that bulges past its own points fails.
                            Assert.True(x0 > p.Min(Function(o) o(0)) - 0.1 AndAlso x1 < p.Max(Function(o) o(0)) + 0.1 AndAlso
                                        y0 > p.Min(Function(o) o(1)) - 0.1 AndAlso y1 < p.Max(Function(o) o(1)) + 0.1,
                                        String.Format("arc ({0:F2}, {1:F2}) to ({2:F2}, {3:F2}) swings to {4:F2}, {5:F2} .. {6:F2}, {7:F2}", p(0)(0), p(0)(1), p(2)(0), p(2)(1), x0, y0, x1, y1))
                        End If
                    End If
                    bOK = frm.CAD1.NextValid(lHandle)
                End While
                ' The lowest y must equal -FinLength to 3 places.
                Assert.Equal(-udtSetting.FinLength, dLowest, 3)
            Finally
                ' Waist fit 3 and the Classic style are restored.
                MensStart.ClickOption(frm.optWaistFit3)
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

    End Class

End Namespace
