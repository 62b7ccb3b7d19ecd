Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>The Toddlers' hem treatment buttons (issue 86), through the screen's own handlers as a user picks them.</summary>
    <Collection("p005")>
    Public Class ChildrenToddlerHemTests

        Private Shared Sub Click(c As Control)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>The Two Piece Dress keeps the Ruffle hem picked on its enabled button when its skirt style changes.</summary>
        <Fact>
        Public Sub Toddlers_TheDressKeepsItsRuffleHemAcrossASkirtChange()
            ChildrenStart.SaveAndLoadChart("p005 Little", "3 T", 22, 21, 22)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnToddlers"), frmToddlers)
                frm.lstMainStyles.SelectedItem = "Two Piece Dress"
                Click(frm.lstMainStyles)
                Click(frm.optSkirt1)
                Assert.True(frm.optHem1.Enabled)
                Click(frm.optHem1)
                Assert.Equal(1, udtStyle.HemlineTreatment)
                Click(frm.optSkirt6)
                Assert.Equal("Gathered", udtStyleText.LStyle)
                Assert.Equal(1, udtStyle.HemlineTreatment)
                Assert.True(frm.optHem1.Checked)
            Finally
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("p005 Little")
            End Try
        End Sub

    End Class

End Namespace
