' Tests the program's body-type rules by setting its shared globals, calling its routines and
' checking the results. Tests that write globals themselves save the old values first and put them
' back in Finally, so later tests in the same serial "DrameTo" collection start from the same
' state. The screen and error-box tests start the program through FitStart, which answers the
' message boxes it raises and keeps their text in Boxes.
Imports Xunit

Namespace Global.DrameTo.Tests

    ''' <summary>Rules the jobs rest on: which screen a body type opens, the women's measurements, finished lengths.</summary>
    <Collection("DrameTo")>
    Public Class FitRuleTests

        <Theory>
        <InlineData(0, "frmWSlopers")>
        <InlineData(1, "frmMSlopers")>
        <InlineData(2, "frmCSlopers")>
        <InlineData(3, "frmWSlopers")>
        Public Sub BodyType_PicksTheSloperScreen(iBodyType As Integer, sForm As String)
            ' Kept so that Finally can put the body type back, since other tests in the collection
            ' read it.
            Dim iSaved As Integer = udtGlobal.BodyType
            Try
                udtGlobal.BodyType = iBodyType
                Assert.Equal(sForm, GetFormNameForCreateStyle())
                ' GetStyleScreenFlag reads gsFormFlag, so it is set to the form name that was just
                ' picked. Body type 3 gives the women's screen, as 0 does.
                gsFormFlag = sForm
                Assert.True(GetStyleScreenFlag())
            Finally
                udtGlobal.BodyType = iSaved
            End Try
        End Sub

        ''' <summary>The sloper screens' options: no button or box shows its control's name, and a label stands before each list and spin box.</summary>
        <Theory>
        <InlineData(0)> <InlineData(1)> <InlineData(2)>
        Public Sub SloperScreen_EveryOptionIsCaptioned(iBodyType As Integer)
            FitStart.OpenSloperScreen(iBodyType)
            Dim lstControls = lstMainStyles.Parent.Controls.Cast(Of Control)().ToList()
            ' The loop starts at 1 because each list or spin box is checked against the control
            ' just before it in Controls order.
            For i = 1 To lstControls.Count - 1
                Dim ctl = lstControls(i)
                If TypeOf ctl Is DevExpress.XtraEditors.ComboBoxEdit OrElse TypeOf ctl Is DevExpress.XtraEditors.SpinEdit Then
                    Assert.IsType(Of Label)(lstControls(i - 1))
                ElseIf TypeOf ctl Is DevExpress.XtraEditors.SimpleButton OrElse TypeOf ctl Is DevExpress.XtraEditors.CheckEdit Then
                    ' The first three characters of the name are dropped, so a caption that
                    ' matches the rest of the control's name fails.
                    Assert.NotEqual(ctl.Name.Substring(3), ctl.Text)
                End If
            Next
        End Sub

        <Fact>
        Public Sub Women_FrontLengthAndCrotchDepthComeFromTheChart()
            FitStart.Home(eBodyType.Women)
            ' Kept so that Finally can put the measurements back after DrawWomen changes them.
            Dim m = udtMeas
            Try
                udtMeas.Cb = 16 : udtMeas.CrotchLength = 28 : udtMeas.HipCir = 40 : udtMeas.Height = 64
                gsFormFlag = "frmWSlopers"
                DrawWomen()
                Assert.Equal(14.5, udtMeas.Cf)
                Assert.Equal(17.5, udtMeas.FSlope)
                ' (28 - 40 / 8) / 1.95 = 11.79
                Assert.Equal(11.79, gdCrotchDepth)
                ' The side seam is height less Cb less 8: 64 - 16 - 8 = 40.
                Assert.Equal(64 - 16 - 8, gdSideseam)
            Finally
                udtMeas = m
            End Try
        End Sub

        <Theory>
        <InlineData("Dress", 0)>
        <InlineData("Leotard", 0)>
        <InlineData("Bodysuit", 0)>
        <InlineData("Skirt", -24)>
        <InlineData("Knit Sheath", -24)>
        Public Sub FinishedLength_IsBelowTheWaistButForTopsAndBodywear(sStyle As String, dExpected As Double)
            Dim s = udtStyleText.UStyle, d = udtSetting.FinLength
            Try
                udtStyleText.UStyle = sStyle
                udtSetting.FinLength = 24
                Dim dFront, dBack As Double
                ' Front and back come back through the two arguments. With FinLength 24, dresses
                ' and bodywear give 0, while the skirt and the knit sheath give -24.
                GetSkirtFinLength(dFront, dBack)
                Assert.Equal(dExpected, dFront)
                Assert.Equal(dExpected, dBack)
            Finally
                udtStyleText.UStyle = s : udtSetting.FinLength = d
            End Try
        End Sub

        <Fact>
        Public Sub ErrorBox_NamesTheGarmentType()
            FitStart.Start()
            ' Start runs only once, so boxes from earlier tests may still be in the list. They are
            ' cleared so that only this error's box is counted.
            FitStart.Boxes.Clear()
            GeneralError("FitRuleTests", New InvalidOperationException("test error"))
            ' Lets queued messages run before Boxes is checked.
            Application.DoEvents()
            Assert.Single(FitStart.Boxes)
            Assert.Contains("Garment Type: Fit Garment", FitStart.Boxes(0))
        End Sub

    End Class

End Namespace
