Imports Xunit

''' <summary>
''' Pattern Design, modify tools: each toolbar button's tool id run as the button does,
''' on a selection where the tool needs one; option panels (frmDocker) filled and applied as a user
''' does; points taken as clicked (absolute entry).
''' </summary>
<Collection("CameoPDS8")>
Public Class PatternDesignEditToolTests
    Implements IDisposable

    Private ReadOnly cad As CADEngine.NET.CADControl
    Private ReadOnly dock As CameoPDS8.frmDocker

    Public Sub New()
        cad = PatternDesignHomeAndDraftingTests.ToolDrafting()
        ' a fresh drawing (New asks nothing for an unchanged one)
        CameoPDS8.modGlobals.gbDrawingHasChanged = False
        Tool(2054)
        cad.SetRelativeMode(False)
        dock = CameoPDS8.My.MyProject.Forms.frmDocker
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cad.AbortTool()
        If CameoPDS8.modGlobals.gbShowDocker Then CameoPDS8.CADMouseEvents.CloseDocker()
        cad.SetRelativeMode(True)
    End Sub

    Private Shared Sub Tool(ByVal lTool As Integer)
        PatternDesignHomeAndDraftingTests.Tool(lTool)
    End Sub

    ' a line, selected
    Private Function SelectedLine(ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double) As Long
        cad.AddLine(x0, y0, x1, y1)
        Dim lHandle As Long
        cad.Last(lHandle)
        cad.DeSelectAll()
        cad.Select(lHandle)
        Return lHandle
    End Function

    Private Function Length(ByVal lHandle As Long) As Double
        Dim x0, y0, x1, y1 As Double
        cad.GetPoint(lHandle, 0, x0, y0) : cad.GetPoint(lHandle, 1, x1, y1)
        Return Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2)
    End Function

    ' Copy: the copy panel's number of copies, then base and target points
    <Fact>
    Public Sub CopyMakesTheCopiesAsked()
        SelectedLine(0, 0, 4, 0)
        Tool(2035)
        Assert.True(dock.fraCO.Visible)
        dock.txtCO.Text = "2"
        dock.cmdCOApply.PerformClick()
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                      cad.SetXYPoint(0, 0)
                                                      cad.SetXYPoint(0, 1)
                                                  End Sub))
        Assert.Equal(3, PatternDesignHomeAndDraftingTests.Count(cad))
    End Sub

    ' Rotate: about the first point, to the direction of the second
    <Fact>
    Public Sub RotateTurnsSelectionToSecondPoint()
        Dim lHandle = SelectedLine(0, 0, 4, 0)
        Tool(2194)
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                      cad.SetXYPoint(0, 0)
                                                      cad.SetXYPoint(0, 5)
                                                  End Sub))
        cad.Last(lHandle)
        Dim x, y As Double
        cad.GetPoint(lHandle, 1, x, y)
        Assert.Equal(0.0, x, 6) : Assert.Equal(4.0, y, 6)
    End Sub

    ' Scale: the scale panel's percentage, applied about the selection's centre
    <Fact>
    Public Sub ScaleByPanelPercentage()
        SelectedLine(0, 0, 4, 0)
        Tool(2229)
        Assert.True(dock.fraSZ.Visible)
        dock.txtSZ0.Text = "50" : dock.txtSZ1.Text = "50"
        dock.cmdSZApply.PerformClick()
        Dim lHandle As Long
        cad.Last(lHandle)
        Assert.Equal(2.0, Length(lHandle), 6)
    End Sub

    ' Calculated scale: a length of 0 to scale from is refused with a message, and the selection
    ' keeps its size
    <Fact>
    Public Sub CalcScaleRefusesZeroFromLength()
        Dim lHandle = SelectedLine(0, 0, 4, 0)
        Tool(1072)
        Dim calc = CameoPDS8.My.MyProject.Forms.frmCalcScale
        calc.txtScaleFrom.Text = "0" : calc.txtScaleTo.Text = "5"
        Assert.Equal({"Please enter a non-zero length to scale from."}, PatternDesignHomeAndDraftingTests.Boxes(Sub() calc.cmdCalcScaleApply.PerformClick()))
        Assert.Equal(4.0, Length(lHandle), 6)
        calc.Close()
    End Sub

    ' Ungroup Override: after Yes every selected protected symbol (a notch) is exploded, not only
    ' the first
    <Fact>
    Public Sub UngroupOverrideExplodesEverySelectedSymbol()
        For Each sName In {"Slit1", "Slit2"}
            SelectedLine(CDbl(sName.Substring(4)), 0, CDbl(sName.Substring(4)), 0.25)
            cad.SymbolCreate(sName, CDbl(sName.Substring(4)), 0)
            cad.SetDoNotExplodeDef(sName, True)
        Next
        cad.SelectAll()
        PatternDesignHomeAndDraftingTests.Scripted(Sub() Tool(1075), Sub(f As Form) DirectCast(f, CameoPDS8.frmDialog).btn2.PerformClick())
        Assert.Equal(0, cad.GetSymbolPlacementCount("Slit1"))
        Assert.Equal(0, cad.GetSymbolPlacementCount("Slit2"))
        Assert.Equal(2, PatternDesignHomeAndDraftingTests.Count(cad))
    End Sub

    ' Offset: the offset panel's distance; the object picked is copied to the side clicked
    <Fact>
    Public Sub OffsetCopiesAtPanelDistance()
        cad.AddLine(0, 0, 4, 0)
        Tool(2160)
        Assert.True(dock.fraOF.Visible)
        dock.txtOF.Text = "1"
        ' the tool's button again applies the panel
        Tool(2160)
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                      cad.SetXYPoint(2, 0)
                                                      cad.SetXYPoint(2, 3)
                                                  End Sub))
        Assert.Equal(2, PatternDesignHomeAndDraftingTests.Count(cad))
        Dim lHandle As Long
        cad.Last(lHandle)
        Dim x, y As Double
        cad.GetPoint(lHandle, 0, x, y)
        Assert.Equal(1.0, y, 6)
    End Sub

    ' Stretch: the points inside the window move from the base point to the target
    <Fact>
    Public Sub StretchMovesPointsInWindow()
        cad.AddLine(0, 0, 4, 0)
        Dim lHandle As Long
        cad.Last(lHandle)
        cad.AddLine(4, 0, 4, 3)
        Tool(2210)
        Tool(2224)
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                      cad.SetXYPoint(3, -1)
                                                      cad.SetXYPoint(5, 4)
                                                  End Sub))
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                      cad.SetXYPoint(4, 0)
                                                      cad.SetXYPoint(6, 0)
                                                  End Sub))
        cad.DeSelectAll()
        cad.SelectAll()
        Dim xMax As Double = 0
        If cad.FirstSelected(lHandle) Then
            Do
                Dim x, y As Double
                cad.GetPoint(lHandle, 1, x, y)
                xMax = Math.Max(xMax, x)
            Loop While cad.NextSelected(lHandle)
        End If
        cad.DeSelectAll()
        Assert.Equal(6.0, xMax, 6)
    End Sub

    ' Trim: the object picked is cut back to the target object
    <Fact>
    Public Sub TrimCutsToTarget()
        cad.AddLine(0, 0, 10, 0)
        cad.AddLine(5, -2, 5, 2)
        Tool(2110)
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                      cad.SetXYPoint(8, 0)
                                                      cad.SetXYPoint(5, 1)
                                                  End Sub))
        Dim lengths As New List(Of Double)
        Dim lHandle As Long
        cad.SelectAll()
        If cad.FirstSelected(lHandle) Then
            Do
                lengths.Add(Math.Round(Length(lHandle), 6))
            Loop While cad.NextSelected(lHandle)
        End If
        cad.DeSelectAll()
        Assert.Contains(5.0, lengths)
        Assert.DoesNotContain(10.0, lengths)
    End Sub

    ' Align: two points of the selection, then the two points they go to
    <Fact>
    Public Sub AlignMovesSelectionOntoTargetPoints()
        SelectedLine(0, 0, 4, 0)
        Tool(2001)
        ' the tool stays current for its four clicks
        Assert.Equal(2001L, CameoPDS8.modGlobals.glCurrUserTool)
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                     cad.SetXYPoint(0, 0)
                                                     cad.SetXYPoint(4, 0)
                                                     cad.SetXYPoint(10, 10)
                                                     cad.SetXYPoint(10, 14)
                                                 End Sub))
        Dim lHandle As Long
        cad.Last(lHandle)
        Dim x0, y0, x1, y1 As Double
        cad.GetPoint(lHandle, 0, x0, y0) : cad.GetPoint(lHandle, 1, x1, y1)
        Assert.Equal(10.0, x0, 6) : Assert.Equal(10.0, y0, 6)
        Assert.Equal(10.0, x1, 6) : Assert.Equal(14.0, y1, 6)
    End Sub

    ' Segment: the segment panel's number of pieces
    <Fact>
    Public Sub SegmentSplitsIntoPanelCount()
        SelectedLine(0, 0, 4, 0)
        Tool(2215)
        Assert.True(dock.fraSG.Visible)
        dock.txtSG.Text = "4"
        dock.cmdSGApply.PerformClick()
        Assert.Equal(4, PatternDesignHomeAndDraftingTests.Count(cad))
    End Sub

    ' Selection filter tools 4001 and 4002: all objects of the selected one's line type, then width
    <Fact>
    Public Sub SelectionFilterMatchesLineTypeThenWidth()
        cad.AddLine(0, 1, 4, 1)
        Dim lB As Long
        cad.Last(lB)
        Dim lA = SelectedLine(0, 0, 4, 0)
        cad.SetLineType(lA, 18) : cad.SetLineWidth(lB, 3)
        Tool(4001)
        Assert.True(cad.IsSelected(lA)) : Assert.False(cad.IsSelected(lB))
        cad.DeSelectAll() : cad.Select(lB)
        Tool(4002)
        Assert.True(cad.IsSelected(lB)) : Assert.False(cad.IsSelected(lA))
    End Sub

End Class
