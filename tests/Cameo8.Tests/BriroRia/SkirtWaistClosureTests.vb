' Drives the Skirts screen by calling the protected OnClick of its option buttons. For each of
' three waistlines, it checks that a wrap closure picked under the first waistline is switched to
' closure 4 and its button disabled. It also checks that ChildrenStart.Boxes, cleared before the
' loop, stays empty throughout.
Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>The Skirts screen's waistline buttons move a closure whose button they disable to the back zipper.</summary>
    <Collection("BriroRia")>
    Public Class SkirtWaistClosureTests

        <Fact>
        Public Sub Skirts_AWaistlineThatDisablesTheWrapClosureMovesItToTheBackZipper()
            Dim OnClick = Sub(c As Control) GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnSkirts"), frmSkirts)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            ' Each pass starts from optWaist1, where closure 2 is enabled, so every waistline is
            ' tested from the same state.
            For Each optWaist In {frm.optWaist5, frm.optWaist9, frm.optWaist11}
                OnClick(frm.optWaist1)
                Assert.True(frm.optClosure2.Enabled)
                OnClick(frm.optClosure2)
                Assert.Equal(2, udtStyle.LClosure)
                OnClick(optWaist)
                Assert.False(frm.optClosure2.Enabled, optWaist.Name)
                Assert.Equal(4, udtStyle.LClosure)
                Assert.True(frm.optClosure4.Checked, optWaist.Name)
            Next
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

    End Class

End Namespace
