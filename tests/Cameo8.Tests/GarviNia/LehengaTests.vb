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

    End Class

End Namespace
