Imports Xunit

Namespace Global.SolsaNix.Tests

    ''' <summary>
    ''' The Fitting Leotard and the Activewear tops draft closed pieces, whatever was drafted before;
    ''' the Bra Stretch lists take their stretch; the Tankini offers only the bodices 004 drafts.
    ''' </summary>
    <Collection("SolsaNix")>
    Public Class BodywearDraftTests

        Private Shared dBackRight As Double

        ''' <summary>The lines and arcs of a layer, as text, to compare two drafts; dBackRight their rightmost X.</summary>
        Private Shared Function LayerShapes(ByVal iLayer As Integer) As String
            Dim sb As New Text.StringBuilder
            dBackRight = Double.MinValue
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetLayer(lHandle) = iLayer Then
                    Dim x0, y0, x1, y1 As Double
                    gActiveCAD.GetEntityExtents(lHandle, x0, y0, x1, y1)
                    sb.AppendFormat("{0}:{1:F2},{2:F2},{3:F2},{4:F2};", gActiveCAD.GetKind(lHandle), x0, y0, x1, y1)
                    dBackRight = Math.Max(dBackRight, x1)
                End If
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Return sb.ToString()
        End Function

        <Fact>
        Public Sub FittingLeotardAndActivewearTops_DraftClosedPiecesWhateverTheDraftBefore()
            BodywearStart.OpenGarmentType(SLOPER)
            BodywearStart.PickStyle("Fitting Leotard")
            Assert.Equal(1, udtStyle.WaistFit)
            ' its side seams close the back (the front's centre line runs on into the allowances)
            AssertClosedOutline(gActiveCAD, "Fitting Leotard", 104, colSeams)
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            For Each sShirt In {"Classic", "Tee Shirt", "Tank"}
                BodywearStart.PickStyle(sShirt)
                ' the front closes at its hem; the back's hem stays on the back, short of half the body width from centre back
                AssertClosedOutline(gActiveCAD, sShirt, 100, colSeams)
                Dim sBack As String = LayerShapes(104)
                Assert.True(dBackRight < -gdBodyWidth / 2, String.Format("{0}: the back reaches {1:F2}", sShirt, dBackRight))
                BodywearStart.PickStyle("Leotard")
                BodywearStart.PickStyle(sShirt)
                Assert.Equal(sBack, LayerShapes(104))
            Next
        End Sub

        <Fact>
        Public Sub BraStretch_APickTakesItsStretchIntoTheDraftAndTheSummary()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            BodywearStart.PickStyle("Underwire Bra")
            Dim frm As frmFoundation = My.MyProject.Forms.frmFoundation
            Dim sCup As String = LayerShapes(100)
            frm.cmbBraStretch0.SelectedIndex = 7 ' Four-Way Stretch
            Application.DoEvents()
            Assert.Equal("Four-Way Stretch", udtStyleText.BraStretch0)
            Assert.Equal(0.9, udtSetting.BraStretchReduction0)
            Assert.NotEqual(sCup, LayerShapes(100))
            frm.cmbBraStretch0.SelectedIndex = 0
            Application.DoEvents()
            Assert.Equal(sCup, LayerShapes(100))
        End Sub

        <Fact>
        Public Sub BikeShirt_FrontNeckTakesTheChartsNeck()
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            BodywearStart.PickStyle("Bike Shirt")
            ' the front's Jewel neck is a curve from the chart's neck point, not a half circle at centre front
            AssertClosedPieces(gActiveCAD, "Bike Shirt", 100)
        End Sub

        <Fact>
        Public Sub Leggings_DraftAHemmedLegAtTheirSlimCut()
            BodywearStart.OpenGarmentType(PANTS)
            BodywearStart.PickStyle("Leggings")
            Assert.Equal(1, udtStyle.PantLegStyle)
            AssertClosedPieces(gActiveCAD, "Leggings", 108)
        End Sub

        ''' <summary>The Pasties draft the same whether or not the Seamless Bra (of their module) was drafted before on another chart.</summary>
        <Fact>
        Public Sub Pasties_DraftTheSameAfterTheSeamlessBraOnAnotherChart()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            BodywearStart.PickStyle("Seamless Bra")
            BodywearStart.SaveAndLoadChart("Bodywear Chest 42", 42, 36, 46, 42)
            Try
                BodywearStart.OpenGarmentType(FOUNDATIONS)
                BodywearStart.PickStyle("Pasties")
                Dim sPasties As String = LayerShapes(100)
                BodywearStart.PickStyle("Seamless Bra")
                BodywearStart.PickStyle("Pasties")
                Assert.Equal(sPasties, LayerShapes(100))
            Finally
                BodywearStart.DropChart("Bodywear Chest 42")
            End Try
        End Sub

        ''' <summary>The 16th-century corset fronts draft the same whether or not the 17th Corset 1 was drafted before on another chart.</summary>
        <Fact>
        Public Sub SixteenthCorsetFronts_DraftTheSameAfterTheSeventeenthOnAnotherChart()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            BodywearStart.PickStyle("17th Corset 1")
            BodywearStart.SaveAndLoadChart("Bodywear Chest 42", 42, 36, 46, 42)
            Try
                BodywearStart.OpenGarmentType(FOUNDATIONS)
                For Each sCorset In {"16th Early Corset 1", "16th Early Corset 2"}
                    BodywearStart.PickStyle(sCorset)
                    Dim sFront As String = LayerShapes(101)
                    BodywearStart.PickStyle("17th Corset 1")
                    BodywearStart.PickStyle(sCorset)
                    Assert.Equal(sFront, LayerShapes(101))
                Next
            Finally
                BodywearStart.DropChart("Bodywear Chest 42")
            End Try
        End Sub

        <Fact>
        Public Sub EighteenthCorset_StrapStaysAsWideAsItsBase()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            BodywearStart.PickStyle("18th Corset")
            Dim dLeft As Double = Double.MaxValue, dRight As Double = Double.MinValue
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetLayer(lHandle) = 107 AndAlso (gActiveCAD.GetKind(lHandle) = 1 OrElse gActiveCAD.GetKind(lHandle) = 8) Then
                    Dim x0, y0, x1, y1 As Double
                    gActiveCAD.GetEntityExtents(lHandle, x0, y0, x1, y1)
                    dLeft = Math.Min(dLeft, x0)
                    dRight = Math.Max(dRight, x1)
                End If
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            ' the strap's edge curves out to StrapWidth + 1 at its base (and its seam allowances)
            Assert.True(dRight - dLeft < udtSetting.StrapWidth + 2 + 2 * udtSetting.SeamAll, String.Format("the strap is {0:F2} wide", dRight - dLeft))
        End Sub

        <Fact>
        Public Sub Tankini_OffersNoFlouncedBodice()
            BodywearStart.OpenGarmentType(SWIMWEAR)
            BodywearStart.PickStyle("Tankini")
            Dim frm As frmSwimwear = My.MyProject.Forms.frmSwimwear
            Assert.Equal("Flounced", frm.optBodiceStyle4.Text)
            Assert.False(frm.optBodiceStyle4.Visible)
            Assert.True(frm.optBodiceStyle1.Visible)
        End Sub

        ''' <summary>A spaghetti strap bodice offers the back's Armscye Princess, which drafts the side back (layer 105).</summary>
        <Fact>
        Public Sub SpaghettiStrap_TheArmscyePrincessBackDraftsTheSideBack()
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            BodywearStart.PickStyle("Classic")
            udtStyleText.BodiceStyle = "Spaghetti Strap"
            GetBodiceStyleTag()
            SetStyleOptions("BodiceStyle")
            Application.DoEvents()
            Assert.False(gActiveCAD.GetLayerHasData(105))
            Assert.True(UBDartBtns(2).Enabled)
            udtStyle.BDarts = 2
            udtStyleText.BDarts = UBDartBtns(2).Text
            SetStyleOptions("BDarts")
            Application.DoEvents()
            Assert.True(gActiveCAD.GetLayerHasData(105))
        End Sub

        ''' <summary>An option of the Foundations screen as a user's click picks it.</summary>
        Private Shared Sub PickOption(ByVal opt As DevExpress.XtraEditors.CheckEdit)
            Assert.True(opt.Enabled, opt.Name & " is disabled")
            opt.Checked = True
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(opt, {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>The nursing bra's lower cup takes the seam of the cup shape drafted now, as the bra without nursing does (its lines and arcs; the texts left out).</summary>
        <Fact>
        Public Sub NursingBra_LowerCupFitsTheCupShapePickedLast()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            BodywearStart.PickStyle("Underwire Bra")
            Dim frm As frmFoundation = My.MyProject.Forms.frmFoundation
            Dim LowerCupLines = Function() String.Join(";", LayerShapes(102).Split(";"c).Where(Function(s) Not s.StartsWith("7:")))
            PickOption(frm.optUpperCup2)
            PickOption(frm.optBraShape4)
            Dim sLowerCup As String = LowerCupLines()
            PickOption(frm.optBraShape0)
            Assert.True(frm.chkNursing.Enabled)
            frm.chkNursing.Checked = True
            Application.DoEvents()
            PickOption(frm.optBraShape4)
            Assert.Equal(sLowerCup, LowerCupLines())
            frm.chkNursing.Checked = False
        End Sub

        ''' <summary>The nursing upper cup is cut across, so on the diagonal seam its lower cup is the one cut across too.</summary>
        <Fact>
        Public Sub NursingBra_OnTheDiagonalSeamDraftsTheLowerCupOfItsUpperCup()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            BodywearStart.PickStyle("Underwire Bra")
            Dim frm As frmFoundation = My.MyProject.Forms.frmFoundation
            PickOption(frm.optUpperCup2)
            frm.chkNursing.Checked = True
            Application.DoEvents()
            Dim sLowerCup As String = LayerShapes(102)
            PickOption(frm.optBraSeam2)
            PickOption(frm.optUpperCup2)
            Assert.True(frm.chkNursing.Enabled)
            frm.chkNursing.Checked = True
            Application.DoEvents()
            Assert.Equal(2, udtStyle.BraCupSeam)
            Assert.Equal(sLowerCup, LayerShapes(102))
            frm.chkNursing.Checked = False
        End Sub

        ''' <summary>
        ''' The princess panel back of an unfitted, flared top: the side back's side seam runs straight down
        ''' from the armhole to the waist, and the skirt flares from there.
        ''' </summary>
        <Fact>
        Public Sub PrincessPanelBack_AnUnfittedFlaredSideBackFlaresFromTheWaist()
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            BodywearStart.PickStyle("Classic")
            udtStyle.BDarts = 4
            udtStyleText.BDarts = UBDartBtns(4).Text
            SetStyleOptions("BDarts")
            udtStyle.HemlineSweep = 2
            SetStyleOptions("HemSweep")
            udtStyle.WaistFit = 3
            udtStyleText.WaistFit = WaistFitBtns(3).Text
            SetStyleOptions("WaistFit")
            Application.DoEvents()
            Dim bSideSeam As Boolean = False
            Dim lHandle As Long
            Dim bOK As Boolean = gActiveCAD.FirstValid(lHandle)
            While bOK
                If gActiveCAD.GetLayer(lHandle) = LayerBackSideSideStyle AndAlso gActiveCAD.GetKind(lHandle) = 1 Then
                    Dim x0, y0, x1, y1 As Double
                    gActiveCAD.GetEntityExtents(lHandle, x0, y0, x1, y1)
                    If Math.Abs(x1 - x0) < 0.01 AndAlso Math.Abs(y1 - y0 - gdpBArmDepth.Y) < 0.01 Then bSideSeam = True
                End If
                bOK = gActiveCAD.NextValid(lHandle)
            End While
            Assert.True(bSideSeam, "the side back has no side seam from the armhole to the waist")
        End Sub

        ''' <summary>
        ''' The Fitting Top for an arm three inches larger than the sample client's: the armhole is lowered until the sleeve
        ''' drafted with it passes the fit check (CalcArmhole), whose sleeve width, moved a fifth of the way toward the hem,
        ''' holds the bicep. The check takes the cap increment off once, as the sleeve draft does.
        ''' </summary>
        <Fact>
        Public Sub FittingTop_TheArmholeDropsUntilTheDraftedSleeveHoldsTheBicep()
            BodywearStart.OpenGarmentType(SLOPER)
            Dim dBicep = udtMeas.Bicep
            Try
                udtMeas.Bicep = dBicep + 3
                BodywearStart.PickStyle("Fitting Leotard")
                BodywearStart.PickStyle("Fitting Top")
                Assert.True(udtSetting.Armdrop > udtSetting.ArmDropSetting, "the armhole was not lowered")
                Dim dWidth = gdBicepWidth - (gdBicepWidth - If(gdBicepWidth > udtSetting.SleeveHemCir, udtSetting.SleeveHemCir, gdBicepWidth - 2)) / 5
                Assert.True(dWidth >= udtMeas.Bicep, "armhole drop " & udtSetting.Armdrop & ": sleeve bicep " & gdBicepWidth & " (" & dWidth & ") for a bicep of " & udtMeas.Bicep)
            Finally
                udtMeas.Bicep = dBicep
            End Try
        End Sub

    End Class

End Namespace
