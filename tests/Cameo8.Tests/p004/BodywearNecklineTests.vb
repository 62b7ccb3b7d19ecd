Imports Xunit

Namespace Global.SolsaNix.Tests

    ''' <summary>Neck lengths the necklines record (issue 84).</summary>
    <Collection("p004")>
    Public Class BodywearNecklineTests

        ''' <summary>A raglan front's scoop keeps the neck length the scoop measured.</summary>
        <Fact>
        Public Sub RaglanScoopFront_RecordsTheScoopsNeckLength()
            BodywearStart.OpenGarmentType(11)
            BodywearStart.PickStyle("Bike Shirt")
            udtStyle.FNeckline = 3
            DrawRaglanFrontNeckline(0, 0)
            Dim dRaglan As Double = gdFNeckLength
            DrawScoopNeckline(gdpFMidNeck)
            Assert.Equal(gdFNeckLength, dRaglan, 6)
        End Sub

    End Class

End Namespace
