Imports Xunit

''' <summary>
''' Pattern Design, drawing tools: each toolbar button's tool id run as the button does,
''' its points taken as clicked on the drafting screen (absolute entry).
''' </summary>
<Collection("CameoPDS8")>
Public Class PatternDesignDrawToolTests
    Implements IDisposable

    Private ReadOnly cad As CADEngine.NET.CADControl

    Public Sub New()
        cad = PatternDesignHomeAndDraftingTests.ToolDrafting()
        ' a fresh drawing (New asks nothing for an unchanged one)
        CameoPDS8.modGlobals.gbDrawingHasChanged = False
        Tool(2054)
        cad.SetRelativeMode(False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cad.AbortTool()
        cad.SetRelativeMode(True)
    End Sub

    Private Shared Sub Tool(ByVal lTool As Integer)
        PatternDesignHomeAndDraftingTests.Tool(lTool)
    End Sub

    ' the last object drawn and its kind
    Private Function LastKind(ByRef lHandle As Long) As Long
        cad.Last(lHandle)
        Return cad.GetKind(lHandle)
    End Function

    ' Arc: start and end points, then a point it passes through
    <Fact>
    Public Sub ArcThroughThreePoints()
        Tool(2004)
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                      cad.SetXYPoint(0, 0)
                                                      cad.SetXYPoint(4, 0)
                                                      cad.SetXYPoint(2, 2)
                                                  End Sub))
        Dim lHandle As Long
        Assert.Equal(CLng(CameoPDS8.Constants.objArcs), LastKind(lHandle))
        Dim x, y As Double
        cad.GetPoint(lHandle, 2, x, y)
        Assert.Equal(4.0, x, 6) : Assert.Equal(0.0, y, 6)
    End Sub

    ' Circle: centre, then a point on it, which the prompt asks for
    <Fact>
    Public Sub CircleFromCentreAndPoint()
        Tool(2033)
        Dim sPrompt As String = String.Empty
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                      cad.SetXYPoint(5, 5)
                                                      ' the message event a mouse move raises
                                                      cad.FireOnNewMessage()
                                                      sPrompt = CameoPDS8.modControlArrays.lblCmd.Text
                                                      cad.SetXYPoint(8, 9)
                                                  End Sub))
        Assert.Equal("Select a point on the circle.", sPrompt)
        Dim lHandle As Long
        Assert.Equal(CLng(CameoPDS8.Constants.objCircles), LastKind(lHandle))
        Dim x, y As Double
        cad.GetPoint(lHandle, 0, x, y)
        Assert.Equal(5.0, x, 6) : Assert.Equal(5.0, y, 6)
    End Sub

    ' Line from the touch keypad: the start clicked, the length keyed (3 . 5) and Enter Key
    <Fact>
    Public Sub LineLengthFromKeypad()
        Dim frm = CameoPDS8.My.MyProject.Forms.frmPatterns
        Tool(2120)
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                      cad.SetXYPoint(1, 1)
                                                      frm.btn3.PerformClick() : frm.btnDec.PerformClick() : frm.btn5.PerformClick()
                                                      Assert.Equal("3.5", frm.lblCmd.Text)
                                                      frm.btnEnter.PerformClick()
                                                  End Sub))
        Dim lHandle As Long
        Assert.Equal(CLng(CameoPDS8.Constants.objLines), LastKind(lHandle))
        Dim x0, y0, x1, y1 As Double
        cad.GetPoint(lHandle, 0, x0, y0) : cad.GetPoint(lHandle, 1, x1, y1)
        Assert.Equal(1.0, x0, 6) : Assert.Equal(1.0, y0, 6)
        Assert.Equal(3.5, Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2), 6)
    End Sub

    ' Curve: a point each click; Escape ends it with the points clicked
    <Fact>
    Public Sub CurveThroughClickedPoints()
        Tool(2031)
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                      cad.SetXYPoint(0, 0)
                                                      cad.SetXYPoint(3, 2)
                                                      cad.SetXYPoint(6, 0)
                                                  End Sub))
        cad.AbortTool()
        Dim lHandle As Long
        cad.Last(lHandle)
        Assert.Equal(1, PatternDesignHomeAndDraftingTests.Count(cad))
        Dim x, y As Double
        cad.GetPoint(lHandle, 2, x, y)
        Assert.Equal(6.0, x, 6) : Assert.Equal(0.0, y, 6)
    End Sub

    ' Text: a click places the text editor; its Apply puts the text typed at the point clicked
    <Fact>
    Public Sub TextPlacedAtClick()
        Tool(2241)
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                      cad.SetXYPoint(2, 3)
                                                  End Sub))
        Dim ed = CameoPDS8.My.MyProject.Forms.frmTextEditor
        Assert.True(ed.Visible)
        ed.rtfEdit.Text = "CENTER FRONT"
        ed.btnApply.PerformClick()
        Dim lHandle As Long
        Assert.Equal(CLng(CameoPDS8.Constants.objText), LastKind(lHandle))
        Assert.Equal("CENTER FRONT", cad.GetTextString(lHandle))
        Assert.False(ed.Visible)
    End Sub

End Class
