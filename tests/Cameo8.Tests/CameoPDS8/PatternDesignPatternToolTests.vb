Imports Xunit

''' <summary>
''' Pattern Design, the pattern tools (true dart, true pleats, fold-out, seam
''' allowance, symbols, grid) and the tape measure and size manager, each from its toolbar button's
''' tool id, its points clicked (absolute entry) and its option panel applied as a user does.
''' </summary>
<Collection("CameoPDS8")>
Public Class PatternDesignPatternToolTests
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
        If CameoPDS8.modGlobals.gbShowDocker Then CameoPDS8.CADMouseEvents.CloseDocker()
        cad.SetRelativeMode(True)
    End Sub

    Private Shared Sub Tool(ByVal lTool As Integer)
        PatternDesignHomeAndDraftingTests.Tool(lTool)
    End Sub

    Private Sub Clicks(ByVal ParamArray xy() As Double)
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                     For i As Integer = 0 To xy.Length - 1 Step 2
                                                         cad.SetXYPoint(xy(i), xy(i + 1))
                                                     Next
                                                 End Sub))
    End Sub

    ' True dart: the seam clicked is mirrored over the first leg and closed with legs to the
    ' dart point; the last leg drawn runs from the dart point, on the dart layer
    <Fact>
    Public Sub TrueDartDrawsLegsToDartPoint()
        cad.AddLine(0, 0, 2, 0)
        Tool(2240)
        Clicks(1, 0, 2, 0, 3, -5, 4, 0)
        Dim lHandle As Long
        cad.Last(lHandle)
        Dim x, y As Double
        cad.GetPoint(lHandle, 0, x, y)
        Assert.Equal(3.0, x, 6) : Assert.Equal(-5.0, y, 6)
        Assert.Equal(40L, cad.GetLayer(lHandle))
    End Sub

    ' True pleats: the seam clicked is folded over the pleat; the pleat's top closes at the
    ' middle of its two fold lines
    <Fact>
    Public Sub TruePleatsFoldsSeamToPleatMiddle()
        cad.AddLine(0, 0, 2, 0)
        Tool(2243)
        Clicks(1, 0, 2, 0, 2, -5, 4, 0, 4, -5)
        Dim lHandle As Long
        cad.Last(lHandle)
        Dim x0, y0, x1, y1 As Double
        cad.GetPoint(lHandle, 0, x0, y0) : cad.GetPoint(lHandle, 1, x1, y1)
        Assert.Equal(4.0, x0, 6) : Assert.Equal(0.0, y0, 6)
        Assert.Equal(3.0, x1, 6) : Assert.Equal(0.0, y1, 6)
    End Sub

    ' Fold-out: three seams clicked, then the fold panel's width and direction applied
    <Fact>
    Public Sub FoldOutAddsFoldFromPanel()
        cad.AddLine(0, 0, 0, 10)
        cad.AddLine(0, 10, 5, 10)
        cad.AddLine(0, 0, 5, 0)
        Dim n As Integer = PatternDesignHomeAndDraftingTests.Count(cad)
        Tool(2082)
        Clicks(0, 5, 2, 10, 2, 0)
        Dim dock = CameoPDS8.My.MyProject.Forms.frmDocker
        Assert.True(dock.fraFD.Visible)
        dock.txtFD.Text = "2"
        dock.optFD0.PerformClick()
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub() dock.cmdFDApply.PerformClick()))
        Assert.True(PatternDesignHomeAndDraftingTests.Count(cad) > n)
        Assert.False(CameoPDS8.modGlobals.gbShowDocker)
    End Sub

    ' Seam allowance: the seam panel's allowance drawn around the selected pattern
    <Fact>
    Public Sub SeamAllowanceAroundSelection()
        cad.AddLine(0, 0, 4, 0) : cad.AddLine(4, 0, 4, 4) : cad.AddLine(4, 4, 0, 4) : cad.AddLine(0, 4, 0, 0)
        Tool(2210)
        Tool(2219)
        Dim dock = CameoPDS8.My.MyProject.Forms.frmDocker
        Assert.True(dock.fraSL.Visible)
        dock.txtSL.Text = "1"
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub() dock.cmdSLApply.PerformClick()))
        Assert.True(PatternDesignHomeAndDraftingTests.Count(cad) > 4)
        Assert.False(CameoPDS8.modGlobals.gbShowDocker)
    End Sub

    ' Grid: the grid panel's cell size and count draw the grid on its layer; View Grid hides it
    <Fact>
    Public Sub GridDrawnFromPanelAndHidden()
        Tool(1076)
        Dim dock = CameoPDS8.My.MyProject.Forms.frmDocker
        ' no grid yet: View Grid opens the grid panel
        Assert.True(dock.fraGR.Visible)
        dock.txtGRHeight.Text = "2" : dock.txtGRWidth.Text = "3" : dock.txtGRRows.Text = "2" : dock.txtGRSts.Text = "2"
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub() dock.cmdGRApply.PerformClick()))
        Assert.True(cad.GetLayerHasData(CameoPDS8.modLayerConstants.lyGrid))
        Assert.True(cad.GetLayerDisplay(CameoPDS8.modLayerConstants.lyGrid))
        Tool(1076)
        Assert.False(cad.GetLayerDisplay(CameoPDS8.modLayerConstants.lyGrid))
    End Sub

    ' Symbols: the symbol panel's symbol placed where clicked, as the prompt asks
    <Fact>
    Public Sub SymbolPlacedAtClick()
        Tool(2182)
        Dim ob = CameoPDS8.My.MyProject.Forms.frmDockerOB
        Assert.True(ob.Visible)
        ' the symbol picked from the panel's list
        ob.cboYP.SelectedIndex = ob.cboYP.Properties.Items.IndexOf("Circle")
        ' a circle is placed in a direction, picked on the panel
        Assert.True(ob.optYPDirection0.Enabled)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ob.optYPDirection0, New Object() {EventArgs.Empty})
        ob.txtYPCopies.Text = "1"
        ob.txtYPDiam.Text = "0.5"
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub() ob.cmdYPApply.PerformClick()))
        Assert.Equal("Select where to place the symbol.", CameoPDS8.modControlArrays.lblCmd.Text)
        Clicks(3, 3)
        Assert.True(PatternDesignHomeAndDraftingTests.Count(cad) > 0)
    End Sub

    ' Symbols: crosses placed as several copies are a symbol each, not one symbol of all
    <Fact>
    Public Sub SymbolCrossCopiesAreOneSymbolEach()
        Tool(2182)
        Dim ob = CameoPDS8.My.MyProject.Forms.frmDockerOB
        ob.cboYP.SelectedIndex = ob.cboYP.Properties.Items.IndexOf("Cross")
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ob.optYPDirection1, New Object() {EventArgs.Empty})
        ob.txtYPCopies.Text = "2"
        ob.txtYPLength.Text = "0.5"
        ob.txtYPOffset.Text = "1"
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub() ob.cmdYPApply.PerformClick()))
        Clicks(3, 3)
        Assert.Equal(2, PatternDesignHomeAndDraftingTests.Count(cad))
    End Sub

    ' Escape on a panel closes it as its close button does, so the next panel's tool opens its
    ' panel at once: the decimal chart, then Measure Angle; the symbol panel, then the decimal chart
    <Fact>
    Public Sub EscapeClosesPanelForNextTool()
        Dim press = Sub(f As Form, k As Keys)
                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {New KeyEventArgs(k)})
                        If Not f.IsDisposed Then GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {New KeyPressEventArgs(ChrW(k))})
                    End Sub
        Tool(2050)
        Assert.True(CameoPDS8.My.MyProject.Forms.frmDockerMS.fraDC.Visible)
        press(CameoPDS8.My.MyProject.Forms.frmDockerMS, Keys.Escape)
        Assert.False(CameoPDS8.modGlobals.gbShowDocker)
        Tool(2130)
        Assert.True(CameoPDS8.My.MyProject.Forms.frmDockerMS.fraMA.Visible)
        CameoPDS8.CADMouseEvents.CloseDocker()
        Tool(2182)
        Assert.True(CameoPDS8.My.MyProject.Forms.frmDockerOB.Visible)
        press(CameoPDS8.My.MyProject.Forms.frmDockerOB, Keys.Escape)
        Assert.False(CameoPDS8.modGlobals.gbShowDocker)
        Tool(2050)
        Assert.True(CameoPDS8.My.MyProject.Forms.frmDockerMS.fraDC.Visible)
    End Sub

    ' Tape measure: its button opens the tape measure; the selected seams' lengths taken
    ' into it are added
    <Fact>
    Public Sub TapeMeasureAddsSeamLengths()
        CameoPDS8.modStructures.udtGlobal.RoundUnits = 3
        Tool(2242)
        Dim tm = CameoPDS8.My.MyProject.Forms.frmTapeMeas
        Assert.True(tm.Visible)
        tm.txtTM0.Text = "" : tm.txtTM1.Text = ""
        Dim lHandle As Long
        cad.AddLine(0, 0, 4, 0)
        cad.Last(lHandle)
        cad.Select(lHandle)
        tm.btnTM0.PerformClick()
        cad.DeSelectAll()
        cad.AddLine(0, 1, 0, 4)
        cad.Last(lHandle)
        cad.Select(lHandle)
        tm.btnTM1.PerformClick()
        cad.DeSelectAll()
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub() tm.TMSign0.PerformClick()))
        Assert.Equal("7", tm.lblTM0.Text)
        tm.Close()
    End Sub

    ' Size manager (its panel): the range's sizes listed; Hide turns the chosen size's
    ' layer off and marks it in the list
    <Fact>
    Public Sub SizeManagerHidesSizeLayer()
        CameoPDS8.modStructures.udtSizeRange.SizeRangeName = "Misses 6-16"
        CameoPDS8.modPDSRecords.LoadSizeRangeRecord()
        Tool(1073)
        Dim ob = CameoPDS8.My.MyProject.Forms.frmDockerOB
        Assert.True(ob.fraSizeMgr.Visible)
        Assert.Equal(6, ob.lstSizes.Items.Count)
        Assert.Equal("Size 10", ob.lstSizes.GetItemText(2))
        ob.lstSizes.SelectedIndex = 2
        ob.cmdSizeHide.PerformClick()
        Assert.False(cad.GetLayerDisplay(52))
        cad.SetLayerDisplay(52, True)
    End Sub

End Class
