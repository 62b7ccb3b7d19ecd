Imports Xunit

Namespace Global.SolsaNix.Tests

    ''' <summary>
    ''' An option button clicked as a user's click arrives: on the round button drawn inside it, whose
    ''' own click handling turns its look over and hands the click on to the option's.
    ''' </summary>
    <Collection("SolsaNix")>
    Public Class BodywearOptionClickTests

        Private Shared Function Drawn(ByVal opt As DevExpress.XtraEditors.CheckEdit) As RadioButton
            Return opt.Controls.OfType(Of RadioButton)().Single()
        End Function

        Private Shared Sub UserClick(ByVal opt As DevExpress.XtraEditors.CheckEdit)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Drawn(opt), {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub Pants_ASecondClickOnTheCheckedCrotchCutLeavesItShownChecked()
            BodywearStart.OpenGarmentType(PANTS)
            Dim frm As frmPants = My.MyProject.Forms.frmPants
            BodywearStart.PickStyle("Classic")
            UserClick(frm.optPantCut2)
            UserClick(frm.optPantCut1)
            Assert.True(Drawn(frm.optPantCut1).Checked)
            UserClick(frm.optPantCut1)
            Assert.True(frm.optPantCut1.Checked)
            Assert.True(Drawn(frm.optPantCut1).Checked)
            Assert.False(Drawn(frm.optPantCut2).Checked)
        End Sub

        ''' <summary>A click on an option or check button's drawn button (an error box is answered).</summary>
        Private Shared Sub ClickAnswered(ByVal opt As DevExpress.XtraEditors.CheckEdit)
            Dim btn = opt.Controls.OfType(Of ButtonBase)().Single()
            BodywearStart.WatchPrintDialog(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(btn, {EventArgs.Empty}))
        End Sub

        <Fact>
        Public Sub Pockets_TheJeansPocketLeavesThePantsAndSkirtsOneFrontDart()
            BodywearStart.OpenGarmentType(6)
            BodywearStart.PickStyle("Classic")
            Dim pants As frmPants = My.MyProject.Forms.frmPants
            ClickAnswered(pants.optFWaistDarts2)
            Assert.Equal(2, udtStyle.NumFWaistDarts)
            ClickAnswered(pants.optLPocket9)
            Assert.Equal(9, udtStyle.LPocket)
            Assert.Equal(1, udtStyle.NumFWaistDarts)
            Assert.True(pants.optFWaistDarts1.Checked)
            Assert.False(pants.optFWaistDarts2.Enabled)
            ' another pocket gives the Classic its dart rules back (EnablePantDartsByStyle: the dart styles, both dart groups)
            ClickAnswered(pants.optLPocket2)
            Assert.Equal(2, udtStyle.LPocket)
            Assert.True(pants.optFWaistDarts2.Enabled)
            BodywearStart.OpenGarmentType(8)
            BodywearStart.PickStyle("Classic")
            Dim skirts As frmSkirts = My.MyProject.Forms.frmSkirts
            ClickAnswered(skirts.optLPocket9)
            Assert.Equal(9, udtStyle.LPocket)
            Assert.False(skirts.optFWaistDarts3.Enabled)
        End Sub

        <Fact>
        Public Sub Activewear_TheTabsAndTheSkirtAndNecklineListsTakeTheirPick()
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            BodywearStart.PickStyle("Leotard")
            Dim frm As frmActivewear = My.MyProject.Forms.frmActivewear
            Dim PickIn = Sub(lst As DevExpress.XtraEditors.ImageListBoxControl, sItem As String)
                             lst.SelectedIndex = lst.FindStringExact(sItem)
                             GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lst, {EventArgs.Empty})
                             Application.DoEvents()
                         End Sub
            frm.tabAll.SelectedTabPage = frm.tabPants
            Dim iCount As Integer = BodywearStart.EntityCount(gActiveCAD)
            PickIn(frm.lstSkirtStyles, "Classic")
            Assert.Equal(1, udtStyle.LStyle)
            Assert.True(BodywearStart.EntityCount(gActiveCAD) > iCount)
            frm.tabAll.SelectedTabPage = frm.tabSleeve
            Assert.Equal(3, giComponentFlag)
            frm.tabAll.SelectedTabPage = frm.tabStyle
            Assert.Equal(1, giComponentFlag)
            PickIn(frm.lstFNeckStyles, "Scoop")
            Assert.Equal("Scoop", udtStyleText.FNeckline)
            Assert.Equal(3, udtStyle.FNeckline)
            ' the Pocket tab's first list drafts the pocket picked
            frm.tabAll.SelectedTabPage = frm.tabPocket
            frm.cmbPocket1.SelectedIndex = frm.cmbPocket1.Properties.Items.IndexOf("Patch")
            Application.DoEvents()
            Assert.Equal("Patch", udtStyleText.Pocket1)
            Assert.Equal(4, giComponentFlag)
            Assert.True(BodywearStart.EntityCount(gActiveCAD) > 0)
            frm.tabAll.SelectedTabPage = frm.tabStyle
        End Sub

        ''' <summary>The Sports Top takes the Empire waist with its text and button, whatever waist was picked before.</summary>
        <Fact>
        Public Sub Activewear_TheSportsTopShowsTheEmpireWaistItTakes()
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            BodywearStart.PickStyle("Classic")
            Dim frm As frmActivewear = My.MyProject.Forms.frmActivewear
            UserClick(frm.optBodLength1)
            Assert.Equal("Waist", udtStyleText.ULength)
            BodywearStart.PickStyle("Sports Top")
            Assert.Equal(2, udtStyle.ULength)
            Assert.Equal("Empire", udtStyleText.ULength)
            Assert.True(frm.optBodLength2.Checked)
        End Sub

        ''' <summary>A Maillot picked again on its princess front (double bust darts) keeps the Little Boy leg cut, which that front can't draft, shut.</summary>
        <Fact>
        Public Sub Swimwear_TheMaillotPickedAgainOnItsPrincessFrontKeepsLegCutFiveShut()
            BodywearStart.OpenGarmentType(12)
            BodywearStart.PickStyle("Maillot")
            Dim frm As frmSwimwear = My.MyProject.Forms.frmSwimwear
            ClickAnswered(frm.optFDarts1)
            Assert.Equal(1, udtStyle.FDarts)
            Assert.False(frm.optLeotardLegStyle5.Enabled)
            BodywearStart.PickStyle("Maillot")
            Assert.Equal(1, udtStyle.FDarts)
            Assert.False(frm.optLeotardLegStyle5.Enabled)
            ClickAnswered(frm.optFDarts0)
            Assert.True(frm.optLeotardLegStyle5.Enabled)
        End Sub

        ''' <summary>The screen's Style Line None picked on the Maillot's princess front (double bust darts) keeps the Little Boy leg cut, which that front can't draft, shut.</summary>
        <Fact>
        Public Sub Swimwear_TheStylelineNonePickedOnThePrincessFrontKeepsLegCutFiveShut()
            BodywearStart.OpenGarmentType(12)
            BodywearStart.PickStyle("Maillot")
            Dim frm As frmSwimwear = My.MyProject.Forms.frmSwimwear
            ClickAnswered(frm.optFDarts1)
            Assert.False(frm.optLeotardLegStyle5.Enabled)
            Assert.True(frm.optStyleline1.Enabled)
            ClickAnswered(frm.optStyleline1)
            Assert.Equal(1, udtStyle.FDarts)
            Assert.False(frm.optLeotardLegStyle5.Enabled)
        End Sub

        ''' <summary>A Leotard bodice picked again on its front darts (a princess front) keeps the Little Boy leg cut, which that front can't draft, shut.</summary>
        <Fact>
        Public Sub Activewear_TheLeotardBodicePickedAgainOnItsFrontDartsKeepsLegCutFiveShut()
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            BodywearStart.PickStyle("Leotard")
            Dim frm As frmActivewear = My.MyProject.Forms.frmActivewear
            Dim PickBodice = Sub(sBodice As String)
                                 frm.lstBodiceStyle.SelectedIndex = frm.lstBodiceStyle.FindStringExact(sBodice)
                                 GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.lstBodiceStyle, {EventArgs.Empty})
                                 Application.DoEvents()
                             End Sub
            PickBodice("Classic")
            ClickAnswered(frm.optFDarts1)
            Assert.Equal(1, udtStyle.FDarts)
            Assert.False(frm.optLeotardLegStyle5.Enabled)
            PickBodice("Bandeau")
            PickBodice("Classic")
            Assert.Equal("Classic", udtStyleText.BodiceStyle)
            Assert.Equal(1, udtStyle.FDarts)
            Assert.False(frm.optLeotardLegStyle5.Enabled)
            Assert.False(frm.optLeotardLegCut6.Enabled)
            ClickAnswered(frm.optFDarts0)
            Assert.True(frm.optLeotardLegStyle5.Enabled)
        End Sub

        <Fact>
        Public Sub Skirts_TheHemShapeButtonsSetTheHemShape()
            BodywearStart.OpenGarmentType(8)
            BodywearStart.PickStyle("Classic")
            Dim skirts As frmSkirts = My.MyProject.Forms.frmSkirts
            ClickAnswered(skirts.optHemShape2)
            Assert.Equal("Shirt Tail", udtStyleText.HemShape)
        End Sub

        <Fact>
        Public Sub Foundation_TheSeamsListRedraftsTheBra()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            BodywearStart.PickStyle("Underwire Bra")
            Dim frm As frmFoundation = My.MyProject.Forms.frmFoundation
            Dim iCount As Integer = BodywearStart.EntityCount(gActiveCAD)
            ' as the start leaves it when the Foundation is the first screen opened (no screen with a hem list yet)
            cmbHemWidth = Nothing
            frm.cmbSeams.SelectedIndex = 0 ' no seam allowance
            Assert.Equal(0.0, udtSetting.SeamAll)
            Assert.True(BodywearStart.EntityCount(gActiveCAD) < iCount)
            frm.cmbSeams.SelectedIndex = 3
            Assert.Equal(0.375, udtSetting.SeamAll)
        End Sub

    End Class

End Namespace
