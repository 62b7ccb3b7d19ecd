' Drives the Toddlers screen through its own click handlers, as a user picks, to check that the
' Handkerchief yoke on a skirt sets the closure to the back zipper and disables the third closure
' button. The test first saves and loads a small chart; its Finally closes the garment screens and
' drops that chart, so later tests in the shared collection start from the sample chart again.
Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>The Toddlers' skirt yokes, through the screen's own handlers as a user picks them.</summary>
    <Collection("BriroRia")>
    Public Class ChildrenToddlerYokeTests

        Private Shared Sub Click(c As Control)
            ' Calls Control's protected OnClick through reflection, so the screen's Click handlers
            ' run as for a real click; DoEvents then lets the messages they queue be handled.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>The Handkerchief yoke, like the Circle one, takes the back zipper and locks the closures.</summary>
        <Fact>
        Public Sub Toddlers_TheHandkerchiefYokeTakesTheBackZipper()
            ChildrenStart.SaveAndLoadChart("Kids Little", "3 T", 22, 21, 22)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnToddlers"), frmToddlers)
                frm.lstMainStyles.SelectedItem = "Skirt"
                Click(frm.lstMainStyles)
                Click(frm.optSkirt3)
                Click(frm.optSkirtYoke1)
                ' Checked before the yoke change, so the later False shows the Handkerchief yoke
                ' itself locked the closure.
                Assert.True(frm.optClosure3.Enabled)
                Click(frm.optSkirtYoke3)
                Assert.Equal("Handkerchief", udtStyleText.LYoke)
                Assert.Equal(4, udtStyle.UClosure)
                Assert.Equal("Back Zipper", udtStyleText.UClosure)
                Assert.False(frm.optClosure3.Enabled)
            Finally
                ' Every MDI child but the welcome screen is closed before the chart is dropped.
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("Kids Little")
            End Try
        End Sub

    End Class

End Namespace
