Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>The Toddlers' hem treatment buttons, through the screen's own handlers as a user picks them.</summary>
    <Collection("BriroRia")>
    Public Class ChildrenToddlerHemTests

        Private Shared Sub Click(c As Control)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>The Two Piece Dress keeps the Ruffle hem picked on its enabled button when its skirt style changes.</summary>
        <Fact>
        Public Sub Toddlers_TheDressKeepsItsRuffleHemAcrossASkirtChange()
            ChildrenStart.SaveAndLoadChart("Kids Little", "3 T", 22, 21, 22)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnToddlers"), frmToddlers)
                frm.lstMainStyles.SelectedItem = "Two Piece Dress"
                Click(frm.lstMainStyles)
                Click(frm.optSkirt1)
                Assert.True(frm.optHem1.Enabled)
                Click(frm.optHem1)
                Assert.Equal(1, udtStyle.HemlineTreatment)
                Click(frm.optSkirt6)
                Assert.Equal("Gathered", udtStyleText.LStyle)
                Assert.Equal(1, udtStyle.HemlineTreatment)
                Assert.True(frm.optHem1.Checked)
            Finally
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("Kids Little")
            End Try
        End Sub

        ''' <summary>
        ''' The Two Piece Dress's straight skirt drafted after its flared one boxes the hem allowance at the hem
        ''' width (the vertical marking line down from the side hem), not at the seam allowance the flared skirt takes.
        ''' </summary>
        <Fact>
        Public Sub Toddlers_AStraightSkirtAfterAFlaredOneKeepsTheHemWidth()
            ChildrenStart.SaveAndLoadChart("Kids Little", "3 T", 22, 21, 22)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnToddlers"), frmToddlers)
                frm.lstMainStyles.SelectedItem = "Two Piece Dress"
                Click(frm.lstMainStyles)
                Click(frm.optSkirt1)
                Click(frm.optHemSweep2)
                Click(frm.optHemSweep1)
                Assert.Equal(1, udtStyle.HemlineSweep)
                Assert.NotEqual(udtSetting.SeamAll, udtSetting.HemWidth)
                Dim lstDepths As New List(Of Double)
                Dim lHandle As Long
                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                While bOK
                    Dim r, g, b As Long
                    frm.CAD1.GetColorRGB(lHandle, r, g, b)
                    If frm.CAD1.GetLayer(lHandle) = 108 AndAlso frm.CAD1.GetKind(lHandle) = KIND_LINE AndAlso Color.FromArgb(CInt(r), CInt(g), CInt(b)).ToArgb() = colMarking.ToArgb() Then
                        Dim x0, y0, x1, y1 As Double
                        frm.CAD1.GetPoint(lHandle, 0, x0, y0)
                        frm.CAD1.GetPoint(lHandle, 1, x1, y1)
                        If Math.Abs(x1 - x0) < 0.001 Then lstDepths.Add(Math.Round(Math.Abs(y1 - y0), 3))
                    End If
                    bOK = frm.CAD1.NextValid(lHandle)
                End While
                Assert.Contains(Math.Round(udtSetting.HemWidth, 3), lstDepths)
            Finally
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("Kids Little")
            End Try
        End Sub

    End Class

End Namespace
