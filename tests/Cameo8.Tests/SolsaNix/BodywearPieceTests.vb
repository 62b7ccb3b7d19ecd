Imports Xunit

Namespace Global.SolsaNix.Tests

    ''' <summary>
    ''' The bras of the Foundation and Slopers screens and the swimwear draft closed pieces (no free
    ''' line end on a piece, no stray line across the pane), picked in their screens' style lists, on
    ''' the sample women's chart and on a bigger one without design defaults of its own.
    ''' </summary>
    <Collection("SolsaNix")>
    Public Class BodywearPieceTests

        ''' <summary>A click on a style in the open screen's style list.</summary>
        Private Shared Sub ClickStyle(ByVal frm As Form, ByVal sStyle As String)
            Dim lst = CType(frm.Controls.Find("lstMainStyles", True)(0), DevExpress.XtraEditors.ImageListBoxControl)
            lst.SelectedIndex = lst.FindStringExact(sStyle)
            Assert.True(lst.SelectedIndex >= 0, sStyle)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lst, {EventArgs.Empty})
            Application.DoEvents()
            Assert.Equal(sStyle, udtStyleText.UStyle)
        End Sub

        ''' <summary>Every piece (layer with lines or arcs) of the screen's pattern is closed.</summary>
        Private Shared Sub AssertPatternClosed(ByVal frm As Form, ByVal sDraft As String, ByVal iMinPieces As Integer)
            Dim cad = CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl)
            Dim lstLayers As New List(Of Integer)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim lKind As Long = cad.GetKind(lHandle)
                If (lKind = 1 OrElse lKind = 8) AndAlso Not lstLayers.Contains(cad.GetLayer(lHandle)) Then lstLayers.Add(cad.GetLayer(lHandle))
                bOK = cad.NextValid(lHandle)
            End While
            Assert.True(lstLayers.Count >= iMinPieces, String.Format("{0}: {1} pieces", sDraft, lstLayers.Count))
            AssertClosedPieces(cad, sDraft, lstLayers.ToArray())
        End Sub

        <Theory>
        <InlineData(False)>
        <InlineData(True)>
        Public Sub BrasAndSwimwear_DraftClosedPiecesOnTheSampleAndABiggerChart(bBigChart As Boolean)
            If bBigChart Then BodywearStart.SaveAndLoadChart("Bodywear Chest 42", 42, 36, 46, 42)
            Try
                ' Foundation: the bras (band, cups, centre piece and strap of the Underwire and Unwired)
                BodywearStart.OpenGarmentType(FOUNDATIONS)
                Dim frm As Form = My.MyProject.Forms.frmFoundation
                For Each sBra In {"Underwire Bra", "Unwired Bra", "Full Coverage Bra", "Longline Bra", "Seamless Bra", "Decollete"}
                    ClickStyle(frm, sBra)
                    AssertPatternClosed(frm, sBra, If(sBra = "Decollete", 2, 3))
                Next
                ClickStyle(frm, "Underwire Bra")
                AssertClosedPieces(gActiveCAD, "Underwire Bra", 39, 100, 101, 102, 104)
                ' Slopers: the Fitting Bra
                BodywearStart.OpenGarmentType(SLOPER)
                ClickStyle(My.MyProject.Forms.frmSlopers, "Fitting Bra")
                AssertClosedPieces(gActiveCAD, "Fitting Bra", 39, 100, 101, 102, 104)
                ' Swimwear: the screen's first style, the Maillot (front, back, crotch panel), then the Bikini
                BodywearStart.OpenGarmentType(SWIMWEAR)
                Assert.Equal("Maillot", udtStyleText.UStyle)
                AssertClosedPieces(gActiveCAD, "Maillot", 100, 104, 107)
                ClickStyle(My.MyProject.Forms.frmSwimwear, "Bikini")
                AssertClosedPieces(gActiveCAD, "Bikini", 100, 104, 107, 131, 132)
                ' the Tankini's top (No Waistline): its front and back outlines close at its hem
                ClickStyle(My.MyProject.Forms.frmSwimwear, "Tankini")
                AssertClosedOutline(gActiveCAD, "Tankini", 100, colSeams)
                AssertClosedOutline(gActiveCAD, "Tankini", 104, colSeams)
                ClickStyle(My.MyProject.Forms.frmSwimwear, "Maillot")
                AssertClosedPieces(gActiveCAD, "Maillot picked", 100, 104, 107)
                If bBigChart Then Assert.Equal(42.0, udtMeas.ChestCir)
            Finally
                If bBigChart Then BodywearStart.DropChart("Bodywear Chest 42")
            End Try
        End Sub

    End Class

End Namespace
