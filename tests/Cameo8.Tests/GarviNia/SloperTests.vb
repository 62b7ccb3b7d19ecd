Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>The classic screens that open on a style of their own: the fitting garments (frmSlopers) and the accessories.</summary>
    <Collection("Daywear")>
    Public Class SloperTests

        ''' <summary>Opens a screen through its home-screen button, as the program does (ChangeGarmentType).</summary>
        Private Shared Function OpenFromHome(btn As DevExpress.XtraEditors.SimpleButton, sForm As String) As Form
            DaywearStart.OpenForm("frmWelcome")
            btn.PerformClick()
            Application.DoEvents()
            Assert.Equal(sForm, gsFormFlag)
            Return My.MyProject.Forms.frmMain.MdiChildren.First(Function(f) f.Name = sForm)
        End Function

        <Fact>
        Public Sub Slopers_EachFittingGarmentDraftsItsPiecesIntoCAD1()
            Dim frm = OpenFromHome(My.MyProject.Forms.frmWelcome.btnFitGarments, "frmSlopers")
            ' The screen opens on the first listed style, the fitting dress, drafted.
            Assert.Equal("Fitting Dress", udtStyleText.UStyle)
            Dim lst = DispatcherTests.PieceLabels()
            Assert.Contains(lst, Function(s) s.Contains("Front"))
            Assert.Contains(lst, Function(s) s.Contains("Back"))
            Assert.Contains(lst, Function(s) s.Contains("Sleeve"))
            Assert.True(lst.Distinct().Count() = lst.Count, String.Join(", ", lst))
            For Each sStyle In {"Strapless Fitting Dress", "Fitting Skirt", "Fitting Pants"}
                DispatcherTests.PickStyle(frm, sStyle)
                lst = DispatcherTests.PieceLabels()
                Assert.True(lst.Any(Function(s) s.Contains("Front")) AndAlso lst.Any(Function(s) s.Contains("Back")), sStyle & ": " & String.Join(", ", lst))
                Assert.True(lst.Distinct().Count() = lst.Count, sStyle & ": " & String.Join(", ", lst))
            Next
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Accessories_OpenOnAListedStyleThatDrafts()
            Dim frm = OpenFromHome(My.MyProject.Forms.frmWelcome.btnAccessories, "frmAccessories")
            Dim lstStyles As Object = frm.Controls.Find("lstMainStyles", True)(0)
            Assert.True(lstStyles.FindStringExact(udtStyleText.UStyle) >= 0, udtStyleText.UStyle & " is not listed")
            Assert.True(DaywearStart.EntityCount(CAD1) > 0, udtStyleText.UStyle & " drafts nothing")
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Accessories_NeckPillowAndRainHatDraftTheirPieces()
            ' 004's DrawAccessories drafts both with 004's routines (linked from modAccessories.for013.vb).
            Dim frm = OpenFromHome(My.MyProject.Forms.frmWelcome.btnAccessories, "frmAccessories")
            DispatcherTests.PickStyle(frm, "Neck Pillow")
            Dim lst = DispatcherTests.PieceLabels()
            Assert.True(lst.Any(Function(s) s.Contains("Neck Pillow")), String.Join(", ", lst))
            DispatcherTests.PickStyle(frm, "Rain Hat")
            lst = DispatcherTests.PieceLabels()
            Assert.True(lst.Any(Function(s) s.Contains("Rain Hat")), String.Join(", ", lst))
            Assert.False(lst.Any(Function(s) s.Contains("Neck Pillow")), String.Join(", ", lst))
            ' The band template is the general facing (layer 129), named in plain text.
            Dim bBand As Boolean = False
            Dim lHandle As Long
            Dim bOK As Boolean = CAD1.FirstValid(lHandle)
            While bOK
                If CAD1.GetKind(lHandle) = 7 AndAlso CAD1.GetLayer(lHandle) = 129 AndAlso CAD1.GetTextString(lHandle) = "Band Template" Then bBand = True
                bOK = CAD1.NextValid(lHandle)
            End While
            Assert.True(bBand, "no Band Template")
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' A style picked in the accessories list with the arrow keys (the selection changes, no click) is the
        ''' style drafted; reloading the list, as its sort button does, keeps the style.
        ''' </summary>
        <Fact>
        Public Sub Accessories_AStylePickedWithTheKeyboardIsDrafted()
            Dim frm = OpenFromHome(My.MyProject.Forms.frmWelcome.btnAccessories, "frmAccessories")
            Dim lstStyles As Object = frm.Controls.Find("lstMainStyles", True)(0)
            lstStyles.SelectedIndex = lstStyles.FindStringExact("Rain Hat")
            Application.DoEvents()
            Assert.Equal("Rain Hat", udtStyleText.UStyle)
            Assert.True(DispatcherTests.PieceLabels().Any(Function(s) s.Contains("Rain Hat")), String.Join(", ", DispatcherTests.PieceLabels()))
            LoadMainStylesListBox(udtStyle.sGarmentType)
            Assert.Equal("Rain Hat", udtStyleText.UStyle)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>The fitting pants' front for a seated figure carries its crotch tuck once: no curve of the front is drawn twice.</summary>
        <Fact>
        Public Sub FittingPants_ASeatedFigureGetsOneCrotchTuck()
            Dim frm = OpenFromHome(My.MyProject.Forms.frmWelcome.btnFitGarments, "frmSlopers")
            Dim bSeated = udtMeas.SeatedFigure
            Try
                udtMeas.SeatedFigure = True
                DispatcherTests.PickStyle(frm, "Fitting Pants")
                Dim curves = DaywearStart.Entities(CAD1).Where(Function(e) e.Layer = LAYER_LFRONT AndAlso e.Kind = KIND_ARC).ToList()
                Assert.True(curves.Count > 0 AndAlso curves.Distinct().Count() = curves.Count, "Fitting Pants front, seated figure: " & (curves.Count - curves.Distinct().Count()) & " curves drawn twice")
            Finally
                udtMeas.SeatedFigure = bSeated
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' The fitting dress for an arm an inch larger than the sample client's: the armhole is lowered until the sleeve
        ''' drafted with it passes the fit check (CalcArmhole), whose sleeve width, moved a fifth of the way toward the hem,
        ''' holds the bicep plus 0.75. The check takes the cap increment off once, as the sleeve draft does.
        ''' </summary>
        <Fact>
        Public Sub FittingDress_TheArmholeDropsUntilTheDraftedSleeveHoldsTheBicep()
            Dim frm = OpenFromHome(My.MyProject.Forms.frmWelcome.btnFitGarments, "frmSlopers")
            Dim dBicep = udtMeas.Bicep
            Try
                udtMeas.Bicep = dBicep + 1
                DispatcherTests.PickStyle(frm, "Strapless Fitting Dress")
                DispatcherTests.PickStyle(frm, "Fitting Dress")
                Assert.True(udtSetting.Armdrop > udtSetting.ArmDropSetting, "the armhole was not lowered")
                Dim dWidth = gdBicepWidth - (gdBicepWidth - udtSetting.SleeveHemCir) / 5
                Assert.True(dWidth >= udtMeas.Bicep + 0.75, "armhole drop " & udtSetting.Armdrop & ": sleeve bicep " & gdBicepWidth & " (" & dWidth & ") for a bicep of " & udtMeas.Bicep)
            Finally
                udtMeas.Bicep = dBicep
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub
        ''' <summary>
        ''' The Criss Cross sheath draws SheathBack whatever back darts are picked, and SheathBack has no shoulder split,
        ''' so with a shoulder placket and the Shoulder Princess back it draws its shoulder seam whole on the back: no
        ''' line (lengths in thousandths listed) on the side back layer 105.
        ''' </summary>
        <Fact>
        Public Sub CrissCrossSheathWithAShoulderPlacketAndShoulderPrincessBack_DrawsNoSideBackShoulder()
            Dim frm = OpenFromHome(My.MyProject.Forms.frmWelcome.btnToddlers, "frmSheaths")
            DispatcherTests.PickStyle(frm, "Criss Cross")
            Dim sheaths = My.MyProject.Forms.frmSheaths
            Try
                Assert.True(sheaths.chkShoulderPlacket.Enabled AndAlso sheaths.optBDarts5.Enabled)
                sheaths.chkShoulderPlacket.Checked = True
                Application.DoEvents()
                DispatcherTests.ClickOn(sheaths.optBDarts5)
                Assert.True(udtStyle.ShoulderPlacket)
                Assert.Equal(5, udtStyle.BDarts)
                Dim lstSideBack As New List(Of Long)
                Dim lHandle As Long
                Dim bOK As Boolean = sheaths.CAD1.FirstValid(lHandle)
                While bOK
                    Dim x0, y0, x1, y1 As Double
                    If sheaths.CAD1.GetKind(lHandle) = 1 AndAlso sheaths.CAD1.GetLayer(lHandle) = 105 AndAlso sheaths.CAD1.GetPoint(lHandle, 0, x0, y0) AndAlso
                       sheaths.CAD1.GetPoint(lHandle, 1, x1, y1) Then lstSideBack.Add(CLng(Math.Round(Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2) * 1000)))
                    bOK = sheaths.CAD1.NextValid(lHandle)
                End While
                Assert.Empty(lstSideBack)
            Finally
                DispatcherTests.ClickOn(sheaths.optBDarts0)
                sheaths.chkShoulderPlacket.Checked = False
                Application.DoEvents()
            End Try
        End Sub

    End Class

End Namespace
