''' <summary>
''' Builds a knit skirt block by taking quarter waist and hip widths from the shared GetWaist and
''' GetHip helpers, adjusting them for waist fit and side-seam movement, and placing the front and
''' back waist and side hip points. The front center is at X = 0 and the back center at
''' -gdBodyWidth, and the waist height equals the finished length. Drops are applied last, so they
''' start from the undropped points, and the hip widths are published to gdFrontHip and gdBackHip.
''' </summary>
Module modCalcSkirtDarts

#Region "Structs"
#End Region

#Region "Enums"
#End Region

#Region "Constants"
#End Region

#Region "Variables"
    Private FHip, BHip As Double
    Private Sideseam, CFront, CBack As Double
    ''' <summary>
    ''' Scratch reference point for LocatePtArc.
    ''' </summary>
    Private dpP0 As Point2d

#End Region

#Region "Functions"
    Friend Sub GetKnitSkirtDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d,
                                      ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FWaist As Double,
                                      ByRef BWaist As Double)

        ' A zero low waist falls back to the measured waist circumference and is written into the
        ' shared settings.
        If udtSetting.LowWaist = 0 Then udtSetting.LowWaist = udtMeas.WaistCir
        Sideseam = udtSetting.FinLength

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Select Case udtStyle.WaistFit
            Case Is = 2 'Semi-Fitted
                FWaist = FWaist + (FHip - FWaist) / 2
                BWaist = BWaist + (BHip - BWaist) / 2

            Case Is = 3 'Fitted
                FWaist = FHip
                BWaist = BHip

        End Select

        'Sideseam Movement
        If udtSetting.SSMove > 0 Then
            ' The net effect of both branches is that the front gains SSMove and the back loses
            ' it, so the total stays constant.
            FWaist = FWaist + udtSetting.SSMove
            BWaist = BWaist - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0 Then
            FWaist = FWaist + udtSetting.SSMove
            BWaist = BWaist + Math.Abs(udtSetting.SSMove)
        End If


        If udtSetting.SSMove > 0 Then
            FHip = FHip + udtSetting.SSMove
            BHip = BHip - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0 Then
            FHip = FHip + udtSetting.SSMove
            BHip = BHip + Math.Abs(udtSetting.SSMove)
        End If

        CFront = udtSetting.FinLength
        CBack = udtSetting.FinLength
        Sideseam = udtSetting.FinLength

        'Matching skirt block hip width
        gdFrontHip = FHip
        gdBackHip = BHip

        CfWaistPt.X = 0
        CfWaistPt.Y = CFront

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = CBack

        FSideWaist.X = -FWaist
        FSideWaist.Y = Sideseam

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = Sideseam

        ' A skirt shorter than the hip depth puts the side hip at the hem: a FinLength of 6 with a
        ' HipDepth of 8 gives a side hip Y of 0 rather than -2.
        If udtSetting.FinLength < udtSetting.HipDepth Then
            FSideHip.X = -FHip
            FSideHip.Y = FSideWaist.Y - udtSetting.FinLength

            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = BSideWaist.Y - udtSetting.FinLength
        Else
            FSideHip.X = -FHip
            FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth

            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth
        End If

        ' Center drops lower the waist point straight down by the drop amount, keeping X on the
        ' center line.
        If udtSetting.CfDrop <> 0 Then
            CfWaistPt.X = 0
            CfWaistPt.Y = CFront - udtSetting.CfDrop
        End If

        If udtSetting.CbDrop <> 0 Then
            CbWaistPt.X = -gdBodyWidth
            CbWaistPt.Y = CBack - udtSetting.CbDrop
        End If

        ' Side drops work as in the pant block: Locate for fitted waists, and LocatePtArc with a
        ' point 0.25 above the side hip for other fits.
        If udtSetting.SsDrop <> 0 Then
            Select Case udtStyle.WaistFit
                Case Is = 3
                    Locate(FSideWaist, FSideHip, udtSetting.SsDrop, FSideWaist)
                    Locate(BSideWaist, BSideHip, udtSetting.SsDrop, BSideWaist)
                Case Else
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y + 0.25
                    LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y + 0.25
                    LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)
            End Select
        End If 'udtSetting.SsDrop <> 0
    End Sub

#End Region

End Module
