Imports Xunit

Namespace Global.RalvaNor.Tests

    ''' <summary>Job 3's text, docker panels, grid, scale, object information, match and quick change, through the editor's tool ids.</summary>
    <Collection("p008")>
    Public Class LflEditTests

        ''' <summary>Points clicked on the drawing, taken as absolute entry takes them.</summary>
        Private Shared Sub Clicks(ParamArray pts As Double()())
            Dim bRelative As Boolean = gActiveCAD.GetRelativeMode()
            gActiveCAD.SetRelativeMode(False)
            For Each pt In pts
                gActiveCAD.SetXYPoint(pt(0), pt(1))
            Next
            gActiveCAD.SetRelativeMode(bRelative)
        End Sub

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

        ''' <summary>
        ''' Text button with nothing selected: a click on the drawing opens frmTextEditor there, and
        ''' Apply places the new text at the click.
        ''' </summary>
        <Fact>
        Public Sub TextToolPlacesNewTextAtClick()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    LflStart.Forms.frmEditor.btnText.PerformClick()
                    Clicks({5, 6})
                    Application.DoEvents()

                    Dim f = LflStart.Forms.frmTextEditor
                    Assert.True(f.Visible)
                    f.rtfEdit.Text = "New"
                    f.btnApply.PerformClick()

                    Dim lHandle As Long
                    Dim dX, dY As Double
                    Assert.Equal(1, LflStart.EntityCount(gActiveCAD))
                    gActiveCAD.First(lHandle)
                    Assert.Equal("New", gActiveCAD.GetTextString(lHandle))
                    gActiveCAD.GetPoint(lHandle, 0, dX, dY)
                    Assert.Equal(5.0, dX, 6)
                    Assert.Equal(6.0, dY, 6)
                End Sub)
        End Sub

        ''' <summary>Offset: the panel's distance, Apply, then the circle picked and the side clicked.</summary>
        <Fact>
        Public Sub OffsetDrawsCircleAtPanelDistance()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    udtGlobal.dUnits = 1
                    gActiveCAD.AddCircle(0, 0, 2, 0)
                    LflStart.Forms.frmEditor.btnOffset.PerformClick()
                    Dim dock = LflStart.Forms.frmDocker
                    Assert.True(dock.fraOF.Visible)
                    dock.txtOF.Text = "0.5"
                    dock.cmdOFApply.PerformClick()
                    Clicks({2, 0}, {3, 0})
                    CADMouseEvents.CloseDocker()

                    ' a circle's points: its centre, then one on it
                    Dim lHandle As Long
                    Dim dX0, dY0, dX1, dY1 As Double
                    Assert.Equal(2, LflStart.EntityCount(gActiveCAD))
                    gActiveCAD.Last(lHandle)
                    gActiveCAD.GetPoint(lHandle, 0, dX0, dY0)
                    gActiveCAD.GetPoint(lHandle, 1, dX1, dY1)
                    Assert.Equal(2.5, Math.Sqrt((dX1 - dX0) ^ 2 + (dY1 - dY0) ^ 2), 6)
                End Sub)
        End Sub

        ''' <summary>Radial Copy: the panel's span and number of copies about the centre clicked.</summary>
        <Fact>
        Public Sub RadialCopyTurnsCopiesAboutClickedCentre()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    gActiveCAD.AddLine(2, 0, 4, 0)
                    gActiveCAD.SelectAll()
                    LflStart.Forms.frmEditor.btnCopyRadial.PerformClick()
                    Dim dock = LflStart.Forms.frmDocker
                    Assert.True(dock.fraRC.Visible)
                    dock.txtRCDeg.Text = "90"
                    dock.txtRCCopies.Text = "3"
                    dock.cmdRCApply.PerformClick()
                    Clicks({0, 0})
                    CADMouseEvents.CloseDocker()

                    Dim lHandle As Long
                    Dim dX, dY As Double
                    Assert.Equal(4, LflStart.EntityCount(gActiveCAD))
                    gActiveCAD.Last(lHandle)
                    gActiveCAD.GetPoint(lHandle, 1, dX, dY)
                    Assert.Equal(0.0, dX, 6)
                    Assert.Equal(4.0, dY, 6)
                End Sub)
        End Sub

        ''' <summary>Radial Copy and Offset with a field left empty show its message and draw nothing.</summary>
        <Fact>
        Public Sub EmptyPanelFieldsShowTheirMessages()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    gActiveCAD.AddLine(2, 0, 4, 0)
                    gActiveCAD.SelectAll()
                    LflStart.Forms.frmEditor.btnCopyRadial.PerformClick()
                    Dim dock = LflStart.Forms.frmDocker
                    dock.txtRCDeg.Text = ""
                    dock.txtRCCopies.Text = ""
                    Assert.Equal({"Please enter the angle between copies."}, LflHelpTests.RunAnsweringDialogs(Sub() dock.cmdRCApply.PerformClick()))
                    dock.txtRCDeg.Text = "90"
                    Assert.Equal({"Please enter the number of copies."}, LflHelpTests.RunAnsweringDialogs(Sub() dock.cmdRCApply.PerformClick()))
                    CADMouseEvents.CloseDocker()

                    LflStart.Forms.frmEditor.btnOffset.PerformClick()
                    dock = LflStart.Forms.frmDocker
                    dock.txtOF.Text = ""
                    Assert.Equal({"Please enter the offset distance."}, LflHelpTests.RunAnsweringDialogs(Sub() dock.cmdOFApply.PerformClick()))
                    CADMouseEvents.CloseDocker()
                    Assert.Equal(1, LflStart.EntityCount(gActiveCAD))
                End Sub)
        End Sub

        ''' <summary>
        ''' Grid Settings: the panel's columns, rows and cell size draw the grid on layer 18; Grid
        ''' View hides and shows it, Grid Delete (answered Yes) removes it.
        ''' </summary>
        <Fact>
        Public Sub GridSettingsDrawGridThatViewHidesAndDeleteRemoves()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    udtGlobal.dUnits = 1
                    Dim frm = LflStart.Forms.frmEditor
                    frm.btnSetGrid.PerformClick()
                    Dim dock = LflStart.Forms.frmDocker
                    Assert.True(dock.fraGR.Visible)
                    dock.txtGRSts.Text = "2"
                    dock.txtGRRows.Text = "1"
                    dock.txtGRWidth.Text = "1"
                    dock.txtGRHeight.Text = "1"
                    dock.cmdGRApply.PerformClick()
                    ' two cells: four lines and a snap point each
                    Assert.Equal(10, LflStart.EntityCount(gActiveCAD))
                    Assert.True(gActiveCAD.GetLayerHasData(18))

                    frm.btnViewGrid.PerformClick()
                    Assert.False(gActiveCAD.GetLayerDisplay(18))
                    frm.btnViewGrid.PerformClick()
                    Assert.True(gActiveCAD.GetLayerDisplay(18))
                    LflHelpTests.RunAnsweringDialogs(Sub() frm.btnDeleteGrid.PerformClick(), "Yes")
                    Assert.False(gActiveCAD.GetLayerHasData(18))
                End Sub)
        End Sub

        ''' <summary>Calculate and Scale: the selection's length taken as From, scaled to the length typed.</summary>
        <Fact>
        Public Sub CalculateAndScaleScalesSelectionToLength()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    udtGlobal.dUnits = 1
                    udtGlobal.iUnits = 0
                    gActiveCAD.AddLine(0, 0, 10, 0)
                    gActiveCAD.SelectAll()
                    LflStart.Forms.frmEditor.btnCalcScale.PerformClick()
                    Dim f = LflStart.Forms.frmCalcScale
                    Assert.True(f.Visible)
                    f.TMSign0.PerformClick()
                    Assert.Equal("10", f.txtScaleFrom.Text)
                    f.txtScaleTo.Text = "5"
                    f.cmdCalcScaleApply.PerformClick()
                    f.Close()

                    Dim lHandle As Long
                    Dim dX0, dY0, dX1, dY1 As Double
                    gActiveCAD.PurgeErased()
                    gActiveCAD.Last(lHandle)
                    gActiveCAD.GetPoint(lHandle, 0, dX0, dY0)
                    gActiveCAD.GetPoint(lHandle, 1, dX1, dY1)
                    Assert.Equal(5.0, dX1 - dX0, 6)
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
