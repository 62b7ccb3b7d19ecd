Imports Xunit

Namespace Global.BelneLix.Tests

    ''' <summary>Rules the jobs rest on: garment-type names, style tags, the dispatchers' fallbacks.</summary>
    <Collection("p007")>
    Public Class KnitsRuleTests

        <Theory>
        <InlineData(1, "FitGarments")>
        <InlineData(2, "Tops")>
        <InlineData(3, "Dresses")>
        <InlineData(8, "Skirts")>
        <InlineData(9, "Accessories")>
        Public Sub GarmentTypeName_KnitsModuleNamesItsTopsTops(iType As Integer, sName As String)
            KnitsStart.Start()
            Assert.Equal(8, udtGlobal.CameoModule)
            Assert.Equal(sName, GetGarmentTypeName(iType))
            Assert.Equal(iType, GetGarmentTypeFromName(sName.Replace("FitGarments", "Fit Garments")))
        End Sub

        <Fact>
        Public Sub StyleTag_UnknownStyleKeepsTheCallersTag()
            KnitsStart.Start()
            udtStyle.sGarmentType = "Skirts"
            Dim iTag As Integer = 77
            GetMainStyleTag("No Such Style", iTag)
            Assert.Equal(77, iTag)
            GetMainStyleTag("Puzzle", iTag)
            Assert.Equal(3, iTag)
        End Sub

        <Fact>
        Public Sub Dispatchers_UnknownAccessoryDraftsNothingAndUnknownSkirtTheBasicSkirt()
            KnitsStart.OpenGarment(9)
            udtStyleText.UStyle = "No Such Accessory"
            DrawAccessories()
            Assert.Equal(0, KnitsStart.EntityCount(gActiveCAD))
            KnitsStart.OpenGarment(8)
            udtStyleText.LStyle = "Classic"
            DrawSkirt()
            Dim iClassic As Integer = KnitsStart.EntityCount(gActiveCAD)
            udtStyleText.LStyle = "No Such Skirt"
            DrawSkirt()
            Assert.True(iClassic > 0)
            Assert.Equal(iClassic, KnitsStart.EntityCount(gActiveCAD))
        End Sub

    End Class

End Namespace
