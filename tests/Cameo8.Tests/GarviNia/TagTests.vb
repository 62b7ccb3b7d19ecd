Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' A sleeve, cuff or collar picked by name in a collection designer drafts that piece: the tag
    ''' tables give the numbers 004's dispatchers (DrawSleeve, DrawSleeveCuff, DrawCollar) read.
    ''' </summary>
    <Collection("Daywear")>
    Public Class TagTests

        ''' <summary>Picks an entry of a designer's list and clicks it, as the user does.</summary>
        Private Shared Sub Pick(frm As Form, sList As String, sName As String)
            Dim lst As Object = frm.Controls.Find(sList, True)(0)
            Dim i As Integer = lst.FindStringExact(sName)
            Assert.True(i >= 0, frm.Name & "." & sList & " lists no " & sName)
            lst.SelectedIndex = i
            Dim c As Control = CType(lst, Control)
            c.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                New Type() {GetType(EventArgs)}, Nothing).Invoke(c, New Object() {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>The texts in CAD1 (piece labels "Pattern: name" and the like), each with its layer.</summary>
        Private Shared Function Texts() As List(Of (Text As String, Layer As Long))
            Dim lst As New List(Of (Text As String, Layer As Long))
            Dim lHandle As Long
            Dim bOK As Boolean = CAD1.FirstValid(lHandle)
            While bOK
                If CAD1.GetKind(lHandle) = 7 Then
                    lst.Add((CAD1.GetTextString(lHandle), CAD1.GetLayer(lHandle)))
                End If
                bOK = CAD1.NextValid(lHandle)
            End While
            Return lst
        End Function

        Private Shared Function Labels() As String
            Return String.Join(", ", Texts().Select(Function(p) p.Text))
        End Function

        <Fact>
        Public Sub Sleeves_BindingAndPuffedCapDraftTheirOwnPieces()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB07", 19)
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmEDresses
            frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(2)
            Application.DoEvents()
            Assert.Equal(3, giComponentFlag)
            ' Binding is the bound armhole (not the Flange sleeve); Puffed Cap its own sleeve (not the
            ' activewear garment).
            Pick(frm, "lstSleeveStyles", "Binding")
            Assert.Contains(Texts(), Function(p) p.Text = "Pattern: Armhole Binding")
            Assert.DoesNotContain(Texts(), Function(p) p.Text.Contains("Binding Sleeve"))
            Pick(frm, "lstSleeveStyles", "Puffed Cap")
            Assert.True(Texts().Any(Function(p) p.Text = "Pattern: Puffed Cap Sleeve"), Labels())
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub CuffAndCollar_BindingCuffAndSquareCollarDraftTheirOwnPieces()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB08", 20)
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmEthnic
            frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(2)
            Application.DoEvents()
            Pick(frm, "lstSleeveStyles", "Set In")
            ' The Binding cuff is the sleeve hem binding (not the Fold Back cuff).
            Pick(frm, "lstCuffStyles", "Binding")
            Assert.True(Texts().Any(Function(p) p.Text = "Sleeve Hem Binding"), Labels())
            Assert.DoesNotContain(Texts(), Function(p) p.Text = "Pattern: Cuff")
            ' The Square collar follows the neckline's curve; the off-shoulder collar is a straight band.
            frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(3)
            Application.DoEvents()
            Pick(frm, "lstCollarStyles", "Square")
            Dim collar = Texts().Single(Function(p) p.Text = "Pattern: Square Collar")
            Assert.Contains(DaywearStart.Entities(CAD1), Function(e) e.Layer = collar.Layer AndAlso e.Kind = KIND_ARC)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Sleeves_FlangeCapLengthsAreTheDrawnCap()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB08", 20)
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmEthnic
            frm.tabAll.SelectedTabPage = frm.tabAll.TabPages(2)
            Application.DoEvents()
            Pick(frm, "lstSleeveStyles", "Flange")
            ' The cap of the outline (layer 119, sleeve colour): its four arcs and its two slanted lines.
            Dim dCap As Double = 0
            Dim lHandle As Long
            Dim bOK As Boolean = CAD1.FirstValid(lHandle)
            While bOK
                Dim r, g, b As Long
                CAD1.GetColorRGB(lHandle, r, g, b)
                If CAD1.GetLayer(lHandle) = 119 AndAlso Color.FromArgb(CInt(r), CInt(g), CInt(b)).ToArgb() = colSleeve.ToArgb() Then
                    If CAD1.GetKind(lHandle) = KIND_ARC Then
                        Dim cx, cy, dRadius, dStart, dSpan As Double
                        CAD1.GetArcData(lHandle, cx, cy, dRadius, dStart, dSpan)
                        dCap += dRadius * Math.Abs(dSpan)
                    ElseIf CAD1.GetKind(lHandle) = KIND_LINE Then
                        Dim x0, y0, x1, y1 As Double
                        CAD1.GetPoint(lHandle, 0, x0, y0)
                        CAD1.GetPoint(lHandle, 1, x1, y1)
                        If Math.Abs(x1 - x0) > 0.01 AndAlso Math.Abs(y1 - y0) > 0.01 Then dCap += Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2)
                    End If
                End If
                bOK = CAD1.NextValid(lHandle)
            End While
            Assert.InRange(gdBCapLength + gdFCapLength, dCap - 0.02, dCap + 0.02)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
