' modSheathWaistDarts routines of modSheathWaistDarts.vb that 004, 006, 010 also compile each (linked).
Option Strict Off
Option Explicit On

Partial Module modSheathWaistDarts

    ''' <summary>
    ''' Draws the waist darts, or the pleats that replace them, on a jumpsuit's front and back
    ''' pieces, measured from the centre-front or centre-back waist point it is given. Each dart
    ''' routine hands off to its pleat routine when the style asks for pleats, so one call per side
    ''' is enough. Every routine first refreshes the dart point, waist and hip measures through
    ''' GetFrontDartPoint or GetBackDartPoint, GetWaist and GetHip. It then sizes the dart from
    ''' waist and hip, lays out a first dart and steps up to three more along the waist. The
    ''' routines overwrite shared module-level points (WaistLeftDart, WaistRightDart,
    ''' WaistDartCenter, dpP0, dpP1) and the widths FWDart and BWDart, so after a call these hold
    ''' the last dart drawn. Nothing is drawn when ULength is 0.
    ''' </summary>
    Friend Sub JumpsuitFrontWaistDarts(ByVal CfWaistPt As modStructures.Point2d)

        ' Pleats replace the darts entirely; the early exit keeps the dart drawing below from
        ' running as well.
        If udtStyle.FWaistPleats = True Then
            JumpsuitFrontWaistPleats(CfWaistPt)
            Exit Sub
        End If

        Dim dFCVWOffset As Double

        ' Fills FUDartPoint, whose X centres the first front dart below.
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The side waist sits 3/4 in from the side hip, e.g. FHip 10 gives X = -9.25.
        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = udtSetting.FinLength

        FSideHip.X = -FHip
        ' The side hip lies HipDepth below the waist, since lower points have smaller Y here.
        FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
        ' Kept in the module-level FWDart so the width stays available after this call.
        FWDart = GetFrontDartWidth(FWaist, FHip)

        ' Centres the first dart on FUDartPoint.X: with X = -4 and width 1, the right edge is -3.5
        ' and the left edge is -4.5.
        WaistRightDart.X = FUDartPoint.X + FWDart / 2

        WaistLeftDart.X = WaistRightDart.X - FWDart

        ' Only the X of the midpoint is kept; the Y of all three points is assigned just below.
        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

        WaistLeftDart.Y = CfWaistPt.Y
        WaistRightDart.Y = CfWaistPt.Y
        ' The first dart's tip lies a full LFDartLength below the waist.
        WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength

        ' Draws two legs from the waist edges converging on the tip, plus a centre line from the
        ' waist straight down to the tip.
        If udtStyle.ULength <> 0 Then               'Skip all of this if At Waist
            DrawDartLeg(WaistDartCenter, WaistRightDart)
            DrawDartLeg(WaistDartCenter, WaistLeftDart)
            dpP0.X = WaistDartCenter.X
            dpP0.Y = WaistRightDart.Y
            DrawDartCenter(dpP0, WaistDartCenter)
        End If

        ' For ULength 3 the first dart is carried on to the empire points, whose Y values are
        ' offsets added to the waist Y; its centre line then runs from the waist to the empire
        ' left point's depth.
        If udtStyle.ULength = 3 Then
            dpP0.X = gdpEmpireFRDart.X
            dpP0.Y = gdpEmpireFRDart.Y + CfWaistPt.Y
            DrawDartLeg(WaistRightDart, dpP0)

            dpP0.X = gdpEmpireFLDart.X
            dpP0.Y = gdpEmpireFLDart.Y + CfWaistPt.Y
            DrawDartLeg(WaistLeftDart, dpP0)

            dpP0.X = WaistDartCenter.X
            dpP0.Y = WaistRightDart.Y
            dpP1.X = WaistDartCenter.X
            dpP1.Y = gdpEmpireFLDart.Y + CfWaistPt.Y
            DrawDartCenter(dpP0, dpP1)
        End If


        If udtStyle.ULength <> 0 Then               'Skip all of this if At Waist
            ' Chooses the step between darts; more darts give a smaller step. For a count outside
            ' 2 to 4 the step stays 0 and the blocks below do nothing, so only the first dart
            ' appears.
            Select Case udtStyle.NumFTorsoDarts
                Case 2
                    'FRONT DART 2
                    dFCVWOffset = 2.25

                Case 3
                    'FRONT DART 2
                    dFCVWOffset = 1.75

                Case 4
                    'FRONT DART 2
                    dFCVWOffset = 1.25

            End Select

            Select Case udtStyle.NumFTorsoDarts
                Case 2, 3, 4
                    ' The second dart is the first one moved left by the step, keeping its width.
                    ' With 3 darts, edges -3.5 and -4.5 move to -5.25 and -6.25.
                    WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                    WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                    LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                    ' Each further dart is 1/4 shorter than the one before, as its tip moves 1/4
                    ' back toward the waist.
                    WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 1 / 4
                    DrawDartLeg(WaistDartCenter, WaistRightDart)
                    DrawDartLeg(WaistDartCenter, WaistLeftDart)
                    dpP1.X = WaistDartCenter.X
                    dpP1.Y = WaistRightDart.Y
                    DrawDartCenter(dpP1, WaistDartCenter)

            End Select


            Select Case udtStyle.NumFTorsoDarts

                ' A third dart moves one more step left from the second, and its tip comes 1/2
                ' closer to the waist than the first dart's.
                Case 3, 4
                    'Get left dart point

                    WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                    WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                    LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                    WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 1 / 2
                    DrawDartLeg(WaistDartCenter, WaistRightDart)
                    DrawDartLeg(WaistDartCenter, WaistLeftDart)
                    dpP1.X = WaistDartCenter.X
                    dpP1.Y = WaistRightDart.Y
                    DrawDartCenter(dpP1, WaistDartCenter)
            End Select

            Select Case udtStyle.NumFTorsoDarts

                ' A fourth dart, only for a count of 4, moves a further step left, and its tip
                ' comes 3/4 closer to the waist than the first dart's.
                Case 4
                    WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                    WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                    LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                    WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 3 / 4
                    DrawDartLeg(WaistDartCenter, WaistRightDart)
                    DrawDartLeg(WaistDartCenter, WaistLeftDart)
                    dpP1.X = WaistDartCenter.X
                    dpP1.Y = WaistRightDart.Y
                    DrawDartCenter(dpP1, WaistDartCenter)

            End Select
        End If
    End Sub

    Friend Sub JumpsuitBackWaistDarts(ByVal CbWaistPt As modStructures.Point2d)

        ' As on the front, pleats take over and no darts are drawn.
        If udtStyle.BWaistPleats = True Then
            JumpsuitBackWaistPleats(CbWaistPt)
            Exit Sub
        End If
        Dim dBCVWOffset As Double

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' Stored in the module-level BWDart, which the later darts reuse as their width.
        BWDart = GetBackDartWidth(BWaist, BHip)

        ' Centres the first back dart on BUDartPoint.X: with X = 3 and width 1, the edges are 2.5
        ' and 3.5.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = CbWaistPt.Y
        WaistRightDart.X = WaistLeftDart.X + BWDart
        WaistRightDart.Y = CbWaistPt.Y

        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

        WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength

        ' Same leg and centre-line drawing as the front, anchored on the left edge's waist Y.
        If udtStyle.ULength <> 0 Then                           'skip this if at waist
            DrawDartLeg(WaistDartCenter, WaistRightDart)
            DrawDartLeg(WaistDartCenter, WaistLeftDart)
            dpP0.X = WaistDartCenter.X
            dpP0.Y = WaistLeftDart.Y
            DrawDartCenter(dpP0, WaistDartCenter)
        End If


        ' For ULength 3 the back dart is extended to the gdpEmpireBRDart and gdpEmpireBLDart
        ' points, offset from the waist Y.
        If udtStyle.ULength = 3 Then
            dpP0.X = gdpEmpireBRDart.X
            dpP0.Y = gdpEmpireBRDart.Y + CbWaistPt.Y
            DrawDartLeg(WaistRightDart, dpP0)

            dpP0.X = gdpEmpireBLDart.X
            dpP0.Y = gdpEmpireBLDart.Y + CbWaistPt.Y
            DrawDartLeg(WaistLeftDart, dpP0)

            dpP0.X = WaistDartCenter.X
            dpP0.Y = WaistRightDart.Y
            dpP1.X = WaistDartCenter.X
            dpP1.Y = gdpEmpireBLDart.Y + CbWaistPt.Y
            DrawDartCenter(dpP0, dpP1)
        End If

        ' On the back the step is the gap between one dart's right edge and the next dart's left
        ' edge, not a shift of the whole dart. Counts outside 2 to 4 give a single dart.
        Select Case udtStyle.NumBTorsoDarts

            Case 2
                'BACK DART 2
                dBCVWOffset = 2

            Case 3
                'BACK DART 2
                dBCVWOffset = 1.5

            Case 4
                'BACK DART 2
                dBCVWOffset = 1

        End Select

        If udtStyle.ULength <> 0 Then                           'Skip all of this if at waist
            Select Case udtStyle.NumBTorsoDarts
                Case 2, 3, 4
                    ' The next dart starts one step right of the previous right edge. With 2
                    ' darts, edges 2.5 and 3.5 become 5.5 and 6.5, so back darts advance toward
                    ' larger X.
                    WaistLeftDart.X = WaistRightDart.X + dBCVWOffset
                    WaistRightDart.X = WaistLeftDart.X + BWDart
                    LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                    ' As on the front, each later back tip sits 1/4 closer to the waist than the
                    ' one before.
                    WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 1 / 4
                    DrawDartLeg(WaistDartCenter, WaistLeftDart)
                    DrawDartLeg(WaistDartCenter, WaistRightDart)
                    dpP0.X = WaistDartCenter.X
                    dpP0.Y = WaistLeftDart.Y
                    DrawDartCenter(dpP0, WaistDartCenter)

            End Select

            Select Case udtStyle.NumBTorsoDarts
                Case 3, 4
                    ' The third dart repeats the step from the second dart's right edge.
                    WaistLeftDart.X = WaistRightDart.X + dBCVWOffset
                    WaistRightDart.X = WaistLeftDart.X + BWDart
                    WaistDartCenter.X = WaistLeftDart.X + BWDart / 2
                    LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                    WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 1 / 2

                    DrawDartLeg(WaistDartCenter, WaistLeftDart)
                    DrawDartLeg(WaistDartCenter, WaistRightDart)
                    dpP0.X = WaistDartCenter.X
                    dpP0.Y = WaistLeftDart.Y
                    DrawDartCenter(dpP0, WaistDartCenter)

            End Select

            Select Case udtStyle.NumBTorsoDarts
                Case 4

                    ' The fourth dart repeats the step once more, for a count of 4 only.
                    WaistLeftDart.X = WaistRightDart.X + dBCVWOffset
                    WaistRightDart.X = WaistLeftDart.X + BWDart

                    LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                    WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 3 / 4
                    DrawDartLeg(WaistDartCenter, WaistLeftDart)
                    DrawDartLeg(WaistDartCenter, WaistRightDart)
                    dpP0.X = WaistDartCenter.X
                    dpP0.Y = WaistLeftDart.Y
                    DrawDartCenter(dpP0, WaistDartCenter)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Lays out the front pleats with the same positions, steps and tip depths as the front darts.
    ''' Each leg is drawn straight down from its waist edge to the tip depth, giving parallel lines
    ''' instead of a point. There is no empire extension.
    ''' </summary>
    Friend Sub JumpsuitFrontWaistPleats(ByVal CfWaistPt As modStructures.Point2d)

        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        FSideWaist.X = -(FHip - 0.75)
        ' Unlike the dart routine, the side waist here is placed on the waist line itself.
        FSideWaist.Y = CfWaistPt.Y

        FSideHip.X = -FHip
        FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth

        Dim dFCVWOffset As Double
        Dim FDartWidth As Double = GetFrontDartWidth(FWaist, FHip)

        WaistRightDart.X = FUDartPoint.X + FDartWidth / 2
        WaistLeftDart.X = WaistRightDart.X - FWDart

        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

        WaistLeftDart.Y = CfWaistPt.Y
        WaistRightDart.Y = CfWaistPt.Y
        WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength

        ' The leg starts at the tip's depth but keeps the waist edge's X, so the pleat sides are
        ' vertical.
        If udtStyle.ULength <> 0 Then               'only do if not at Waist
            dpP0.X = WaistRightDart.X
            dpP0.Y = WaistDartCenter.Y
            DrawDartLeg(dpP0, WaistRightDart)
            dpP0.X = WaistLeftDart.X
            dpP0.Y = WaistDartCenter.Y
            DrawDartLeg(dpP0, WaistLeftDart)

            dpP0.X = WaistDartCenter.X
            dpP0.Y = WaistRightDart.Y

            DrawDartCenter(dpP0, WaistDartCenter)

            ' Same step values as the front darts: 2.25, 1.75 or 1.25 for 2, 3 or 4 darts.
            Select Case udtStyle.NumFTorsoDarts
                Case 2
                    'FRONT DART 2
                    dFCVWOffset = 2.25

                Case 3
                    'FRONT DART 2
                    dFCVWOffset = 1.75

                Case 4
                    'FRONT DART 2
                    dFCVWOffset = 1.25
            End Select


            Select Case udtStyle.NumFTorsoDarts
                Case 2, 3, 4
                    ' The second pleat moves left by the step and keeps its width, with its depth
                    ' 1/4 shorter.
                    WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                    WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                    LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                    WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 1 / 4


                    dpP0.X = WaistRightDart.X
                    dpP0.Y = WaistDartCenter.Y
                    DrawDartLeg(dpP0, WaistRightDart)
                    dpP0.X = WaistLeftDart.X
                    dpP0.Y = WaistDartCenter.Y
                    DrawDartLeg(dpP0, WaistLeftDart)

                    dpP0.X = WaistDartCenter.X
                    dpP0.Y = WaistRightDart.Y

                    DrawDartCenter(dpP0, WaistDartCenter)
            End Select


            Select Case udtStyle.NumFTorsoDarts
                Case 3, 4
                    ' The third pleat moves a further step left, with its depth 1/2 shorter than
                    ' the first.
                    WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                    WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                    LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                    WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 1 / 2

                    dpP0.X = WaistRightDart.X
                    dpP0.Y = WaistDartCenter.Y
                    DrawDartLeg(dpP0, WaistRightDart)
                    dpP0.X = WaistLeftDart.X
                    dpP0.Y = WaistDartCenter.Y
                    DrawDartLeg(dpP0, WaistLeftDart)

                    dpP0.X = WaistDartCenter.X
                    dpP0.Y = WaistRightDart.Y
                    DrawDartCenter(dpP0, WaistDartCenter)

            End Select

            Select Case udtStyle.NumFTorsoDarts
                Case 4
                    ' The fourth pleat, for a count of 4, moves another step left, with its depth
                    ' 3/4 shorter than the first.
                    WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                    WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                    LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                    WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 3 / 4

                    dpP0.X = WaistRightDart.X
                    dpP0.Y = WaistDartCenter.Y
                    DrawDartLeg(dpP0, WaistRightDart)
                    dpP0.X = WaistLeftDart.X
                    dpP0.Y = WaistDartCenter.Y
                    DrawDartLeg(dpP0, WaistLeftDart)

                    dpP0.X = WaistDartCenter.X
                    dpP0.Y = WaistRightDart.Y

                    DrawDartCenter(dpP0, WaistDartCenter)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Lays out the back pleats with vertical sides, as on the front. The first pleat is placed
    ''' from the body width instead of the back dart point.
    ''' </summary>
    Friend Sub JumpsuitBackWaistPleats(ByVal CbWaistPt As modStructures.Point2d)

        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BWDart = GetBackDartWidth(BWaist, BHip)
        ' Width floor: anything under 1/8 becomes 1/4, e.g. 0.1 gives 0.25, while exactly 1/8
        ' stays 1/8.
        If BWDart < 1 / 8 Then
            BWDart = 1 / 4
        End If

        ' The left edge lies BTorsoDartPosition in from the body width, e.g. body width 8 and
        ' position 3 give -5.
        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        WaistLeftDart.Y = CbWaistPt.Y

        WaistRightDart.X = WaistLeftDart.X + BWDart
        WaistRightDart.Y = CbWaistPt.Y

        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

        WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength

        ' Vertical sides run from the tip depth down to each waist edge, followed by the centre
        ' line.
        If udtStyle.ULength <> 0 Then               'Skip if at Waist
            dpP0.X = WaistRightDart.X
            dpP0.Y = WaistDartCenter.Y
            DrawDartLeg(dpP0, WaistRightDart)

            dpP0.X = WaistLeftDart.X
            dpP0.Y = WaistDartCenter.Y
            DrawDartLeg(dpP0, WaistLeftDart)

            dpP0.X = WaistDartCenter.X
            dpP0.Y = WaistRightDart.Y

            DrawDartCenter(dpP0, WaistDartCenter)

            Dim dBCVWOffset As Double

            ' Same gaps as the back darts: 2, 1.5 or 1 between one pleat's right edge and the next
            ' pleat's left edge.
            Select Case udtStyle.NumBTorsoDarts

                Case 2
                    'BACK DART 2
                    dBCVWOffset = 2

                Case 3
                    'BACK DART 2
                    dBCVWOffset = 1.5

                Case 4
                    'BACK DART 2
                    dBCVWOffset = 1

            End Select


            Select Case udtStyle.NumBTorsoDarts
                Case 2, 3, 4
                    ' The second pleat starts one gap right of the first pleat's right edge and
                    ' keeps the width BWDart.
                    WaistLeftDart.X = WaistRightDart.X + dBCVWOffset
                    WaistRightDart.X = WaistLeftDart.X + BWDart
                    LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                    WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 1 / 4

                    dpP0.X = WaistRightDart.X
                    dpP0.Y = WaistDartCenter.Y
                    DrawDartLeg(dpP0, WaistRightDart)
                    dpP0.X = WaistLeftDart.X
                    dpP0.Y = WaistDartCenter.Y
                    DrawDartLeg(dpP0, WaistLeftDart)

                    dpP0.X = WaistDartCenter.X
                    dpP0.Y = WaistRightDart.Y

                    DrawDartCenter(dpP0, WaistDartCenter)
            End Select

            Select Case udtStyle.NumBTorsoDarts
                Case 3, 4
                    ' The third pleat steps right again, with its depth 1/2 shorter than the
                    ' first.
                    WaistLeftDart.X = WaistRightDart.X + dBCVWOffset
                    WaistRightDart.X = WaistLeftDart.X + BWDart
                    WaistDartCenter.X = WaistLeftDart.X + BWDart / 2

                    LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                    WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 1 / 2

                    dpP0.X = WaistRightDart.X
                    dpP0.Y = WaistDartCenter.Y
                    DrawDartLeg(dpP0, WaistRightDart)
                    dpP0.X = WaistLeftDart.X
                    dpP0.Y = WaistDartCenter.Y
                    DrawDartLeg(dpP0, WaistLeftDart)


                    dpP0.X = WaistDartCenter.X
                    dpP0.Y = WaistRightDart.Y

                    DrawDartCenter(dpP0, WaistDartCenter)

            End Select

            Select Case udtStyle.NumBTorsoDarts
                Case 4

                    ' The fourth pleat, for a count of 4 only, steps right again, with its depth
                    ' 3/4 shorter than the first.
                    WaistLeftDart.X = WaistRightDart.X + dBCVWOffset
                    WaistRightDart.X = WaistLeftDart.X + BWDart
                    LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                    WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 3 / 4

                    dpP0.X = WaistRightDart.X
                    dpP0.Y = WaistDartCenter.Y
                    DrawDartLeg(dpP0, WaistRightDart)
                    dpP0.X = WaistLeftDart.X
                    dpP0.Y = WaistDartCenter.Y
                    DrawDartLeg(dpP0, WaistLeftDart)

                    dpP0.X = WaistDartCenter.X
                    dpP0.Y = WaistRightDart.Y

                    DrawDartCenter(dpP0, WaistDartCenter)
            End Select
        End If
    End Sub

End Module
