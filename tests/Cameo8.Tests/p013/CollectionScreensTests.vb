Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' The Deco Skirts and Historic designers' lists and option buttons, picked as a user does on the designer
    ''' opened from the collections page (issue 57).
    ''' </summary>
    <Collection("p013")>
    Public Class CollectionScreensTests

        ''' <summary>The lowest and highest Y of the draft.</summary>
        Private Shared Function Span() As (Low As Double, High As Double)
            Dim lst = DaywearStart.Entities(CAD1)
            Return (lst.Min(Function(e) e.YLL), lst.Max(Function(e) e.YUR))
        End Function

        Private Shared Sub Pick(cmb As DevExpress.XtraEditors.ComboBoxEdit, iSteps As Integer)
            cmb.SelectedIndex = Math.Min(cmb.SelectedIndex + iSteps, cmb.Properties.Items.Count - 1)
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub DecoSkirtsAndHistoric_ALengthPickedOrAButtonClickedRedraftsTheStyle()
            DaywearStart.OpenForm("frmCollections")
            DaywearStart.WatchDialogs()
            My.MyProject.Forms.frmCollections.GetStyleName("PMB06", 18)
            Application.DoEvents()
            Dim frmSkirt = My.MyProject.Forms.frmESkirts
            Dim dHem As Double = Span().High
            Pick(frmSkirt.cmbLength, 10)
            Assert.Equal(CInt(CInt(frmSkirt.cmbLength.Text) / udtGlobal.dUnits), CInt(udtSetting.FinLength))
            Assert.True(Span().High > dHem + 5, "Deco Skirts: Length changes no skirt")
            DispatcherTests.ClickOn(frmSkirt.optClosure1)
            Assert.Equal(1, udtStyle.LClosure)
            Assert.Equal("Button Front", udtStyleText.LClosure)

            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB01", 14)
            Application.DoEvents()
            Dim frmHist = My.MyProject.Forms.frmHistoric
            Dim dLow As Double = Span().Low
            Pick(frmHist.cmbBodiceLength, 10)
            Assert.Equal(CInt(CInt(frmHist.cmbBodiceLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb), CInt(udtSetting.FinLength))
            Assert.True(Span().Low < dLow - 5, "Historic: Bodice Length changes no bodice")
            ' The historic buttons carry no Tag: each takes its slot in the control array the style is read under.
            Dim iCount As Integer = DaywearStart.EntityCount(CAD1)
            DispatcherTests.ClickOn(frmHist.optBClosure3)
            Assert.Equal(3, udtStyle.BClosure)
            Assert.NotEqual(iCount, DaywearStart.EntityCount(CAD1))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' A Shoulder Length pick on Historic (no back dart buttons) and on Deco Tops (those of its Women page) sets the
        ''' length with no error box; on Historic after Sheaths the Sheaths buttons are left as they were.
        ''' </summary>
        <Fact>
        Public Sub HistoricAndDecoTops_AShoulderLengthPickSetsTheLength()
            DaywearStart.OpenForm("frmSheaths")
            DaywearStart.WatchDialogs()
            Dim optSheath = UBDartBtns(1)
            Dim bEnabled As Boolean = optSheath.Enabled
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB01", 14)
            Application.DoEvents()
            Dim lst = CType(lstMainStyles, ListBox)
            lst.SelectedIndex = lst.FindStringExact("14th Cotehardie")
            DispatcherTests.ClickOn(lst)
            Dim frmHist = My.MyProject.Forms.frmHistoric
            Pick(frmHist.cmbShoulderLength, 3)
            Assert.Equal(CDbl(frmHist.cmbShoulderLength.Text) / udtGlobal.dUnits, udtSetting.ShoulderLength)
            Assert.Equal(bEnabled, optSheath.Enabled)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))

            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB05", 16)
            Application.DoEvents()
            Dim frmTops = My.MyProject.Forms.frmEDresses
            Pick(frmTops.cmbShoulderLength, 3)
            Assert.Equal(CDbl(frmTops.cmbShoulderLength.Text) / udtGlobal.dUnits, udtSetting.ShoulderLength)
            Assert.False(frmTops.optBDarts1.Enabled)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub
    End Class
End Namespace
