' Opens each garment screen from the main window and checks it the way a user would see it. A
' screen must open with no message box, draft a first style into CAD1 and show the hints on its
' toolbar buttons. Clicks go through the screens' own handlers, directly or through the protected
' OnClick called by reflection, followed by Application.DoEvents so those handlers finish before
' anything is checked. ChildrenStart.Boxes is cleared before each step whose message boxes are
' counted or searched. The measurement screen is tested for the refused save and the chart report
' it writes.
Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' Each garment screen the welcome screen opens drafts its first style into CAD1, and the
    ''' measurement screen's toolbar (save refused in evaluation, chart report) as a user clicks it.
    ''' </summary>
    <Collection("BriroRia")>
    Public Class ChildrenScreenTests

        <Theory>
        <InlineData("frmSlopers")>
        <InlineData("frmBlouses")>
        <InlineData("frmDresses")>
        <InlineData("frmJackets")>
        <InlineData("frmJumpsuits")>
        <InlineData("frmPants")>
        <InlineData("frmSkirts")>
        <InlineData("frmSwimwear")>
        <InlineData("frmAccessories")>
        Public Sub GarmentScreen_OpensWithoutAnErrorAndDraftsItsFirstStyle(sForm As String)
            ' The list is cleared first, so any message box raised while the screen opens makes
            ' the Assert.Empty below fail.
            ChildrenStart.Boxes.Clear()
            ChildrenStart.OpenGarmentForm(sForm)
            Dim frm As Form = My.MyProject.Forms.frmMain.MdiChildren.First(Function(f) f.Name = sForm)
            Assert.True(frm.Visible)
            ' CAD1 is searched for through all child controls, because the form is known here only
            ' by its name.
            Dim cad = CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl)
            Assert.Empty(ChildrenStart.Boxes)
            Assert.True(ChildrenStart.EntityCount(cad) > 0)
        End Sub

        <Theory>
        <InlineData("frmSlopers")>
        <InlineData("frmBlouses")>
        <InlineData("frmDresses")>
        <InlineData("frmJackets")>
        <InlineData("frmJumpsuits")>
        <InlineData("frmPants")>
        <InlineData("frmSkirts")>
        <InlineData("frmSwimwear")>
        <InlineData("frmAccessories")>
        Public Sub GarmentScreen_TheEaseAndDecimalButtonsShowTheirOwnHints(sForm As String)
            ChildrenStart.OpenGarmentForm(sForm)
            Dim frm As Form = My.MyProject.Forms.frmMain.MdiChildren.First(Function(f) f.Name = sForm)
            Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
            ' The buttons are read as properties through reflection because each screen has its
            ' own form type. Designer fields declared WithEvents compile to properties in Visual
            ' Basic.
            Dim tbEase = CType(frm.GetType().GetProperty("tbEase", flags).GetValue(frm), DevExpress.XtraBars.BarButtonItem)
            Dim tbDecimal = CType(frm.GetType().GetProperty("tbDecimal", flags).GetValue(frm), DevExpress.XtraBars.BarButtonItem)
            Assert.Equal("Open Ease Chart", tbEase.Hint)
            Assert.Equal("Open Decimal Chart", tbDecimal.Hint)
        End Sub

        <Fact>
        Public Sub GarmentDesign_ADesignMeasurementAndAnOptionButtonArePicked()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            Dim frm = My.MyProject.Forms.frmBlouses
            ' A design measurement picked from its list as the user picks it.
            Assert.True(frm.cmbHipEase.Properties.Items.Count > 1)
            ' Index 1 is picked unless it is already selected, in which case 0 is picked, so the
            ' selection always changes and the handler runs.
            frm.cmbHipEase.SelectedIndex = If(frm.cmbHipEase.SelectedIndex = 1, 0, 1)
            Application.DoEvents()
            ' The ease is stored in inches: the shown value is divided by dUnits, so "2.54" shown
            ' in centimetres (dUnits 2.54) is stored as 1.0.
            Assert.Equal(CDbl(frm.cmbHipEase.Text) / udtGlobal.dUnits, udtSetting.HipEase)
            ' An option button of a group clicked: the style takes its Tag and caption and redrafts.
            frm.CAD1.ClearDrawing()
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.optBDarts1, {EventArgs.Empty})
            Application.DoEvents()
            Assert.Equal(CInt(frm.optBDarts1.Tag), udtStyle.BDarts)
            Assert.Equal(frm.optBDarts1.Text, udtStyleText.BDarts)
            Assert.True(ChildrenStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub Welcome_ToddlerAndInfantScreensNeedTheirOwnChart()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            GarmentToolbars("tbHome")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmWelcome
            Assert.True(frm.Visible)
            ChildrenStart.Boxes.Clear()
            frm.btnToddlers.PerformClick()
            Application.DoEvents()
            ' The child sample chart is loaded, so the toddler screen is refused with a prompt. No
            ' garment type is set and the welcome screen stays.
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("select a toddler measurement chart"))
            Assert.Equal(0, giGarmentType)
            Assert.Equal("frmWelcome", gsFormFlag)
        End Sub

        <Fact>
        Public Sub Measurements_SaveRefusedInEvaluationAndTheChartReportIsWritten()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            GarmentToolbars("tbCharts")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmMeasure
            Assert.Equal("Cameo_Sample_Client_Child", frm.txtChartName.Text)
            ChildrenStart.Boxes.Clear()
            ' In evaluation mode Save only shows the refusal text.
            frm.btnSave.PerformClick()
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("Saving measurement charts has been disabled"))
            Dim sReport As String = gsSystemPath & "\Charts\Cameo_Sample_Client_Child_Chart.docx"
            ' Any old report is deleted first, so the file found afterwards must have been written
            ' by the editor button.
            If IO.File.Exists(sReport) Then IO.File.Delete(sReport)
            frm.btnEditor.PerformClick()
            Application.DoEvents()
            Assert.True(IO.File.Exists(sReport))
            Assert.Equal("frmReport", gsFormFlag)
        End Sub

    End Class

End Namespace
