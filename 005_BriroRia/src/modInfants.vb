' Computes infant draft values: finished lengths per style, front and back quarter chest and hip
' widths, and the reference points of a pant draft. Results are returned by reference and are also
' written to shared globals such as gdFrontChest and gdBackHip. Some udtSetting fields are changed
' too: SkirtFinLength for dresses and LowWaist when it is zero. Code that reads these globals gets
' the derived values only after these routines have run.
Option Strict Off
Option Explicit On
Module modInfants
	
    ''' <summary>
    ''' Quarter hip widths, seam heights and crotch depth, set only by GetInfantPantDimensions.
    ''' </summary>
    Private FHip As Double
    Private BHip As Double
    Private CFront As Double
    Private CBack As Double
    Private Sideseam As Double
    Private Crotch As Double

    ''' <summary>
    ''' Chooses front and back finished lengths and the hem allowance by style name. Negative
    ''' lengths place the hem below the waist line.
    ''' </summary>
    Friend Sub GetInfantFinishedLength(ByVal FArmDepth As modStructures.Point2d, ByRef FrontFinLength As Integer, ByRef BackFinLength As Integer, ByRef HemAllowance As Double)
        Select Case udtStyleText.UStyle
            Case "Crawler"
                ' For example, a crotch depth of 6.4 gives front -CInt(7.4) = -7 and back
                ' -CInt(10.4) = -10.
                FrontFinLength = -CInt(gdCrotchDepth + 1)
                BackFinLength = -CInt(gdCrotchDepth + 4)
                HemAllowance = udtSetting.SeamAll
            Case "Yoked Dress"
                FrontFinLength = CInt(FArmDepth.Y - 0.5)
                BackFinLength = CInt(FArmDepth.Y - 0.5)
                HemAllowance = udtSetting.SeamAll
                ' The skirt length for a yoked dress is derived from FinLength plus 0.44 of the Cb
                ' measurement, rounded to an integer.
                udtSetting.SkirtFinLength = CInt(udtSetting.FinLength + (udtMeas.Cb * 0.44))
            Case "Two Piece Dress"
                FrontFinLength = 0
                BackFinLength = 0
                HemAllowance = udtSetting.SeamAll
                ' FrontFinLength is 0 here, so SkirtFinLength keeps its value.
                udtSetting.SkirtFinLength = udtSetting.SkirtFinLength + FrontFinLength
            Case Else
                FrontFinLength = -udtSetting.FinLength
                BackFinLength = -udtSetting.FinLength
                ' A hemline treatment uses only the seam allowance instead of a turned hem width.
                If udtStyle.HemlineTreatment > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If
        End Select
    End Sub
    ''' <summary>
    ''' The SideArmPoint offset is added to the front, and GetBackChestHip takes it from the back,
    ''' so front plus back always equals half the chest (or hip) plus half the ease. For example,
    ''' chest 20, ease 2 and offset 0.5 give front 6 and back 5.
    ''' </summary>
    Friend Sub GetFrontChestHip(ByRef Chest As Double, ByRef Hip As Double)
        If udtSetting.SideArmPoint = 0 Then
            Chest = udtMeas.ChestCir / 4
            Hip = udtMeas.HipCir / 4
        ElseIf udtSetting.SideArmPoint > 0 Then
            Chest = (udtMeas.ChestCir / 4) + udtSetting.SideArmPoint
            Hip = (udtMeas.HipCir / 4) + udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            Chest = (udtMeas.ChestCir / 4) + udtSetting.SideArmPoint
            Hip = (udtMeas.HipCir / 4) + udtSetting.SideArmPoint
        End If
        Chest = Chest + udtSetting.ChestEase / 4
        Hip = Hip + udtSetting.HipEase / 4
        ' WaistFit 3 makes chest and hip equal by raising the smaller one to the larger.
        If udtStyle.WaistFit = 3 Then
            If Hip > Chest Then
                Chest = Hip
            Else
                If Chest > Hip Then Hip = Chest
            End If
        End If
        gdFrontChest = Chest
        ' The waist global takes the chest width, not a waist measurement.
        gdFrontWaist = Chest
        gdFrontHip = Hip
    End Sub
    Friend Sub GetBackChestHip(ByRef Chest As Double, ByRef Hip As Double)
        If udtSetting.SideArmPoint = 0 Then
            Chest = udtMeas.ChestCir / 4
            Hip = udtMeas.HipCir / 4
        ElseIf udtSetting.SideArmPoint > 0 Then
            Chest = (udtMeas.ChestCir / 4) - udtSetting.SideArmPoint
            Hip = (udtMeas.HipCir / 4) - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            ' With a negative offset the back grows by its magnitude, mirroring the front's loss.
            Chest = (udtMeas.ChestCir / 4) + Math.Abs(udtSetting.SideArmPoint)
            Hip = (udtMeas.HipCir / 4) + Math.Abs(udtSetting.SideArmPoint)
        End If
        Chest = Chest + udtSetting.ChestEase / 4
        Hip = Hip + udtSetting.HipEase / 4
        If udtStyle.WaistFit = 3 Then
            If Hip > Chest Then
                Chest = Hip
            Else
                If Chest > Hip Then Hip = Chest
            End If
        End If
        gdBackChest = Chest
        gdBackWaist = Chest
        gdBackHip = Hip
    End Sub

    ''' <summary>
    ''' Builds the front pant with the centre front at x = 0 extending left, and the back placed
    ''' further left with its centre back at -gdBodyWidth. Both share the side seam height
    ''' gdSideseam as the waist line.
    ''' </summary>
    Friend Sub GetInfantPantDimensions(ByRef CfWaistPt As modStructures.Point2d, ByRef CbWaistPt As modStructures.Point2d, ByRef SideWaist As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef FMidHip As modStructures.Point2d, ByRef BMidHip As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, ByRef BSideHip As modStructures.Point2d, ByRef CrotchPt As modStructures.Point2d, ByRef BCrotchPt As modStructures.Point2d, ByRef FMidCrotch As modStructures.Point2d, ByRef BMidCrotch As modStructures.Point2d, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double, ByRef BGrain As Double, ByRef FHem As Double, ByRef BHem As Double, ByRef FCrotchExt As Double, ByRef BCrotchExt As Double)
        ' A zero low-waist setting defaults to the waist circumference.
        If udtSetting.LowWaist = 0 Then udtSetting.LowWaist = udtMeas.WaistCir
        FWaist = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        BWaist = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        CFront = gdSideseam
        CBack = gdSideseam
        Sideseam = CFront
        ' The crotch extension is a fraction of the quarter hip plus a manual adjustment.
        FCrotchExt = FHip * gdFCrotch + udtSetting.FCrotchExt
        BCrotchExt = BHip * gdBCrotch + udtSetting.BCrotchExt
        FGrain = (FHip + FCrotchExt) / 2
        ' This reduces to (BHip + BCrotchExt) / 2, the same form as the front grain.
        BGrain = (gdBodyWidth + BCrotchExt - (gdBodyWidth - BHip)) / 2
        ' The front hem is 0.5 narrower than the back, for example 5.75 and 6.25 for a 12 hem
        ' circumference.
        FHem = udtSetting.PantHemCir / 2 - 0.25
        BHem = udtSetting.PantHemCir / 2 + 0.25

        CfWaistPt.X = 0
        CfWaistPt.Y = CFront
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = CBack
        SideWaist.X = -FWaist
        SideWaist.Y = Sideseam
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = Sideseam

        ' The crotch points lie a crotch depth plus ease below the waist line.
        Crotch = gdCrotchDepth + udtSetting.CrotchEase
        CrotchPt.X = FCrotchExt
        CrotchPt.Y = SideWaist.Y - Crotch
        BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
        BCrotchPt.Y = BSideWaist.Y - Crotch
        FMidHip.X = udtSetting.FCrotchWidth
        ' Hip depth is rounded to an integer before use, and the front and back mid-hip points are
        ' raised by their crotch height settings.
        FMidHip.Y = SideWaist.Y - CInt(udtSetting.HipDepth) + udtSetting.FCrotchHeight
        BMidHip.X = CbWaistPt.X + udtSetting.BCrotchWidth
        BMidHip.Y = BSideWaist.Y - CInt(udtSetting.HipDepth) + udtSetting.BCrotchHeight
        FSideHip.X = -FHip
        FSideHip.Y = SideWaist.Y - CInt(udtSetting.HipDepth)
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - CInt(udtSetting.HipDepth)

        CfWaistPt.X = 0
        CbWaistPt.X = -gdBodyWidth

        ' The mid-crotch points are derived from the mid-hip points located just before them, so
        ' this order is kept.
        modCalculations.Locate(FSideHip, FMidHip, FHip, FMidHip)
        modCalculations.Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
        modCalculations.Locate(BSideHip, BMidHip, BHip, BMidHip)
        modCalculations.Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
    End Sub

End Module
