''' <summary>
''' Builds a pant block from body measurements, ease and style settings: it works out quarter
''' widths, crotch extensions, grain and hem widths, then the main waist, hip and crotch points of
''' the front and back pieces. GetPantDimensions first finds the widths, using the shared chest, hip
''' and waist helpers for garment type 11 and direct quarter formulas for other types. It then
''' places points on one coordinate system: the front center is at X = 0, the back sits toward
''' negative X relative to gdBodyWidth, and lower points are measured down from the waist height.
''' Waist drops, crotch offsets, the optional wild cut and boyfriend straightening then adjust
''' points set earlier, so their order matters. Module fields carry widths between these steps, and
''' gdFrontHip and gdBackHip are published for other code.
''' </summary>
Module modCalcPantDarts


#Region "Structs"
#End Region

#Region "Enums"
#End Region

#Region "Constants"
#End Region

#Region "Variables"
    ''' <summary>
    ''' Scratch reference point for LocatePtArc; it is rebuilt just before each use.
    ''' </summary>
    Private dpP0 As Point2d

    ''' <summary>
    ''' dAngle holds the wild-cut angle in radians, set in CalculateWildCut.
    ''' </summary>
    Private FChest, BChest, dAngle As Double
    ''' <summary>
    ''' Working widths and heights that GetPantDimensions rewrites on each call and reads in its
    ''' later steps.
    ''' </summary>
    Private FHip, BHip, Sideseam, CFront, CBack As Double
    Dim Crotch As Double
    ''' <summary>
    ''' Receives the output of BustCupAdjustment in the garment type 11 path.
    ''' </summary>
    Private BustAdj As Double

#End Region

#Region "Functions"
    Friend Sub GetPantDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d,
                                 ByRef FMidHip As Point2d, ByRef BMidHip As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d,
                                 ByRef CrotchPt As Point2d, ByRef BCrotchPt As Point2d, ByRef FMidCrotch As Point2d, ByRef BMidCrotch As Point2d,
                                 ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double, ByRef BGrain As Double,
                                 ByRef FHem As Double, ByRef BHem As Double, ByRef FCrotchExt As Double, ByRef BCrotchExt As Double)

        Dim a As Double

        ' A zero low waist falls back to the measured waist circumference. The value is written
        ' into the shared settings, so the fallback persists after this call.
        If udtSetting.LowWaist = 0 Then udtSetting.LowWaist = udtMeas.WaistCir

        Select Case giGarmentType
            ' Type 11 takes its widths from the shared helpers and sets center front 0.125 and
            ' center back 0.25 below the side seam height.
            Case Is = 11 'Active Dart Block
                BustCupAdjustment(BustAdj)
                GetChest(FChest, BChest)
                GetHip(FHip, BHip)
                GetWaist(FWaist, BWaist)
                Sideseam = gdSideseam
                CFront = Sideseam - 0.125
                CBack = Sideseam - 0.25

            Case Else

                ' Each quarter is the circumference plus ease, divided by four and scaled by the
                ' stretch reduction, so front and back start equal.
                FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction

                FWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                BWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction

                Select Case udtStyle.WaistFit
                    Case Is = 2 'Semi-Fitted
                        ' Semi-fitted sets the waist halfway to the hip: for example, a waist of 8
                        ' and a hip of 10 give 9.
                        FWaist = FWaist + (FHip - FWaist) / 2
                        BWaist = BWaist + (BHip - BWaist) / 2

                    Case Is = 3 'Fitted
                        FWaist = FHip
                        BWaist = BHip

                End Select

                'Sideseam Movement
                If udtSetting.SSMove > 0 Then
                    ' Both branches amount to front += SSMove and back -= SSMove, so the
                    ' front-plus-back total is unchanged. A value of 0.5 moves half an inch from
                    ' back to front, -0.5 does the reverse, and 0 changes nothing.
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

                ' Non-type-11 garments keep center front, center back and side seam at the same
                ' height.
                CFront = gdSideseam
                CBack = gdSideseam
                Sideseam = CFront
        End Select

        ' Front and Back Hip Widths
        gdFrontHip = FHip
        gdBackHip = BHip

        ' Crotch extensions start from the unreduced quarter hip, and the stretch reduction is
        ' applied to them only after the thigh check.
        a = (udtMeas.HipCir + udtSetting.HipEase) / 4
        Dim b = (udtMeas.HipCir + udtSetting.HipEase) / 4

        FCrotchExt = a * gdFCrotch + udtSetting.FcrotchExt
        ' Before the user adjustment, the back extension is 0.75 shorter than its proportion alone
        ' would give.
        BCrotchExt = b * gdBCrotch - 0.75 + udtSetting.BCrotchExt

        '      Crotch Extension (Increase)
        a = FHip + BHip + (FCrotchExt + BCrotchExt)
        Dim Diff As Double
        ' Only stretch types below 2 get the thigh check. If the two hips plus both extensions
        ' fall short of the thigh plus an allowance (2.5, 3.5 or 2 by crotch cut, otherwise 3.5),
        ' half the shortfall goes to each extension. For example, a total of 25 with a thigh of 23
        ' and cut 1 gives Diff -0.5, so each extension gains 0.25.
        If udtSetting.StretchType < 2 Then
            Select Case udtStyle.CrotchCut
                Case Is = 1
                    Diff = a - (gdThighCir + 2.5)
                    If a < gdThighCir + 2.5 Then
                        FCrotchExt = FCrotchExt + Math.Abs(Diff / 2)
                        BCrotchExt = BCrotchExt + Math.Abs(Diff / 2)
                    End If

                Case Is = 2
                    Diff = a - (gdThighCir + 3.5)
                    If a < gdThighCir + 3.5 Then
                        FCrotchExt = FCrotchExt + Math.Abs(Diff / 2)
                        BCrotchExt = BCrotchExt + Math.Abs(Diff / 2)
                    End If

                Case Is = 3
                    Diff = a - (gdThighCir + 2)
                    If a < gdThighCir + 2 Then
                        FCrotchExt = FCrotchExt + Math.Abs(Diff / 2)
                        BCrotchExt = BCrotchExt + Math.Abs(Diff / 2)
                    End If
                Case Else
                    Diff = a - (gdThighCir + 3.5)
                    If a < gdThighCir + 3.5 Then
                        FCrotchExt = FCrotchExt + Math.Abs(Diff / 2)
                        BCrotchExt = BCrotchExt + Math.Abs(Diff / 2)
                    End If
            End Select
        End If

        ' Apply Stretch Reduction to FCrotchExt and BCrotchExt

        FCrotchExt = FCrotchExt * udtSetting.StretchReduction
        BCrotchExt = BCrotchExt * udtSetting.StretchReduction

        ' Grain at Hip Level

        FGrain = (FHip + FCrotchExt) / 2
        ' The gdBodyWidth terms cancel, so this is half of back hip plus back extension.
        BGrain = (gdBodyWidth + BCrotchExt - (gdBodyWidth - BHip)) / 2

        ' The back hem is half an inch wider than the front: a hem circumference of 16 gives 7.75
        ' and 8.25 before stretch reduction.
        FHem = ((udtSetting.PantHemCir / 2) - 0.25) * udtSetting.StretchReduction
        BHem = ((udtSetting.PantHemCir / 2) + 0.25) * udtSetting.StretchReduction

        'Sideseam Movement
        If udtSetting.SSMove > 0 Then
            ' This is the same front-to-back side-seam transfer used for the waist and hip.
            FHem = FHem + udtSetting.SSMove
            BHem = BHem - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0 Then
            FHem = FHem + udtSetting.SSMove
            BHem = BHem + Math.Abs(udtSetting.SSMove)
        End If


        Select Case giGarmentType
            Case Is = 11
                '       Waist Points

                CfWaistPt.X = 0
                ' Type 11 puts both center waist points at the full side seam height.
                CfWaistPt.Y = gdSideseam

                CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
                CbWaistPt.Y = gdSideseam

                ' When ULength is 0, the side waist comes from GetFrontSideWaist using the chest
                ' width; otherwise it comes straight from the quarter waist.
                If udtStyle.ULength = 0 Then
                    GetFrontSideWaist(FChest, FWaist, FSideWaist)
                Else
                    FSideWaist.X = -FWaist
                End If

                FSideWaist.Y = gdSideseam

                If udtStyle.ULength = 0 Then
                    GetBackSideWaist(BChest, BWaist, BSideWaist)
                Else
                    BSideWaist.X = -(gdBodyWidth - BWaist)
                End If

                BSideWaist.Y = gdSideseam

                ' Crotch depth plus ease, scaled by the four-way stretch reduction, is measured
                ' down from each side waist.
                Crotch = (gdCrotchDepth + udtSetting.CrotchEase) * udtSetting.FourWayStretchReduction

                ' The front crotch point lies beyond center front at +FCrotchExt; the back one
                ' lies beyond the back line at -(gdBodyWidth + BCrotchExt).
                CrotchPt.X = FCrotchExt
                CrotchPt.Y = FSideWaist.Y - Crotch

                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch

                FMidHip.X = 0
                ' Type 11 places the mid-hip points at half the hip depth, with the back one on
                ' the line X = -gdBodyWidth.
                FMidHip.Y = gdSideseam - udtSetting.HipDepth / 2.0

                BMidHip.X = -gdBodyWidth
                BMidHip.Y = gdSideseam - udtSetting.HipDepth / 2.0

            Case Else
                CfWaistPt.X = 0
                CfWaistPt.Y = CFront

                CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
                CbWaistPt.Y = CBack

                FSideWaist.X = -FWaist
                FSideWaist.Y = Sideseam

                BSideWaist.X = -(gdBodyWidth - BWaist)
                BSideWaist.Y = Sideseam

                Crotch = (gdCrotchDepth + udtSetting.CrotchEase) * udtSetting.FourWayStretchReduction

                CrotchPt.X = FCrotchExt
                CrotchPt.Y = FSideWaist.Y - Crotch

                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch

                FMidHip.X = 0
                ' Other types place the mid-hip points a full hip depth below the side waist, with
                ' the back one under the back center waist.
                FMidHip.Y = FSideWaist.Y - udtSetting.HipDepth

                BMidHip.X = CbWaistPt.X
                BMidHip.Y = BSideWaist.Y - udtSetting.HipDepth
        End Select

        ' Side hip points sit a full hip depth below their side waists, at the quarter hip widths.
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth

        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

        'Adjust Waist Points Based On Drop Values

        Select Case giGarmentType
            ' Garment types other than 1, 6, 11 and 12 skip this block, so FMidCrotch and
            ' BMidCrotch keep whatever values the caller passed in.
            Case Is = 11
                ' Type 11 applies no drops; it only derives each mid-crotch point by calling
                ' Locate with the mid-hip point, the center waist point and a distance of -0.25.
                Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
            Case Is = 1, 6, 12

                ' A nonzero drop moves a center waist point by calling Locate toward its mid-hip
                ' point; a drop of zero leaves the point in place.
                If udtSetting.CfDrop <> 0 Then Locate(CfWaistPt, FMidHip, udtSetting.CfDrop, CfWaistPt)
                If udtSetting.CbDrop <> 0 Then
                    Locate(CbWaistPt, BMidHip, udtSetting.CbDrop, CbWaistPt)
                End If

                'Fitted Waist

                If udtSetting.SsDrop <> 0 Then
                    Select Case udtStyle.WaistFit
                        Case Is = 3
                            ' Fitted waists move each side waist with Locate toward the side hip.
                            ' Other fits use LocatePtArc with a reference point 0.25 above the
                            ' side hip.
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

                ' Mid-hip points are placed again by Locate from the side hip at the hip width,
                ' and the mid-crotch points are derived from them. The crotch offsets below then
                ' shift each mid-hip and mid-crotch pair by the same amounts.
                Locate(FSideHip, FMidHip, FHip, FMidHip)
                Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                Locate(BSideHip, BMidHip, BHip, BMidHip)
                Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)

                FMidHip.X = FMidHip.X + udtSetting.FCrotchWidth
                FMidHip.Y = FMidHip.Y + udtSetting.FCrotchHeight
                FMidCrotch.X = FMidCrotch.X + udtSetting.FCrotchWidth
                FMidCrotch.Y = FMidCrotch.Y + udtSetting.FCrotchHeight
                BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
                BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight
                BMidCrotch.X = BMidCrotch.X + udtSetting.BCrotchWidth
                BMidCrotch.Y = BMidCrotch.Y + udtSetting.BCrotchHeight

        End Select

        ' The wild cut runs after the drops, so it turns the already dropped back points.
        If udtStyle.WildCut Then CalculateWildCut(BSideWaist, CbWaistPt, BSideHip)

        ' Boyfriend Style
        If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then
            '             Check Center Back Dart and fix Side Seam
            Dim FSS1, BSS1 As Double
            ' The absolute gap between each side waist and side hip is moved to the center. The
            ' side waist is set straight above the side hip, the front center shifts toward
            ' negative X by the front gap, and the back center shifts toward positive X by the
            ' back gap.
            FSS1 = Math.Abs(FSideHip.X - FSideWaist.X)
            BSS1 = Math.Abs(BSideHip.X - BSideWaist.X)
            FSideWaist.X = FSideHip.X
            BSideWaist.X = BSideHip.X
            CfWaistPt.X = CfWaistPt.X - FSS1
            CbWaistPt.X = CbWaistPt.X + BSS1
        End If

    End Sub

    ''' <summary>
    ''' Turns the back center waist and back side waist around BSideHip. Each point is passed to
    ''' LinePt with its current distance from BSideHip and the negated wild-cut angle in radians,
    ''' and the result is written back into that point. BSideHip is passed by value, so it stays
    ''' fixed.
    ''' </summary>
    Friend Sub CalculateWildCut(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d, BSideHip As Point2d)
        Dim a As Double

        dAngle = DEG2RAD(gdWildCutAngle)
        a = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, a, -dAngle, CbWaistPt)

        a = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, a, -dAngle, BSideWaist)

    End Sub
#End Region

End Module
