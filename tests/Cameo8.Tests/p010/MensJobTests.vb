Imports Xunit

Namespace Global.BribeDor.Tests

    ''' <summary>Jobs of the Men's Library, through the program's own code.</summary>
    <Collection("p010")>
    Public Class MensJobTests

        <Fact>
        Public Sub Welcome_OpensTheShirtsScreenWithItsStylesAndDraftsTheFirst()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            Assert.Equal(2, giGarmentType)
            Assert.Equal("Shirts", udtStyle.sGarmentType)
            Assert.True(frm.lstMainStyles.ItemCount > 0)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_PantsScreenDraftsTheLowerStyle()
            MensStart.OpenGarmentForm("frmPants")
            Dim frm = My.MyProject.Forms.frmPants
            Assert.Equal(6, giGarmentType)
            Assert.True(frm.lstMainStyles.ItemCount > 0)
            Assert.False(String.IsNullOrEmpty(udtStyleText.LStyle))
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub GarmentDesign_JacketsScreenDraftsTheFirstStyle()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            Assert.Equal(4, giGarmentType)
            Assert.True(frm.lstMainStyles.ItemCount > 0)
            Assert.True(MensStart.EntityCount(frm.CAD1) > 0)
        End Sub

    End Class

End Namespace
