Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>The Ethnic designer's Lehenga Skirt (garment type 20) hems its back where its length puts it: a closed piece.</summary>
    <Collection("Daywear")>
    Public Class LehengaTests

        <Fact>
        Public Sub LehengaSkirt_DraftsAClosedBack()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB08", 20)
            Application.DoEvents()
            udtStyleText.UStyle = "Lehenga Skirt"
            SetCollectionStyleOptions("Style")
            Application.DoEvents()
            Assert.Equal(20, giGarmentType)
            Dim lstLayers = DaywearStart.Entities(gActiveCAD).Where(Function(e) e.Kind = KIND_LINE OrElse e.Kind = KIND_ARC).Select(Function(e) CInt(e.Layer)).Distinct().ToList()
            Assert.True(lstLayers.Contains(112), "layers " & String.Join(",", lstLayers))
            AssertSimplePieces(gActiveCAD, "Lehenga Skirt", 112)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub LehengaSkirt_ALengthAboveTheFlareShowsTheLengthItWasRaisedTo()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB08", 20)
            Application.DoEvents()
            udtStyleText.UStyle = "Lehenga Skirt"
            SetCollectionStyleOptions("Style")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmEthnic
            udtStyle.HemlineSweep = 2
            udtSetting.FlareDepth = 20
            frm.cmbSkirtLength.Text = CInt(10 * udtGlobal.dUnits).ToString
            EnableCollectionsSettingsByStyle("ComboLength")
            Assert.Equal(23.0, udtSetting.SkirtFinLength)
            Assert.Equal(CInt(23 * udtGlobal.dUnits).ToString, frm.cmbSkirtLength.Text)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' The jumpsuit's culotte front for a waist, drafted after the culotte jumpsuit front: its centre front runs from
        ''' the CF waist down to the culottes' mid hip (the front crotch width over, half the crotch depth less the crotch
        ''' height down), where the crotch curve starts.
        ''' </summary>
        <Fact>
        Public Sub JumpsuitCulottesFrontForWaist_TheCentreFrontEndsAtTheCulottesMidHip()
            DaywearStart.OpenForm("frmJumpsuits")
            JumpsuitCulottesFront()
            gActiveCAD.ClearDrawing()
            JumpsuitCulottesFrontForWaist()
            Application.DoEvents()
            ' The piece is moved down by its CF waist height (the side seam) and 5, so its CF waist stands at (0, -5).
            Dim dX As Double = udtSetting.FCrotchWidth
            Dim dY As Double = -5 - (gdCrotchDepth + udtSetting.CrotchEase) / 2 + udtSetting.FCrotchHeight
            Dim lstEnds As New List(Of String)
            Dim bCF, bArc As Boolean
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetLayer(lHandle) = 108 AndAlso (gActiveCAD.GetKind(lHandle) = KIND_LINE OrElse gActiveCAD.GetKind(lHandle) = KIND_ARC) Then
                    Dim pts(1) As PointF
                    For i As Integer = 0 To 1
                        Dim x, y As Double
                        gActiveCAD.GetPoint(lHandle, If(i = 0, 0, gActiveCAD.GetPointCount(lHandle) - 1), x, y)
                        pts(i) = New PointF(CSng(x), CSng(y))
                    Next
                    Dim bEndsAtMidHip As Boolean = pts.Any(Function(p) Math.Abs(p.X - dX) < 0.001 AndAlso Math.Abs(p.Y - dY) < 0.001)
                    If gActiveCAD.GetKind(lHandle) = KIND_LINE AndAlso pts.Any(Function(p) Math.Abs(p.X) < 0.001 AndAlso Math.Abs(p.Y + 5) < 0.001) Then
                        lstEnds.Add(String.Format("({0:F3}, {1:F3})-({2:F3}, {3:F3})", pts(0).X, pts(0).Y, pts(1).X, pts(1).Y))
                        If bEndsAtMidHip Then bCF = True
                    End If
                    If gActiveCAD.GetKind(lHandle) = KIND_ARC AndAlso bEndsAtMidHip Then bArc = True
                End If
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Assert.True(bCF, String.Format("mid hip ({0:F3}, {1:F3}); lines from the CF waist: {2}", dX, dY, String.Join(", ", lstEnds)))
            Assert.True(bArc, "no crotch curve from the mid hip")
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
