' Drives the sloper screen's tool bar: each test opens the Women sloper screen on the Sheath
' style, clicks one named bar button and pumps messages, then checks the form opened, the form
' flag, the recorded boxes or the saved defaults. The Defaults test writes fit-default records to
' the styles library and deletes them in its Finally block, whether or not its asserts pass.
Imports Xunit

Namespace Global.DrameTo.Tests

    ''' <summary>The sloper screen's tool bar: each button through its ItemClick, as a click does.</summary>
    <Collection("DrameTo")>
    Public Class FitToolbarTests

        ''' <summary>
        ''' Boxes are cleared after the screen and style open, so the callers' asserts see only
        ''' boxes put up by the button click itself.
        ''' </summary>
        Private Function Click(ByVal sButton As String) As frmWSlopers
            Dim frm = CType(FitStart.OpenSloperScreen(eBodyType.Women), frmWSlopers)
            FitStart.PickStyle("Sheath")
            FitStart.Boxes.Clear()
            CType(frm.barTools.Items(sButton), DevExpress.XtraBars.BarButtonItem).PerformClick()
            FitStart.Pump()
            Return frm
        End Function

        <Theory>
        <InlineData("tbHome", "frmWelcome")>
        <InlineData("tbCharts", "frmMeasure")>
        <InlineData("tbDefaults", "frmDefaults")>
        <InlineData("tbPrint", "frmStyleName")>
        <InlineData("tbFullScreen", "frmFullScreen")>
        <InlineData("tbHelp", "frmHelp")>
        Public Sub Toolbar_OpensItsScreen(sButton As String, sForm As String)
            Click(sButton)
            Dim frm As Form = Nothing
            ' If several open forms share the type name, the last one listed is kept; frmHelp is
            ' the only form the test closes itself.
            For Each f As Form In Application.OpenForms
                If f.GetType().Name = sForm Then frm = f
            Next
            Assert.NotNull(frm)
            Assert.True(frm.Visible)
            If sForm <> "frmHelp" Then Assert.Equal(sForm, gsFormFlag)
            If sForm = "frmFullScreen" Then Assert.Same(My.MyProject.Forms.frmFullScreen.CADAll, gActiveCAD)
            Assert.Empty(FitStart.Boxes)
            If sForm = "frmHelp" Then frm.Close()
        End Sub

        <Theory>
        <InlineData("tbDecimal", "form:frmDecimal")>
        <InlineData("tbEase", "form:frmEase")>
        Public Sub Toolbar_OpensItsDialog(sButton As String, sDialog As String)
            Click(sButton)
            Assert.Equal({sDialog}, FitStart.Boxes.ToArray())
        End Sub

        <Fact>
        Public Sub Toolbar_SaveIsRefusedInEvaluationMode()
            Click("tbSave")
            Assert.Single(FitStart.Boxes)
            Assert.Contains("evaluation mode", FitStart.Boxes(0))
            Assert.Equal("frmWSlopers", gsFormFlag)
        End Sub

        ''' <summary>
        ''' Defaults: the lists show the chart's settings, a changed ease is saved as the chart's fit
        ''' default, and Done goes back to the sloper screen. The saved records leave the library after.
        ''' </summary>
        <Fact>
        Public Sub Defaults_FillsItsListsFromTheChartAndSavesAChangedEase()
            Click("tbDefaults")
            Dim frm = My.MyProject.Forms.frmDefaults
            Try
                Assert.True(frm.cmbChestEase.Properties.Items.Count > 0)
                Assert.Equal(udtSetting.ChestEase, CDbl(frm.cmbChestEase.Text))
                Assert.Equal(udtSetting.SeamAll, CDbl(frm.cmbSeams.Text))
                ' Adding 2 makes the saved ease differ from the one shown; a chest ease of 3, for
                ' example, is typed as "5".
                Dim dEase As Double = udtSetting.ChestEase + 2
                frm.cmbChestEase.Text = CStr(dEase)
                frm.btnSave.PerformClick()
                FitStart.Pump()
                ' Zeroing the field first means the next assert passes only if
                ' LoadFitDefaultsRecord reads the saved value back from the library.
                udtDefault.ChestEase = 0
                LoadFitDefaultsRecord(udtDefault.GarmentType)
                Assert.Equal(dEase, udtDefault.ChestEase)
                frm.btnDone.PerformClick()
                FitStart.Pump()
                Assert.Equal("frmWSlopers", gsFormFlag)
                Assert.Empty(FitStart.Boxes)
            Finally
                ' Removes the rows for the current chart name and program flag from both tables;
                ' only the table name is joined into the SQL text, the keys go in as parameters.
                Using cn As New System.Data.SqlServerCe.SqlCeConnection(gsLibStylesData)
                    cn.Open()
                    For Each sTable In {"FitDefaults", "Defaults"}
                        Using cmd As New System.Data.SqlServerCe.SqlCeCommand("DELETE FROM " & sTable & " WHERE ChartName = @ChartName AND ProgramFlag = @ProgramFlag", cn)
                            cmd.Parameters.AddWithValue("@ChartName", udtMeas.ChartName)
                            cmd.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                End Using
            End Try
        End Sub

        <Fact>
        Public Sub Toolbar_SloperOverlayTogglesAndZoomsKeepTheDrawing()
            ' Read before the first click so the test can check the flag flips and, after the
            ' second click, returns to this value.
            Dim bShown As Boolean = udtGlobal.ShowSloper
            Dim frm = Click("tbSloper")
            Assert.Equal(Not bShown, udtGlobal.ShowSloper)
            Assert.Equal(If(udtGlobal.ShowSloper, "Hide Overlay", "Show Overlay"), frm.tbSloper.Caption)
            ' the click gives the button its overlay glyph: the caption still shows beside it
            Dim All As Func(Of Control, IEnumerable(Of Control)) = Nothing
            ' Declared as Nothing first so the lambda can call itself; it yields every descendant
            ' control, each parent before its children.
            All = Function(c) c.Controls.Cast(Of Control)().SelectMany(Function(k) {k}.Concat(All(k)))
            Dim ti = All(frm).OfType(Of ToolStrip)().SelectMany(Function(ts) ts.Items.Cast(Of ToolStripItem)()).First(Function(t) t.Text = frm.tbSloper.Caption)
            Assert.NotNull(ti.Image)
            Assert.Equal(ToolStripItemDisplayStyle.ImageAndText, ti.DisplayStyle)
            ' The count taken before Zoom All and the second toggle must match after them, so
            ' neither changes the number of drawing entities.
            Dim iCount As Integer = FitStart.EntityCount(frm.CAD1)
            frm.tbZoomAll.PerformClick()
            frm.tbSloper.PerformClick()
            Assert.Equal(bShown, udtGlobal.ShowSloper)
            Assert.Equal(iCount, FitStart.EntityCount(frm.CAD1))
            Assert.Empty(FitStart.Boxes)
        End Sub

    End Class

End Namespace
