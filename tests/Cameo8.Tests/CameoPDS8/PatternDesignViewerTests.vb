Imports Xunit

''' <summary>
''' Pattern Design from the drafting screen's Pattern Viewer button: a style is picked
''' in the viewer and opened into the drawing, as a base pattern, a graded nest or a client's file.
''' </summary>
<Collection("CameoPDS8")>
Public Class PatternDesignViewerTests

    Public Sub New()
        CameoPDS8.modGlobals.gsSystemPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
        CameoPDS8.modGlobals.gsUndoPath = CameoPDS8.modGlobals.gsSystemPath & "\Contents\Undo\TempUndo"
        CameoPDS8.modGlobals.gsBackUpPath = CameoPDS8.modGlobals.gsSystemPath & "\Patterns\BackUp\"
        CameoPDS8.Settings.GetDataSources()
        CameoPDS8.Settings.LoadSettings()
        CameoPDS8.modStructures.udtGlobal.BodyType = 0
        CameoPDS8.modStructures.udtGlobal.dUnits = 1
    End Sub

    ' What a click on a style in the viewer's list does
    Private Shared Sub ClickStyle(ByVal frm As CameoPDS8.frmPatternViewer, ByVal sStyleNum As String)
        Dim node = frm.tvStyles.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).First(Function(n) CStr(n.Tag) = sStyleNum)
        GetType(TreeView).GetMethod("OnNodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.tvStyles, New Object() {New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
    End Sub

    ' What a click on a pattern kind (Base, Client, Graded) does
    Private Shared Sub ClickKind(ByVal opt As DevExpress.XtraEditors.CheckEdit)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(opt, New Object() {EventArgs.Empty})
    End Sub

    ' The drafting screen's Pattern Viewer button; pick runs in the viewer, every question is
    ' answered Yes (or No). Returns the questions asked.
    Private Shared Function OpenInViewer(ByVal frm As CameoPDS8.frmPatterns, ByVal pick As Action(Of CameoPDS8.frmPatternViewer), Optional ByVal bYes As Boolean = True) As List(Of String)
        Dim asked As New List(Of String)
        Dim shown As CameoPDS8.frmPatternViewer = Nothing
        PatternDesignHomeAndDraftingTests.Scripted(Sub() frm.btnViewer.PerformClick(),
                                       Sub(dlg As Form)
                                           Dim viewer = TryCast(dlg, CameoPDS8.frmPatternViewer)
                                           If viewer IsNot Nothing Then
                                               shown = viewer
                                               pick(viewer)
                                               viewer.btnOpen.PerformClick()
                                           ElseIf TypeOf dlg Is CameoPDS8.frmDialog Then
                                               Dim box = DirectCast(dlg, CameoPDS8.frmDialog)
                                               asked.Add(box.lblInfo.Text)
                                               If bYes Then box.btn2.PerformClick() Else box.btn1.PerformClick()
                                           Else
                                               asked.Add(dlg.Name)
                                               dlg.Close()
                                           End If
                                       End Sub)
        ' the viewer came up and closed itself when it opened the file
        Assert.True(shown.IsDisposed)
        Return asked
    End Function

    ' Open a pattern: a style picked in the viewer replaces the drawing, after Yes to
    ' clearing it, with the style's base pattern
    <Fact>
    Public Sub ViewerOpensStylePattern()
        Dim frm = PatternDesignHomeAndDraftingTests.Drafting()
        Dim cad = CameoPDS8.modGlobals.gActiveCAD
        Assert.Equal({"Clear the drawing screen before opening file?"}, OpenInViewer(frm, Sub(viewer) ClickStyle(viewer, "MTF100")))
        ' MTF100's base pattern, its two pieces, in place of the sample bodice
        Assert.Equal(2, PatternDesignHomeAndDraftingTests.Count(cad))
        cad.SelectSymbolsByName("BACK")
        Assert.True(cad.IsAnythingSelected())
        cad.DeSelectAll()
        Assert.Equal(0, CameoPDS8.modGlobals.giUndoLevel)
    End Sub

    ' Add a pattern: No to clearing keeps the drawing and merges the style's base pattern
    ' beside it
    <Fact>
    Public Sub ViewerMergesStylePatternIntoDrawing()
        Dim frm = PatternDesignHomeAndDraftingTests.Drafting()
        Dim cad = CameoPDS8.modGlobals.gActiveCAD
        Dim n As Integer = PatternDesignHomeAndDraftingTests.Count(cad)
        Assert.Equal({"Clear the drawing screen before opening file?"}, OpenInViewer(frm, Sub(viewer) ClickStyle(viewer, "MTF100"), False))
        ' the sample bodice and MTF100's two pieces
        Assert.Equal(n + 2, PatternDesignHomeAndDraftingTests.Count(cad))
        Assert.True(CameoPDS8.modGlobals.gbDrawingHasChanged)
    End Sub

    ' Graded: the graded list holds the graded style; its nest opens, one symbol a piece
    ' and size
    <Fact>
    Public Sub ViewerOpensGradedNest()
        Dim frm = PatternDesignHomeAndDraftingTests.Drafting()
        Dim cad = CameoPDS8.modGlobals.gActiveCAD
        Dim asked = OpenInViewer(frm, Sub(viewer)
                                          ClickKind(viewer.optPatternType2)
                                          ClickStyle(viewer, "LYT100")
                                      End Sub)
        Assert.Equal({"Clear the drawing screen before opening file?", "Explode graded nest?"}, asked)
        cad.SelectSymbolsByName("BACK16")
        Assert.True(cad.IsAnythingSelected())
        cad.DeSelectAll()
    End Sub

    ' Client: the client list holds the made-to-fit style; its client's file is listed
    ' under it and opens
    <Fact>
    Public Sub ViewerOpensClientPattern()
        Dim frm = PatternDesignHomeAndDraftingTests.Drafting()
        Dim cad = CameoPDS8.modGlobals.gActiveCAD
        Dim sListed As String = Nothing
        Dim asked = OpenInViewer(frm, Sub(viewer)
                                          ClickKind(viewer.optPatternType1)
                                          ClickStyle(viewer, "LYT100")
                                          sListed = viewer.lstClients.GetItemText(0)
                                          viewer.lstClients.SelectedIndex = 0
                                      End Sub)
        Assert.Equal("LYT100_Jane Doe", sListed)
        Assert.Equal({"Clear the drawing screen before opening file?"}, asked)
        Assert.Equal(2, PatternDesignHomeAndDraftingTests.Count(cad))
        cad.SelectSymbolsByName("FRONT")
        Assert.True(cad.IsAnythingSelected())
        cad.DeSelectAll()
    End Sub

End Class
