Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The lower pocket buttons of the pocket tab follow the style picked before it, through the screens' own handlers:
    ''' a button a style blocks is switched off and its pocket dropped, and switched on again by a style that allows it.
    ''' </summary>
    <Collection("BriroRia")>
    Public Class ChildrenPocketTabTests

        Private Shared Sub Click(c As Control)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        Private Shared Sub ClickItem(lst As DevExpress.XtraEditors.BaseListBoxControl, sItem As String)
            lst.SelectedItem = sItem
            Assert.Equal(sItem, lst.Text)
            Click(lst)
        End Sub

        ''' <summary>
        ''' Dresses: the Gathered skirt blocks pockets 1, 2 and 8 and drops a pocket 1 picked on the Classic skirt; the Classic
        ''' skirt picked again allows them again.
        ''' </summary>
        <Fact>
        Public Sub Dresses_TheGatheredSkirtBlocksPockets128AndTheClassicAllowsThemAgain()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnDresses"), frmDresses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            ClickItem(frm.lstSkirtStyles, "Classic")
            frm.tabAll.SelectedTabPage = frm.tabPocket
            Application.DoEvents()
            Assert.True(frm.optLPocket1.Enabled)
            Click(frm.optLPocket1)
            Assert.Equal(1, udtStyle.LPocket)
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            ClickItem(frm.lstSkirtStyles, "Gathered")
            frm.tabAll.SelectedTabPage = frm.tabPocket
            Application.DoEvents()
            Assert.False(frm.optLPocket1.Enabled)
            Assert.False(frm.optLPocket8.Enabled)
            Assert.Equal(0, udtStyle.LPocket)
            Assert.Equal("No Pocket", udtStyleText.LPocket)
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            ClickItem(frm.lstSkirtStyles, "Classic")
            frm.tabAll.SelectedTabPage = frm.tabPocket
            Application.DoEvents()
            Assert.True(frm.optLPocket1.Enabled)
            Assert.True(frm.optLPocket2.Enabled)
            Assert.True(frm.optLPocket8.Enabled)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>Tops: the Classic Vest blocks pockets 3 and 8; the Classic picked after it allows both again.</summary>
        <Fact>
        Public Sub Tops_TheClassicAfterTheVestAllowsPockets3And8Again()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            ClickItem(frm.lstMainStyles, "Classic Vest")
            frm.tabAll.SelectedTabPage = frm.tabPocket
            Application.DoEvents()
            Assert.False(frm.optLPocket3.Enabled)
            Assert.False(frm.optLPocket8.Enabled)
            frm.tabAll.SelectedTabPage = frm.tabStyle
            Application.DoEvents()
            ClickItem(frm.lstMainStyles, "Classic")
            frm.tabAll.SelectedTabPage = frm.tabPocket
            Application.DoEvents()
            Assert.True(frm.optLPocket3.Enabled)
            Assert.True(frm.optLPocket8.Enabled)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

    End Class

End Namespace
