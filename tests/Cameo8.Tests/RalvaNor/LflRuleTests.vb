Imports Xunit

Namespace Global.RalvaNor.Tests

    ''' <summary>Rules the Line for Line jobs rest on.</summary>
    <Collection("RalvaNor")>
    Public Class LflRuleTests

        ''' <summary>Rotate by units: the angle is the arc length over the radius (011's rule).</summary>
        <Fact>
        Public Sub RotationAngleIsArcOverRadius()
            Dim p0, p1 As Point2d
            p1.X = 3 : p1.Y = 4
            Assert.Equal(1.2, CalcRotationAngle(p0, p1, 6), 9)
        End Sub

        ''' <summary>The designer keeps a step's choices in the columns the loaders read back.</summary>
        <Theory>
        <InlineData("Front Neckline", "FNeck", "FNeckline")>
        <InlineData("Hemline Sweep", "HemSweep", "HemlineSweep")>
        <InlineData("Sleeve Style", "SleeveStyle", "SleeveStyle")>
        <InlineData("Kimono/Dolman Underarm Style", "KimonoDolmanUnderarmStyle", "KimonoDolmanUnderarmStyle")>
        <InlineData("Integrated Pocket", "IntegratedPocket", "LPocket")>
        Public Sub StepColumnsAndStyleFields(sNav As String, sColumn As String, sField As String)
            Assert.Equal(sColumn, frmDesigner.StepColumn(sNav))
            Assert.Equal(sField, frmDesigner.StyleField(sColumn))
        End Sub

        ''' <summary>Drawing symbols: the style body, then each chosen option by garment, name and value.</summary>
        <Fact>
        Public Sub StyleSymbolNamesFollowChoices()
            giGarmentType = gnBLOUSE
            udtStyle = New NewStyle
            udtStyle.UStyle = 3
            udtStyle.FNeckline = 2
            Dim names = StyleSymbolNames("Blouse")
            Assert.Equal("BlouseStyle3", names(0))
            Assert.Contains("BlouseFNeckline2", names)
            Assert.DoesNotContain("BlouseUStyle3", names)

            giGarmentType = gnSKIRT
            udtStyle = New NewStyle
            udtStyle.LStyle = 2
            Assert.Equal("SkirtStyle2", StyleSymbolNames("Skirt")(0))
        End Sub

        ''' <summary>
        ''' The men's designer draws a historic style in the front and the back view from the
        ''' historic libraries, here its accessories library holding the style's two symbols.
        ''' </summary>
        <Fact>
        Public Sub MensHistoricStyleIsDrawnFrontAndBack()
            LflStart.Ui(
                Sub()
                    gsFormFlag = "frmMDesigner"
                    GarmentToolbars("tbHome")
                    LflStart.Forms.frmWelcome.btnMen.PerformClick()
                    Application.DoEvents()
                    Dim frm As frmDesigner = LflStart.Forms.frmMDesigner
                    frm.mnuGarment.LinksPersistInfo.Select(Function(l) l.Item).First(Function(i) CInt(i.Tag) = gnHISTORIC).PerformClick()
                    Dim sLib As String = gsMDrawingsPath & "Historic\AccessoriesSymbols.las"
                    Dim abLib As Byte() = IO.File.ReadAllBytes(sLib)
                    Try
                        Dim sStyle As String = StyleSymbolNames("Historic")(0)
                        Dim cad As New CADEngine.NET.CADControl With {.Size = New Size(400, 300)}
                        Dim lHandle As Long
                        cad.AddLine(0, 0, 10, 0) : cad.Last(lHandle) : cad.SetSelected(lHandle, True) : cad.SymbolCreate(sStyle & "Front", 0, 0) : cad.DeSelectAll()
                        cad.AddLine(0, 0, 0, 10) : cad.Last(lHandle) : cad.SetSelected(lHandle, True) : cad.SymbolCreate(sStyle & "Back", 0, 0) : cad.DeSelectAll()
                        Assert.True(cad.SaveLAS(sLib))
                        frm.DrawStyle()
                        Assert.Equal(1, LflStart.EntityCount(frm.CAD2))
                        Assert.Equal(1, LflStart.EntityCount(frm.CAD3))
                    Finally
                        IO.File.WriteAllBytes(sLib, abLib)
                    End Try
                End Sub)
        End Sub

        ''' <summary>frmOpenCAD's column sort: numbers as numbers, then the other way on a second click.</summary>
        <Fact>
        Public Sub FileListSortsNumbersThenInverts()
            LflStart.Ui(
                Sub()
                    Dim lvw As New ListView
                    For Each s As String In {"10", "9", "100"}
                        lvw.Items.Add(New ListViewItem({"x", s}))
                    Next
                    Dim sorter As New ListViewItemSorterClass
                    sorter.Column = 1
                    sorter.ColumnType = sorter.DetectColumnType(lvw, 1)
                    Assert.Equal(ListViewItemSorterClass.SortColumnType.Number, sorter.ColumnType)
                    Dim items As ListViewItem() = lvw.Items.Cast(Of ListViewItem)().ToArray()
                    sorter.InvertSortOrder()
                    Array.Sort(items, sorter)
                    Assert.Equal({"9", "10", "100"}, items.Select(Function(i) i.SubItems(1).Text).ToArray())
                    sorter.InvertSortOrder()
                    Array.Sort(items, sorter)
                    Assert.Equal({"100", "10", "9"}, items.Select(Function(i) i.SubItems(1).Text).ToArray())
                End Sub)
        End Sub

        ''' <summary>The docker frame each editor tool opens: the tool's engine command id.</summary>
        <Fact>
        Public Sub DockerToolsAreEngineCommandIds()
            Assert.Equal(lorrira.Defines.CMD_LPTool, CInt(CTypes.cmLocateSetPoint))
            Assert.Equal(lorrira.Defines.CMD_OffsetTool, CInt(CTypes.cmOffset))
            Assert.Equal(lorrira.Defines.CMD_RUTool, CInt(CTypes.cmRoundCorner))
            Assert.Equal(lorrira.Defines.CMD_SQTool, CInt(CTypes.cmSquareCorner))
            Assert.Equal(lorrira.Defines.CMD_ZoomWindowTool, CInt(CTypes.cmZoomRectangle))
        End Sub

    End Class

End Namespace
