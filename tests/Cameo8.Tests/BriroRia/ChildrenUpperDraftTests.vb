Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The upper garments draft whole pieces: the front (layer 100) and back (104) are closed
    ''' outlines (shoulder, armhole, side seam, hem and neckline meet end to end, no curve a circle) and the
    ''' armhole lengths the drafts work out lie within the chart's plausible values and grow with a bigger chart.
    ''' </summary>
    <Collection("BriroRia")>
    Public Class ChildrenUpperDraftTests

        ''' <summary>
        ''' Opens the screen from the welcome screen, checks its front and back pieces (PieceAssert) and returns
        ''' the armhole lengths (front + back).
        ''' </summary>
        Private Shared Function DraftedArmhole(ByVal sButton As String) As Double
            Dim frm As Form = ChildrenStart.OpenFromWelcome(sButton)
            PieceAssert.AssertClosedPieces(CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl), sButton, 100, 104)
            For Each d In {gdFArmLength, gdBArmLength}
                Assert.InRange(d, udtMeas.ChestCir / 5, udtMeas.ChestCir / 3)
            Next
            Return gdFArmLength + gdBArmLength
        End Function

        <Theory>
        <InlineData("btnBlouses")>
        <InlineData("btnDresses")>
        <InlineData("btnJackets")>
        <InlineData("btnJumpsuits")>
        Public Sub UpperGarment_DraftsClosedBodicesWhoseArmholeFollowsTheChart(sButton As String)
            ChildrenStart.Boxes.Clear()
            Dim dSample As Double = DraftedArmhole(sButton)
            ChildrenStart.SaveAndLoadChart("Kids Bigger", "10", 34, 30, 36)
            Try
                Assert.True(DraftedArmhole(sButton) > dSample)
            Finally
                ChildrenStart.DropChart("Kids Bigger")
            End Try
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        <Theory>
        <InlineData("btnToddlers", "3 T")>
        <InlineData("btnInfants", "12 mo")>
        Public Sub ToddlerAndInfant_DraftClosedBodices(sButton As String, sAge As String)
            ChildrenStart.SaveAndLoadChart("Kids Little", sAge, 22, 21, 22)
            Try
                DraftedArmhole(sButton)
            Finally
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("Kids Little")
            End Try
        End Sub

        ''' <summary>Picks a style from the screen's style list as the user clicks it.</summary>
        Private Shared Sub PickStyle(frm As Form, sStyle As String)
            Dim lst = CType(frm.Controls.Find("lstMainStyles", True)(0), DevExpress.XtraEditors.BaseListBoxControl)
            lst.SelectedItem = sStyle
            Assert.Equal(sStyle, lst.Text)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lst, {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' A style picked after another drafts closed pieces on the front and back layers at the armhole drop set:
        ''' a sleeveless or cut-on-sleeve style runs no sleeve-cap armhole check (the reset's No Sleeve is 0), and an
        ''' undarted back draws its shoulder seam whole.
        ''' </summary>
        <Theory>
        <InlineData("btnBlouses", "Halter", "Classic Vest")>
        <InlineData("btnBlouses", "Classic", "Raglan")>
        <InlineData("btnBlouses", "Classic", "Dolman")>
        <InlineData("btnDresses", "Classic", "Dolman")>
        Public Sub UpperStyle_DraftsClosedBodicesAtTheArmholeDropSet(sButton As String, sBefore As String, sStyle As String)
            Dim frm As Form = ChildrenStart.OpenFromWelcome(sButton)
            ChildrenStart.Boxes.Clear()
            PickStyle(frm, sBefore)
            PickStyle(frm, sStyle)
            Assert.Equal(udtSetting.ArmDropSetting, udtSetting.Armdrop)
            ' The outlines, without their allowances (the vest's allowance is not checked here).
            For Each iLayer In {100, 104}
                PieceAssert.AssertClosedOutline(CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl), sStyle, iLayer, colSeams)
            Next
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>A style whose front drafts its own back draws its back once: as many back labels as front labels.</summary>
        <Theory>
        <InlineData("btnBlouses", "Sweatshirt")>
        <InlineData("btnBlouses", "Dress Shirt")>
        <InlineData("btnBlouses", "Bolero Vest")>
        <InlineData("btnBlouses", "Pinafore")>
        <InlineData("btnJackets", "Jeans Jacket")>
        <InlineData("btnJackets", "Hooded Jacket")>
        Public Sub FrontThatDraftsItsBack_DrawsOneBack(sButton As String, sStyle As String)
            Dim frm As Form = ChildrenStart.OpenFromWelcome(sButton)
            PickStyle(frm, sStyle)
            Dim lstLabels = Labels(frm)
            Dim iFronts As Integer = lstLabels.Where(Function(t) t = "Pattern: Front").Count()
            Assert.True(iFronts > 0)
            Assert.Equal(iFronts, lstLabels.Where(Function(t) t = "Pattern: Back").Count())
        End Sub

        ''' <summary>
        ''' The Dress Shirt's yoke (layer 132) takes the front yoke strip onto the back shoulder: none of its lines
        ''' reaches further than its width across the armhole, which a strip turned half round past the shoulder does.
        ''' </summary>
        <Fact>
        Public Sub DressShirt_TheFrontYokeStripLiesOnTheBackShoulder()
            Dim frm As Form = ChildrenStart.OpenFromWelcome("btnBlouses")
            PickStyle(frm, "Dress Shirt")
            Dim cad = CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl)
            Dim lstLengths As New List(Of Double)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim r, g, b As Long
                cad.GetColorRGB(lHandle, r, g, b)
                If cad.GetLayer(lHandle) = 132 AndAlso cad.GetKind(lHandle) = KIND_LINE AndAlso Color.FromArgb(CInt(r), CInt(g), CInt(b)).ToArgb() = colYBack.ToArgb() Then
                    Dim x0, y0, x1, y1 As Double
                    cad.GetPoint(lHandle, 0, x0, y0)
                    cad.GetPoint(lHandle, 1, x1, y1)
                    lstLengths.Add(Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2))
                End If
                bOK = cad.NextValid(lHandle)
            End While
            ' The first is the yoke's line across the armhole from centre back (DressShirtYoke)
            Assert.True(lstLengths.Count > 3)
            Assert.True(lstLengths.Max() <= lstLengths(0) + 0.001, String.Join(", ", lstLengths))
        End Sub

        ''' <summary>
        ''' The Classic Vest's back dart (three legs from one point to the hem, layer 104) spreads as much as the back
        ''' hip less 0.75 and the back waist, with the side arm point moving width from the back to the front.
        ''' </summary>
        <Fact>
        Public Sub ClassicVest_TheBackDartTakesTheBackWaist()
            Dim frm As Form = ChildrenStart.OpenFromWelcome("btnBlouses")
            PickStyle(frm, "Classic Vest")
            Dim cmb = CType(frm.Controls.Find("cmbSideArmPoint", True)(0), DevExpress.XtraEditors.ComboBoxEdit)
            Dim iZero As Integer = cmb.SelectedIndex
            Try
                cmb.SelectedIndex = iZero + 4
                Application.DoEvents()
                Assert.True(udtSetting.SideArmPoint > 0)
                Dim cad = CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl)
                Dim lstLines As New List(Of Double())
                Dim lHandle As Long
                Dim bOK As Boolean = cad.FirstValid(lHandle)
                While bOK
                    If cad.GetLayer(lHandle) = 104 AndAlso cad.GetKind(lHandle) = KIND_LINE Then
                        Dim x0, y0, x1, y1 As Double
                        cad.GetPoint(lHandle, 0, x0, y0)
                        cad.GetPoint(lHandle, 1, x1, y1)
                        lstLines.Add({x0, y0, x1, y1})
                    End If
                    bOK = cad.NextValid(lHandle)
                End While
                ' The legs: three lines from one point whose other ends lie level.
                Dim dSpread As Double = -1
                For Each a In lstLines
                    Dim lstEnds = lstLines.Where(Function(l) Math.Abs(l(0) - a(0)) < 0.0001 AndAlso Math.Abs(l(1) - a(1)) < 0.0001 AndAlso Math.Abs(l(3) - a(3)) < 0.0001).Select(Function(l) l(2)).ToList()
                    If lstEnds.Count = 3 Then dSpread = lstEnds.Max() - lstEnds.Min()
                Next
                Dim dFWaist, dBWaist, dFHip, dBHip As Double
                GetWaist(dFWaist, dBWaist)
                GetHip(dFHip, dBHip)
                Assert.Equal(dBHip - 0.75 - dBWaist, dSpread, 3)
            Finally
                cmb.SelectedIndex = iZero
                Application.DoEvents()
            End Try
        End Sub

        ''' <summary>
        ''' The Classic's back has no shoulder split, so with a shoulder placket and the Shoulder Princess back picked it
        ''' draws its shoulder seam whole: no line of no length (the side back's half of a split at the shoulder point).
        ''' </summary>
        <Fact>
        Public Sub ClassicWithAShoulderPlacketAndPrincessBack_DrawsNoLineOfNoLength()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnBlouses"), frmBlouses)
            PickStyle(frm, "Classic")
            Try
                frm.chkShoulderPlacket.Checked = True
                Application.DoEvents()
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.optBDarts1, {EventArgs.Empty})
                Application.DoEvents()
                Assert.True(udtStyle.ShoulderPlacket)
                Assert.Equal(1, udtStyle.BDarts)
                Dim lstNone As New List(Of Long)
                Dim lHandle As Long
                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                While bOK
                    If frm.CAD1.GetKind(lHandle) = KIND_LINE Then
                        Dim x0, y0, x1, y1 As Double
                        frm.CAD1.GetPoint(lHandle, 0, x0, y0)
                        frm.CAD1.GetPoint(lHandle, 1, x1, y1)
                        If Math.Abs(x1 - x0) + Math.Abs(y1 - y0) < 0.0001 Then lstNone.Add(frm.CAD1.GetLayer(lHandle))
                    End If
                    bOK = frm.CAD1.NextValid(lHandle)
                End While
                Assert.Empty(lstNone)
            Finally
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.optBDarts0, {EventArgs.Empty})
                frm.chkShoulderPlacket.Checked = False
                Application.DoEvents()
            End Try
        End Sub

        ''' <summary>The texts drawn on the screen's drawing.</summary>
        Private Shared Function Labels(frm As Form) As List(Of String)
            Dim cad = CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl)
            Dim lst As New List(Of String)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                lst.Add(cad.GetTextString(lHandle))
                bOK = cad.NextValid(lHandle)
            End While
            Return lst
        End Function

        ''' <summary>
        ''' The Tie Top dress keeps the Waist Length (1), not the hidden Midriff Waist (2) that drafts midriff pieces,
        ''' so the Classic picked after it drafts no midriff either.
        ''' </summary>
        <Fact>
        Public Sub ClassicDressAfterTheTieTop_DraftsNoMidriff()
            Dim frm As Form = ChildrenStart.OpenFromWelcome("btnDresses")
            PickStyle(frm, "Tie Top")
            PickStyle(frm, "Classic")
            Assert.Equal(1, udtStyle.ULength)
            Assert.DoesNotContain("Pattern: Midriff Front", Labels(frm))
        End Sub

        ''' <summary>
        ''' The bodice sloper's armhole drop test measures the back armhole with the back side seam as long as the
        ''' front's, underarm to waist: the same after the skirt sloper as after the pants sloper.
        ''' </summary>
        <Fact>
        Public Sub BodiceSloperArmholeTest_TheBackArmholeIsTheSameAfterASkirtOrPantsSloper()
            ChildrenStart.OpenFromWelcome("btnJumpsuits")
            Dim lstBack As New List(Of Double)
            For Each drafted As Action In New Action() {AddressOf SkirtSloperFront, AddressOf PantsSloperFront}
                gActiveCAD.ClearDrawing()
                drafted()
                BodiceSloperFrontArmhole()
                lstBack.Add(gdSloperBArmLength)
            Next
            Assert.InRange(lstBack(0), udtMeas.ChestCir / 5, udtMeas.ChestCir / 3)
            Assert.Equal(lstBack(0), lstBack(1), 6)
        End Sub

    End Class

End Namespace
