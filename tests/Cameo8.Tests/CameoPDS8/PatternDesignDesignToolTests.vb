Imports Xunit

''' <summary>
''' Pattern Design, the Design menu's tools on the sample bodice (centre front x = 0,
''' hem y = 0 with the waist dart's legs from (3,0) and (6,0) to its apex (4.5,3.5), side seam
''' (9.5,0) to (10,9), shoulder (10.5,16) to (4,17)): each tool's points taken as clicked, the
''' section picked through the selection panel, then its option panel filled and applied as a
''' user does; and the other panels Pattern Design's tools open on frmDocker.
''' </summary>
<Collection("CameoPDS8")>
Public Class PatternDesignDesignToolTests
    Implements IDisposable

    Private ReadOnly cad As CADEngine.NET.CADControl

    Public Sub New()
        cad = PatternDesignHomeAndDraftingTests.ToolDrafting()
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

    Private Shared ReadOnly Property Dock As CameoPDS8.frmDocker
        Get
            Return CameoPDS8.My.MyProject.Forms.frmDocker
        End Get
    End Property

    Private Sub Clicks(ByVal ParamArray xy() As Double)
        Assert.Empty(PatternDesignHomeAndDraftingTests.Boxes(Sub()
                                                     For i As Integer = 0 To xy.Length - 1 Step 2
                                                         cad.SetXYPoint(xy(i), xy(i + 1))
                                                     Next
                                                 End Sub))
    End Sub

    ' a click on a panel's option (a CheckEdit raises Click as a user's click does)
    Private Shared Sub Press(ByVal ctl As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, New Object() {EventArgs.Empty})
    End Sub

    ' the boxes a panel's Apply brings up
    Private Shared Function Apply(ByVal btn As Button) As List(Of String)
        Return PatternDesignHomeAndDraftingTests.Boxes(Sub() btn.PerformClick())
    End Function

    ' the selection panel (which the tool opens once its points are taken): a crossing box or a
    ' window (its button) around the section, then Apply, which opens the tool's own panel
    Private Sub SelectSection(ByVal btn As Button, ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double)
        Assert.True(Dock.fraSE.Visible)
        btn.PerformClick()
        Clicks(x0, y0, x1, y1)
        Assert.Empty(Apply(Dock.cmdSEApply))
    End Sub

    ' how many lines of the drawing run between the two points (either way round)
    Private Function Lines(ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double) As Integer
        Dim n As Integer = 0
        Dim lHandle As Long
        cad.SelectAll()
        If cad.FirstSelected(lHandle) Then
            Do
                If cad.GetKind(lHandle) = CameoPDS8.Constants.objLines Then
                    Dim a, b, c, d As Double
                    cad.GetPoint(lHandle, 0, a, b) : cad.GetPoint(lHandle, 1, c, d)
                    Dim near = Function(px As Double, py As Double, qx As Double, qy As Double) Math.Abs(px - qx) < 0.0001 AndAlso Math.Abs(py - qy) < 0.0001
                    If (near(a, b, x0, y0) AndAlso near(c, d, x1, y1)) OrElse (near(a, b, x1, y1) AndAlso near(c, d, x0, y0)) Then n += 1
                End If
            Loop While cad.NextSelected(lHandle)
        End If
        cad.DeSelectAll()
        Return n
    End Function

    ' the slash line drawn at x = 7 from the hem to the shoulder
    Private Const ShoulderY As Double = 16 + 3.5 / 6.5

    ' Slash/Spread: the slash line picked, the side section picked; the spread panel asks for the
    ' amount and the direction, then moves the section by them
    <Fact>
    Public Sub SlashSpreadMovesSectionByPanel()
        cad.AddLine(7, 0, 7, ShoulderY)
        Tool(2223)
        Clicks(7, 8)
        SelectSection(Dock.cmdSE1, 7.05, -1, 12, 18)
        Assert.True(Dock.fraSS.Visible)
        Dock.txtSS.Text = ""
        Assert.Equal({"Enter the spread amount."}, Apply(Dock.cmdSSApply))
        Dock.txtSS.Text = "1.5"
        Assert.Equal({"Choose the spread direction."}, Apply(Dock.cmdSSApply))
        ' Right
        Dock.optSSDirection1.PerformClick()
        Assert.Empty(Apply(Dock.cmdSSApply))
        Assert.False(CameoPDS8.modGlobals.gbShowDocker)
        ' the side seam and the hem's side part 1.5 to the right; the front stays
        Assert.Equal(1, Lines(11, 0, 11.5, 9))
        Assert.Equal(1, Lines(8.5, 0, 11, 0))
        Assert.Equal(1, Lines(6, 0, 7, 0))
        Assert.Equal(1, Lines(7, 0, 7, ShoulderY))
    End Sub

    ' Slash/Pivot: the pivot point (shoulder end of the slash) and, as its prompt asks, the slash's
    ' other end on the hem picked, the side section picked; the pivot panel turns it about the
    ' pivot so that the slash opens the amount
    <Fact>
    Public Sub SlashPivotTurnsSectionByPanel()
        cad.AddLine(7, 0, 7, ShoulderY)
        Tool(2226)
        Clicks(7, ShoulderY)
        Assert.Equal("Select the other end of the slash line, on the seam the slash opens.", CameoPDS8.modControlArrays.lblCmd.Text)
        Clicks(7, 0)
        SelectSection(Dock.cmdSE1, 7.05, -1, 12, 18)
        Assert.True(Dock.fraSV.Visible)
        Dock.txtSV.Text = ""
        Assert.Equal({"Enter the pivot amount."}, Apply(Dock.cmdSVApply))
        Dock.txtSV.Text = "1"
        Assert.Equal({"Choose the pivot direction."}, Apply(Dock.cmdSVApply))
        ' Clockwise
        Press(Dock.optSV1)
        Assert.Empty(Apply(Dock.cmdSVApply))
        ' the hem's side part now starts 1 from the slash's foot, turned clockwise about the pivot
        Dim dAngle As Double = -2 * Math.Asin(0.5 / ShoulderY)
        Dim turn = Function(x As Double, y As Double) New Double() {7 + (x - 7) * Math.Cos(dAngle) - (y - ShoulderY) * Math.Sin(dAngle),
                                                                    ShoulderY + (x - 7) * Math.Sin(dAngle) + (y - ShoulderY) * Math.Cos(dAngle)}
        Dim a = turn(7, 0), b = turn(9.5, 0)
        Assert.Equal(1, Lines(a(0), a(1), b(0), b(1)))
        Assert.Equal(1.0, Math.Sqrt((a(0) - 7) ^ 2 + a(1) ^ 2), 6)
        Assert.True(a(0) < 7)
        Assert.Equal(1, Lines(6, 0, 7, 0))
    End Sub

    ' Dart Transfer: the new dart position on the side seam, the apex and the legs' ends picked,
    ' the dart's second leg and the hem beyond it picked; the transfer panel turns them about the
    ' apex by its share of the dart, so 100 % clockwise closes the waist dart
    <Fact>
    Public Sub DartTransferTurnsSectionByPanel()
        Tool(2053)
        Clicks(9.75, 4.5, 4.5, 3.5, 6, 0, 3, 0)
        SelectSection(Dock.cmdSE2, 4.4, -1, 11, 4.4)
        Assert.True(Dock.fraDT.Visible)
        Dock.txtDT.Text = ""
        Assert.Equal({"Enter the dart transfer amount."}, Apply(Dock.cmdDTApply))
        Dock.txtDT.Text = "100"
        Assert.Equal({"Choose the rotation direction."}, Apply(Dock.cmdDTApply))
        ' Clockwise
        Press(Dock.optDT1)
        Assert.Empty(Apply(Dock.cmdDTApply))
        ' the dart's second leg lies on its first
        Assert.Equal(2, Lines(4.5, 3.5, 3, 0))
        Assert.Equal(0, Lines(4.5, 3.5, 6, 0))
        ' the slash, drawn to the apex, stays
        Assert.Equal(1, Lines(9.75, 4.5, 4.5, 3.5))
    End Sub

    ' Move Dart Point: the line the apex moves along (the dart's centre), both legs and, as the
    ' fourth prompt asks, the apex picked; the panel's distance moves the apex along it and redraws
    ' the legs to it
    <Fact>
    Public Sub MoveDartPointByPanel()
        cad.AddLine(4.5, 3.5, 4.5, 0)
        Tool(2131)
        Clicks(4.5, 1.5, 3.75, 1.75, 5.25, 1.75)
        Assert.Equal("Select the dart apex, at the end of the first line; it moves along that line.", CameoPDS8.modControlArrays.lblCmd.Text)
        Clicks(4.5, 3.5)
        Assert.True(Dock.fraMD.Visible)
        Dock.txtMD.Text = ""
        Assert.Equal({"Enter the distance to move the dart point."}, Apply(Dock.cmdMDApply))
        Dock.txtMD.Text = "1"
        Assert.Empty(Apply(Dock.cmdMDApply))
        Assert.Equal(1, Lines(4.5, 0, 4.5, 2.5))
        Assert.Equal(1, Lines(3, 0, 4.5, 2.5))
        Assert.Equal(1, Lines(6, 0, 4.5, 2.5))
        Assert.Equal(0, Lines(3, 0, 4.5, 3.5))
    End Sub

    ' The other panels Pattern Design's tools open on frmDocker: each Apply reaches its event,
    ' which asks for the field left empty
    <Fact>
    Public Sub OtherPanelsApplyTheirEvents()
        Dim selectLine = Sub()
                             cad.AddLine(0, 20, 4, 20)
                             Dim lHandle As Long
                             cad.Last(lHandle)
                             cad.DeSelectAll()
                             cad.Select(lHandle)
                         End Sub
        ' Mitre
        Tool(2137)
        Assert.True(Dock.fraMT.Visible)
        Dock.txtMT0.Text = ""
        Assert.Equal({"Please enter both mitre distances."}, Apply(Dock.cmdMTApply))
        CameoPDS8.CADMouseEvents.CloseDocker()
        ' Rounding
        Tool(2195)
        Assert.True(Dock.fraRN.Visible)
        Dock.txtRN.Text = ""
        Assert.Equal({"Enter the rounding radius."}, Apply(Dock.cmdRNApply))
        CameoPDS8.CADMouseEvents.CloseDocker()
        ' Radial copy, on the selection
        selectLine()
        Tool(2041)
        Assert.True(Dock.fraRC.Visible)
        Dock.txtRCDeg.Text = ""
        Assert.Equal({"Please enter the span angle."}, Apply(Dock.cmdRCApply))
        CameoPDS8.CADMouseEvents.CloseDocker()
        ' Rotate by units: the selection, its pivot and a point
        selectLine()
        Tool(2198)
        Clicks(0, 20, 4, 20)
        Assert.True(Dock.fraRU.Visible)
        Dock.txtRU.Text = ""
        Assert.Equal({"Please enter the distance to rotate."}, Apply(Dock.cmdRUApply))
        CameoPDS8.CADMouseEvents.CloseDocker()
        ' Square line: the selected line's end
        selectLine()
        Tool(2230)
        Clicks(0, 20)
        Assert.True(Dock.fraSQ.Visible)
        Dock.txtSQ.Text = ""
        Assert.Equal({"Please enter the length of the square line."}, Apply(Dock.cmdSQApply))
        CameoPDS8.CADMouseEvents.CloseDocker()
        ' Specification: the dimension's two ends
        Tool(2218)
        Clicks(0, 20, 4, 20)
        Assert.True(Dock.fraSK.Visible)
        Dock.txtSK.Text = ""
        Assert.Equal({"Please enter measurement."}, Apply(Dock.cmdSKApply))
    End Sub

End Class
