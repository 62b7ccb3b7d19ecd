' Checks that on the pants screen, once stretch reduction is applied, GetPantDimensions places
' each grain line midway between the side hip and the crotch point on its half. The stretch
' setting and garment type are global, so both are saved first and restored in Finally for the
' other tests in the shared collection.
Imports Xunit

Namespace Global.SolsaNix.Tests

    ''' <summary>Rules the bodywear pants rest on.</summary>
    <Collection("SolsaNix")>
    Public Class PantRuleTests

        <Fact>
        Public Sub KnitPants_WithStretchTheGrainLinesRunDownTheMiddleOfTheLegs()
            BodywearStart.Start()
            Dim dReduction As Double = udtSetting.StretchReduction, iType As Integer = giGarmentType
            Try
                ' Any nonzero reduction brings the stretch case into play.
                udtSetting.StretchReduction = 0.9
                giGarmentType = PANTS
                Dim CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch As Point2d
                Dim FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt As Double
                ' Every point and length is returned by reference in this one call.
                GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt,
                                  FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
                ' The grain lines are drawn at FSideHip.X + FGrain and BSideHip.X - BGrain.
                Assert.Equal((FSideHip.X + CrotchPt.X) / 2, FSideHip.X + FGrain, 6)
                ' The back grain is measured leftward: BSideHip.X 10 and BCrotchPt.X 2 give
                ' midpoint 6, so BGrain must be 4.
                Assert.Equal((BSideHip.X + BCrotchPt.X) / 2, BSideHip.X - BGrain, 6)
            Finally
                udtSetting.StretchReduction = dReduction : giGarmentType = iType
            End Try
        End Sub

    End Class

End Namespace
