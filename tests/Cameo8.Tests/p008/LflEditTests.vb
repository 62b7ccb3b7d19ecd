Imports Xunit

Namespace Global.RalvaNor.Tests

    ''' <summary>Job 3's text, object information, match and quick change, through the editor's tool ids.</summary>
    <Collection("p008")>
    Public Class LflEditTests

        Private Shared Sub OpenEditor()
            gsFormFlag = "frmEditor"
            ShowForm()
            Application.DoEvents()
            gActiveCAD.ClearDrawing()
        End Sub

        ''' <summary>Text tool 2241 on one selected text opens frmTextEditor with it; Apply replaces it.</summary>
        <Fact>
        Public Sub TextToolEditsSelectedText()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    gActiveCAD.AddText(2, 3, "Old")
                    gActiveCAD.SelectAll()
                    glCurrUserTool = 2241
                    TrackUndo()
                    Application.DoEvents()

                    Dim f = LflStart.Forms.frmTextEditor
                    Assert.Equal("Old", f.rtfEdit.Text)
                    f.rtfEdit.Text = "New"
                    f.btnApply.PerformClick()
                    gActiveCAD.PurgeErased()

                    Dim lHandle As Long
                    Assert.Equal(1, LflStart.EntityCount(gActiveCAD))
                    gActiveCAD.First(lHandle)
                    Assert.Equal(7L, CLng(gActiveCAD.GetKind(lHandle)))
                    Assert.Equal("New", gActiveCAD.GetTextString(lHandle))
                    Assert.Equal(0, glCurrUserTool)
                End Sub)
        End Sub

        ''' <summary>frmObjectInfo (tool 2161) lists a selected line's kind and points.</summary>
        <Fact>
        Public Sub ObjectInfoListsSelectedLine()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    gActiveCAD.AddLine(1, 2, 5, 2)
                    gActiveCAD.SelectAll()
                    udtGlobal.iUnits = 0

                    Dim f = LflStart.Forms.frmObjectInfo
                    f.Show()
                    Application.DoEvents()
                    Dim sInfo As String = f.txtObjectInfo.Text
                    f.Close()

                    Assert.Contains("Line", sInfo)
                    Assert.Contains("1, 2", sInfo)
                    Assert.Contains("5, 2", sInfo)
                End Sub)
        End Sub

        ''' <summary>Match (2134) takes a line's width/style/colour as defaults; Quick Change (1089) puts them on another.</summary>
        <Fact>
        Public Sub MatchThenQuickChangeCopiesProperties()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    Dim hSource, hTarget As Long
                    gActiveCAD.AddLine(0, 0, 10, 0)
                    gActiveCAD.Last(hSource)
                    gActiveCAD.SetColor(hSource, Color.FromArgb(255, 0, 0))
                    gActiveCAD.SetLineWidth(hSource, 4)
                    gActiveCAD.SetLineType(hSource, 38)
                    gActiveCAD.AddLine(0, 5, 10, 5)
                    gActiveCAD.Last(hTarget)

                    gActiveCAD.DeSelectAll()
                    gActiveCAD.Select(hSource)
                    glCurrUserTool = 2134
                    TrackUndo()
                    Assert.Equal(4, Obj.Width)
                    Assert.Equal(38, Obj.Style)
                    Assert.Equal(255, CInt(Obj.Color.R))

                    gActiveCAD.DeSelectAll()
                    gActiveCAD.Select(hTarget)
                    glCurrUserTool = 1089
                    TrackUndo()
                    Assert.Equal(4L, CLng(gActiveCAD.GetLineWidth(hTarget)))
                    Assert.Equal(38L, CLng(gActiveCAD.GetLineType(hTarget)))
                    Dim lR, lG, lB As Long
                    gActiveCAD.GetColorRGB(hTarget, lR, lG, lB)
                    Assert.Equal(255L, lR)
                    Assert.Equal(0L, lG)
                End Sub)
        End Sub
    End Class

End Namespace
