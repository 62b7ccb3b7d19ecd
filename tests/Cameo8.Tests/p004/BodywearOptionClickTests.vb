Imports Xunit

Namespace Global.SolsaNix.Tests

    ''' <summary>
    ''' An option button clicked as a user's click arrives: on the round button drawn inside it, whose
    ''' own click handling turns its look over and hands the click on to the option's.
    ''' </summary>
    <Collection("p004")>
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
            BodywearStart.OpenGarmentType(6)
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

    End Class

End Namespace
