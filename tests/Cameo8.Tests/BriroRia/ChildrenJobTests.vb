' Runs the Children's Library's jobs through the program's own routines and screens, then checks
' the module-level state they leave in udtStyle, udtStyleText, udtDefault, udtMeas and the garment
' globals. Most tests first open a garment screen with ChildrenStart.OpenGarmentForm, then read
' that form's CAD1 drawing or style lists. Because the tests share this global state, each one
' sets up what it reads rather than relying on an earlier test.
Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>One test per job of the Children's Library, through the program's own code.</summary>
    <Collection("BriroRia")>
    Public Class ChildrenJobTests

        <Fact>
        Public Sub Start_RunsInEvaluationModeWithTheSampleChildChart()
            ChildrenStart.Start()
            Assert.False(gbRetailMode)
            Assert.EndsWith("Children's Library Evaluation", udtGlobal.ProgramTitle)
            Assert.Equal("Cameo_Sample_Client_Child", udtMeas.ChartName)
            Assert.True(ChildrenStart.bWelcomeAtStart)
        End Sub

        <Fact>
        Public Sub Welcome_OpensTheTopsScreenWithItsStylesAndDraftsTheFirst()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            Dim frm = My.MyProject.Forms.frmBlouses
            Assert.Equal(2, giGarmentType)
            Assert.Equal("Tops", udtStyle.sGarmentType)
            Assert.True(frm.lstMainStyles.ItemCount > 0)
            Assert.Equal("Classic", udtStyleText.UStyle)
            Assert.True(ChildrenStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_PickingAStyleRedraftsThePattern()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            Dim frm = My.MyProject.Forms.frmBlouses
            udtStyleText.UStyle = "Princess"
            ' GetMainStyleTag writes the number for the style text into udtStyle.UStyle, which is
            ' 2 for Princess.
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            Assert.Equal(2, udtStyle.UStyle)
            ' Clearing the drawing first means the entity count below comes only from the redraft
            ' by SetStyleOptions.
            frm.CAD1.ClearDrawing()
            SetStyleOptions("Style")
            Assert.Equal("Princess", udtStyleText.UStyle)
            Assert.True(ChildrenStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_PantsScreenDraftsTheLowerStyle()
            ChildrenStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            Assert.Equal(6, giGarmentType)
            Assert.Equal("Classic", udtStyleText.LStyle)
            Assert.True(ChildrenStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_SlopersScreenDraftsTheFittingSkirt()
            ChildrenStart.OpenGarmentForm("frmSlopers")
            Dim frm = My.MyProject.Forms.frmSlopers
            udtStyleText.UStyle = "Fitting Skirt"
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            SetStyleOptions("Style")
            Assert.True(ChildrenStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub Defaults_FitDefaultsSavedForTheChartLoadBack()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            ' The garment screen's flag is kept in gsPrevFormLoadedFlag before gsFormFlag is
            ' switched to frmDefaults for ShowForm.
            gsPrevFormLoadedFlag = gsFormFlag
            gsFormFlag = "frmDefaults"
            ShowForm()
            Application.DoEvents()
            udtDefault.GarmentType = giGarmentType
            udtDefault.ChestEase = 3.5
            ' The record is updated if one exists and saved otherwise, so the test passes whether
            ' or not an earlier run left a record for this garment type.
            If CheckforFitDefaultsRecord() Then UpdateFitDefaultsRecord() Else SaveFitDefaultsRecord()
            ' Zeroing the field first proves that the 3.5 comes back from the stored record and
            ' not from memory.
            udtDefault.ChestEase = 0
            LoadFitDefaultsRecord(giGarmentType)
            Assert.Equal(3.5, udtDefault.ChestEase)
        End Sub

        <Fact>
        Public Sub Measurements_InchesToCentimetresConvertsEveryLengthBox()
            ChildrenStart.Start()
            LoadMeasurementChartControlArrays()
            ' Every length box, 1 to 11, gets 10 inches.
            For i As Integer = 1 To 11
                txtMeasure(i).Text = "10"
            Next
            MeasureInCmBtn()
            For Each i As Integer In {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11}
                ' 10 inches gives 25.4, compared through RoundNum so the check follows the
                ' program's own rounding.
                Assert.Equal(RoundNum(10 * 2.54), CDbl(txtMeasure(i).Text))
            Next
            MeasureCmInBtn()
            ' The way back divides the rounded centimetres by 2.54 and rounds again, and it is
            ' checked on box 9 only.
            Assert.Equal(RoundNum(RoundNum(10 * 2.54) / 2.54), CDbl(txtMeasure(9).Text))
        End Sub

    End Class

End Namespace
