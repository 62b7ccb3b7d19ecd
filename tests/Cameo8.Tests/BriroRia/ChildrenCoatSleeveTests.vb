Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The Overarm Seam sleeve (CoatSleeve) works its finished wrist (gdFinWrist, which the cuffs and the slash and
    ''' placket marks take) from its own wrist points: the same whichever sleeve the user drafted before it.
    ''' </summary>
    <Collection("BriroRia")>
    Public Class ChildrenCoatSleeveTests

        ''' <summary>Picks an item of a screen's list as the user clicks it.</summary>
        Private Shared Sub ClickItem(ByVal lst As DevExpress.XtraEditors.BaseListBoxControl, ByVal sItem As String)
            lst.SelectedItem = sItem
            Assert.Equal(sItem, lst.Text)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lst, {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub Tops_TheOverarmSeamSleevesWristDoesNotHangOnTheSleeveBefore()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabSleeve
            Application.DoEvents()
            ClickItem(frm.lstSleeveStyles, "Pleated")
            ClickItem(frm.lstSleeveStyles, "Overarm Seam")
            Dim dAfterPleated As Double = gdFinWrist
            ClickItem(frm.lstSleeveStyles, "Set In")
            ClickItem(frm.lstSleeveStyles, "Overarm Seam")
            Assert.True(dAfterPleated > 0)
            Assert.Equal(gdFinWrist, dAfterPleated, 6)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

    End Class

End Namespace
