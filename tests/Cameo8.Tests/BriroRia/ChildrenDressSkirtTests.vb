Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The Dresses' Gored skirt: past the centre back gore, the second back gore seam lies halfway
    ''' between the first and the side seam, so the side back and side gores (layers 113, 114) are as wide as each
    ''' other, as the front's side front and side gores (109, 110) are.
    ''' </summary>
    <Collection("BriroRia")>
    Public Class ChildrenDressSkirtTests

        ''' <summary>How wide the lines of a layer reach across (a straight gore's width, at no seam allowance).</summary>
        Private Shared Function LayerWidth(cad As CADEngine.NET.CADControl, iLayer As Integer) As Double
            Dim dMin As Double = Double.MaxValue, dMax As Double = Double.MinValue
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                If cad.GetLayer(lHandle) = iLayer AndAlso cad.GetKind(lHandle) = KIND_LINE Then
                    For i As Integer = 0 To 1
                        Dim x, y As Double
                        cad.GetPoint(lHandle, i, x, y)
                        dMin = Math.Min(dMin, x) : dMax = Math.Max(dMax, x)
                    Next
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Assert.True(dMax > dMin, "layer " & iLayer & " is empty")
            Return dMax - dMin
        End Function

        <Fact>
        Public Sub GoredSkirt_TheBackSideGoresAreAsWideAsEachOther()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnDresses"), frmDresses)
            Application.DoEvents()
            ChildrenStart.Boxes.Clear()
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            frm.cmbSeams.SelectedIndex = frm.cmbSeams.Properties.Items.IndexOf(0.0)
            Application.DoEvents()
            frm.lstSkirtStyles.SelectedItem = "Gored"
            Assert.Equal("Gored", frm.lstSkirtStyles.Text)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.lstSkirtStyles, {EventArgs.Empty})
            Application.DoEvents()
            Assert.Equal("Gored", udtStyleText.LStyle)
            Assert.Equal(LayerWidth(frm.CAD1, 109), LayerWidth(frm.CAD1, 110), 3)
            Assert.Equal(LayerWidth(frm.CAD1, 113), LayerWidth(frm.CAD1, 114), 3)
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>The Toddlers' Two Piece Dress with a Gored skirt names its skirt front on the pattern, as its back.</summary>
        <Fact>
        Public Sub ToddlersGoredSkirt_TheFrontIsNamedAsTheBack()
            ChildrenStart.SaveAndLoadChart("Kids Little", "3 T", 22, 21, 22)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnToddlers"), frmToddlers)
                frm.lstMainStyles.SelectedItem = "Two Piece Dress"
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.lstMainStyles, {EventArgs.Empty})
                Application.DoEvents()
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.optSkirt4, {EventArgs.Empty})
                Application.DoEvents()
                Assert.Equal("Gored", udtStyleText.LStyle)
                Dim lstLabels As New List(Of String)
                Dim lHandle As Long
                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                While bOK
                    lstLabels.Add(frm.CAD1.GetTextString(lHandle))
                    bOK = frm.CAD1.NextValid(lHandle)
                End While
                Assert.Contains("Pattern: Skirt Back", lstLabels)
                Assert.Contains("Pattern: Skirt Front", lstLabels)
            Finally
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("Kids Little")
            End Try
        End Sub

    End Class

End Namespace
