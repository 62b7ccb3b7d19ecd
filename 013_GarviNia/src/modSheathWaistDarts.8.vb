' Draws waist darts and waist pleats on the front and back of sheath-dress and jumpsuit patterns,
' with one to four per side as set in udtStyle. Each routine gathers measurements through the Get*
' helpers and sizes one dart from waist and hip. It places that dart around the upper dart point,
' then repeats it sideways with a fixed step that shrinks as the count grows; each copy ends 0.25
' nearer the waist than the one before. The three dart routines hand off to the matching pleat
' routine when the style asks for pleats, and pleats draw their legs as vertical lines instead of
' converging on the point. All routines work through shared module fields (WaistLeftDart,
' WaistRightDart, WaistDartCenter, dpP0, dpP1, dpP2, BWDart, FWDart), which are overwritten per
' dart; dress routines take the waist line from udtSetting.FinLength and jumpsuit routines from
' the Y of the passed waist point.
Partial Module modSheathWaistDarts
    ''' <summary>
    ''' Draws the dress back waist darts as NumBWaistDarts darts of equal width BWDart, laid out
    ''' left to right from the back dart point; any count other than 2, 3 or 4 gives a single dart,
    ''' because none of the later Select blocks match it.
    ''' </summary>
    Friend Sub DressBackWaistDarts()
        Dim NewWDart As Double
        ' With back pleats selected, DressBackWaistPleats does all the work, including its own
        ' measurement calls, and nothing below runs.
        If udtStyle.BWaistPleats = True Then DressBackWaistPleats() : Exit Sub
        GetSkirtFinLength(BackFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' GetWaist and GetHip run first because the width call takes BWaist and BHip as its
        ' arguments.
        BWDart = GetBackWaistDartWidth(BWaist, BHip)
        ' A width under 0.125 draws no back dart at all, whatever NumBWaistDarts asks for.
        If BWDart < 0.125 Then Exit Sub
        ' The first dart straddles the upper back dart point: BUDartPoint.X = 5 and BWDart = 1 put
        ' the legs at 4.5 and 5.5 with the centre at 5.
        WaistDartCenter.X = BUDartPoint.X : WaistLeftDart.X = BUDartPoint.X - (BWDart / 2.0) : WaistRightDart.X = BUDartPoint.X + (BWDart / 2.0)
        ' Both legs sit on the waist line, and the point lies LBDartLength lower in Y.
        WaistLeftDart.Y = udtSetting.FinLength : WaistRightDart.Y = udtSetting.FinLength : WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength
        ' Shape 1 curves both legs through dpP2, set 0.25 below each leg's waist end; any other
        ' shape draws straight legs. Only this first dart follows BDartShape, and the extra darts
        ' below are always straight.
        Select Case udtStyle.BDartShape
            Case 1 : dpP2.X = WaistRightDart.X : dpP2.Y = WaistRightDart.Y - 0.25 : DrawCurvedUpperDartLeg(WaistDartCenter, dpP2, WaistRightDart) : dpP2.X = WaistLeftDart.X : dpP2.Y = WaistLeftDart.Y - 0.25 : DrawCurvedUpperDartLeg(WaistDartCenter, dpP2, WaistLeftDart)
            Case Else
                DrawDartLeg(WaistDartCenter, WaistRightDart) : DrawDartLeg(WaistDartCenter, WaistLeftDart)
        End Select
        ' dpP0 is a scratch point here, so the centre line runs from the waist directly above the
        ' dart point down to the point.
        dpP0.X = WaistDartCenter.X : dpP0.Y = WaistLeftDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        ' This is the gap from one dart's right leg to the next dart's left leg, and fewer darts
        ' get a wider gap. Other counts leave NewWDart at 0, but no later block runs then.
        Select Case udtStyle.NumBWaistDarts
            Case 2 : NewWDart = 2.0
            Case 3 : NewWDart = 1.5
            Case 4 : NewWDart = 1.0
        End Select
        ' The cascading Selects add the second, third and fourth darts in turn, so a count of N
        ' draws N darts, each to the right of the previous one and each BWDart wide.
        Select Case udtStyle.NumBWaistDarts
            Case 2, 3, 4
                ' Worked example: from legs 4.5/5.5 with 3 darts (gap 1.5), the second dart spans
                ' 7 to 8 and the third spans 9.5 to 10.5. The point here is raised 0.25, so this
                ' dart is 0.25 shorter than the first.
                WaistLeftDart.X = WaistRightDart.X + NewWDart : WaistRightDart.X = WaistLeftDart.X + BWDart : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.25
                DrawDartLeg(WaistDartCenter, WaistLeftDart) : DrawDartLeg(WaistDartCenter, WaistRightDart) : dpP0.X = WaistDartCenter.X : dpP0.Y = WaistLeftDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
        Select Case udtStyle.NumBWaistDarts
            Case 3, 4
                ' Third dart, for counts 3 and 4, with its point 0.5 above the first dart's; the
                ' centre is taken from LocateMid1 of the two legs.
                WaistLeftDart.X = WaistRightDart.X + NewWDart : WaistRightDart.X = WaistLeftDart.X + BWDart : WaistDartCenter.X = WaistLeftDart.X + (BWDart / 2.0) : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.5
                DrawDartLeg(WaistDartCenter, WaistLeftDart) : DrawDartLeg(WaistDartCenter, WaistRightDart) : dpP0.X = WaistDartCenter.X : dpP0.Y = WaistLeftDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
        Select Case udtStyle.NumBWaistDarts
            Case 4
                ' Fourth dart, only for a count of 4, with its point 0.75 above the first dart's.
                WaistLeftDart.X = WaistRightDart.X + NewWDart : WaistRightDart.X = WaistLeftDart.X + BWDart : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.75
                DrawDartLeg(WaistDartCenter, WaistLeftDart) : DrawDartLeg(WaistDartCenter, WaistRightDart) : dpP0.X = WaistDartCenter.X : dpP0.Y = WaistLeftDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
    End Sub
    ''' <summary>
    ''' Draws the dress front waist pleats and never skips. A front waist dart width under 0.125 is
    ''' raised to 0.125 so a narrow pleat is still marked. Extra pleats step toward decreasing X,
    ''' not to the right as on the back.
    ''' </summary>
    Friend Sub DressFrontWaistPleats()
        Dim Adj As Double
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BustCupAdjustment(BustAdj)
        ' Front pieces lie on negative X. The side waist is 0.75 inside the hip width and the side
        ' hip sits HipDepth below the waist; FHip = 10 gives side waist X = -9.25 and side hip X =
        ' -10.
        FSideWaist.X = -(FHip - 0.75) : FSideWaist.Y = udtSetting.FinLength : FSideHip.X = -FHip : FSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth
        ' DWidth, the full front dart width, only fixes where the right leg goes; the pleat itself
        ' is FWDart wide.
        Dim DWidth As Double = GetFrontDartWidth(FWaist, FHip)
        FWDart = GetFrontWaistDartWidth(FWaist, FHip) : If FWDart < 0.125 Then FWDart = 0.125
        ' The right leg sits half of DWidth right of the upper front dart point, and the left leg
        ' FWDart to its left. For example, FUDartPoint.X = -4, DWidth = 1.5 and FWDart = 1 give
        ' legs at -3.25 and -4.25.
        WaistRightDart.X = FUDartPoint.X + (DWidth / 2.0) : WaistLeftDart.X = WaistRightDart.X - FWDart : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistLeftDart.Y = udtSetting.FinLength : WaistRightDart.Y = udtSetting.FinLength : WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength
        ' Pleat legs are vertical: each runs from the height of the point straight to its waist
        ' end instead of meeting at the point like a dart.
        dpP0.X = WaistRightDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistRightDart) 'draw front dart leg
        dpP0.X = WaistLeftDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistLeftDart) 'draw front dart leg
        dpP0.X = WaistDartCenter.X : dpP0.Y = WaistRightDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        ' Adj is the step from one pleat to the next, measured leg to leg, so the open gap between
        ' pleats is Adj minus FWDart; more pleats use a smaller step.
        Select Case udtStyle.NumFWaistDarts
            Case 2 : Adj = 2.25
            Case 3 : Adj = 1.75
            Case 4 : Adj = 1.25
        End Select
        Select Case udtStyle.NumFWaistDarts
            Case 2, 3, 4
                ' Both legs shift left by Adj, keeping the width. With the example above and 2
                ' pleats, the second pleat spans -6.5 to -5.5, with its point raised 0.25.
                WaistLeftDart.X = WaistLeftDart.X - Adj : WaistRightDart.X = WaistRightDart.X - Adj : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.25
                dpP0.X = WaistRightDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistRightDart) 'draw front dart leg
                dpP0.X = WaistLeftDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistLeftDart) 'draw front dart leg
                dpP0.X = WaistDartCenter.X : dpP0.Y = WaistRightDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
        Select Case udtStyle.NumFWaistDarts
            Case 3, 4
                ' Third pleat, for counts 3 and 4, point raised 0.5.
                WaistLeftDart.X = WaistLeftDart.X - Adj : WaistRightDart.X = WaistRightDart.X - Adj : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.5
                dpP0.X = WaistRightDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistRightDart) 'draw front dart leg
                dpP0.X = WaistLeftDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistLeftDart) 'draw front dart leg
                dpP0.X = WaistDartCenter.X : dpP0.Y = WaistRightDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
        Select Case udtStyle.NumFWaistDarts
            Case 4
                ' Fourth pleat, for a count of 4 only, point raised 0.75.
                WaistLeftDart.X = WaistLeftDart.X - Adj : WaistRightDart.X = WaistRightDart.X - Adj : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.75
                dpP0.X = WaistRightDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistRightDart) 'draw front dart leg
                dpP0.X = WaistLeftDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistLeftDart) 'draw front dart leg
                dpP0.X = WaistDartCenter.X : dpP0.Y = WaistRightDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
    End Sub
    ''' <summary>
    ''' Draws the dress back waist pleats and is reached from DressBackWaistDarts when BWaistPleats
    ''' is set. It repeats the fin-length and measurement calls itself, so it works the same when
    ''' called directly. Unlike the front pleats, it draws nothing when the back dart width is under
    ''' 0.125.
    ''' </summary>
    Friend Sub DressBackWaistPleats()
        GetSkirtFinLength(BackFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BWDart = GetBackWaistDartWidth(BWaist, BHip)
        If BWDart < 0.125 Then Exit Sub
        ' Uses the same placement as the first back dart: legs BWDart/2 either side of the upper
        ' back dart point, on the waist line.
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2.0) : WaistLeftDart.Y = udtSetting.FinLength : WaistRightDart.X = BUDartPoint.X + (BWDart / 2.0) : WaistRightDart.Y = udtSetting.FinLength
        WaistDartCenter.X = BUDartPoint.X : WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength
        ' Pleat legs run vertically from the point's height up to the waist, and the centre line
        ' joins waist and point.
        dpP0.X = WaistRightDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistRightDart) 'draw back dart leg
        dpP0.X = WaistLeftDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistLeftDart) 'draw back dart leg
        dpP0.X = WaistDartCenter.X : dpP0.Y = WaistRightDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        Dim Adj As Double
        ' Uses the same step table as the back darts. Extra pleats go to the right, with the next
        ' left leg Adj past the previous right leg, so the open gap is exactly Adj.
        Select Case udtStyle.NumBWaistDarts
            Case 2 : Adj = 2.0
            Case 3 : Adj = 1.5
            Case 4 : Adj = 1.0
        End Select
        Select Case udtStyle.NumBWaistDarts
            Case 2, 3, 4
                ' Second pleat: BUDartPoint.X = 5, BWDart = 1 and two pleats give a first pleat at
                ' 4.5 to 5.5 and a second at 7.5 to 8.5, with its point raised 0.25.
                WaistLeftDart.X = WaistRightDart.X + Adj : WaistRightDart.X = WaistLeftDart.X + BWDart : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.25
                dpP0.X = WaistRightDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistRightDart) 'draw back dart leg
                dpP0.X = WaistLeftDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistLeftDart) 'draw back dart leg
                dpP0.X = WaistDartCenter.X : dpP0.Y = WaistRightDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
        Select Case udtStyle.NumBWaistDarts
            Case 3, 4
                ' Third pleat, for counts 3 and 4, point raised 0.5.
                WaistLeftDart.X = WaistRightDart.X + Adj : WaistRightDart.X = WaistLeftDart.X + BWDart : WaistDartCenter.X = WaistLeftDart.X + (BWDart / 2.0) : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.5
                dpP0.X = WaistRightDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistRightDart) 'draw back dart leg
                dpP0.X = WaistLeftDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistLeftDart) 'draw back dart leg
                dpP0.X = WaistDartCenter.X : dpP0.Y = WaistRightDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
        Select Case udtStyle.NumBWaistDarts
            Case 4
                ' Fourth pleat, for a count of 4 only, point raised 0.75.
                WaistLeftDart.X = WaistRightDart.X + Adj : WaistRightDart.X = WaistLeftDart.X + BWDart : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.75
                dpP0.X = WaistRightDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistRightDart) 'draw back dart leg
                dpP0.X = WaistLeftDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistLeftDart) 'draw back dart leg
                dpP0.X = WaistDartCenter.X : dpP0.Y = WaistRightDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
    End Sub
    ''' <summary>
    ''' Draws the jumpsuit front waist darts, with the waist line taken from CfWaistPt.Y. It hands
    ''' off to JumpsuitFrontWaistPleats when front pleats are selected. Unlike the pleat version, it
    ''' draws nothing when the front waist dart width is below 0.125.
    ''' </summary>
    Friend Sub JumpsuitFrontWaistDarts(ByVal CfWaistPt As Point2d)
        Dim NewWDart As Double
        If udtStyle.FWaistPleats = True Then JumpsuitFrontWaistPleats(CfWaistPt) : Exit Sub
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BustCupAdjustment(BustAdj)
        ' Side points follow the dress rule: the side waist is 0.75 inside FHip on negative X, and
        ' the side hip is HipDepth below the jumpsuit waist.
        FSideWaist.X = -(FHip - 0.75) : FSideWaist.Y = CfWaistPt.Y : FSideHip.X = -FHip : FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
        Dim DWidth As Double = GetFrontDartWidth(FWaist, FHip)
        FWDart = GetFrontWaistDartWidth(FWaist, FHip)
        If FWDart < 0.125 Then Exit Sub
        ' Legs are placed as on the dress front: the right leg half of DWidth right of the dart
        ' point, the left leg FWDart further left, both at the CfWaistPt height.
        WaistRightDart.X = FUDartPoint.X + (DWidth / 2.0) : WaistLeftDart.X = WaistRightDart.X - FWDart : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistLeftDart.Y = CfWaistPt.Y : WaistRightDart.Y = CfWaistPt.Y : WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength
        ' FDartShape 1 curves the first dart's legs through points 0.25 below the leg ends; later
        ' darts always use straight legs.
        Select Case udtStyle.FDartShape
            Case 1
                dpP2.X = WaistRightDart.X : dpP2.Y = WaistRightDart.Y - 0.25 : DrawCurvedUpperDartLeg(WaistDartCenter, dpP2, WaistRightDart) : dpP2.X = WaistLeftDart.X : dpP2.Y = WaistLeftDart.Y - 0.25 : DrawCurvedUpperDartLeg(WaistDartCenter, dpP2, WaistLeftDart)
            Case Else
                DrawDartLeg(WaistDartCenter, WaistRightDart) : DrawDartLeg(WaistDartCenter, WaistLeftDart)
        End Select
        dpP0.X = WaistDartCenter.X : dpP0.Y = WaistRightDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        ' This step is applied to both legs, so every dart keeps width FWDart. Darts repeat to the
        ' left, and each point rises another 0.25.
        Select Case udtStyle.NumFWaistDarts
            Case 2 : NewWDart = 2.25
            Case 3 : NewWDart = 1.75
            Case 4 : NewWDart = 1.25
        End Select
        Select Case udtStyle.NumFWaistDarts
            Case 2, 3, 4
                WaistLeftDart.X = WaistLeftDart.X - NewWDart : WaistRightDart.X = WaistRightDart.X - NewWDart : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 0.25
                ' dpP1 carries the centre-line start for the extra darts, where dpP0 served the
                ' first one.
                DrawDartLeg(WaistDartCenter, WaistRightDart) : DrawDartLeg(WaistDartCenter, WaistLeftDart) : dpP1.X = WaistDartCenter.X : dpP1.Y = WaistRightDart.Y : DrawDartCenter(dpP1, WaistDartCenter)
        End Select
        Select Case udtStyle.NumFWaistDarts
            Case 3, 4
                WaistLeftDart.X = WaistLeftDart.X - NewWDart : WaistRightDart.X = WaistRightDart.X - NewWDart : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 0.5
                DrawDartLeg(WaistDartCenter, WaistRightDart) : DrawDartLeg(WaistDartCenter, WaistLeftDart) : dpP1.X = WaistDartCenter.X : dpP1.Y = WaistRightDart.Y : DrawDartCenter(dpP1, WaistDartCenter)
        End Select
        Select Case udtStyle.NumFWaistDarts
            Case 4
                WaistLeftDart.X = WaistLeftDart.X - NewWDart : WaistRightDart.X = WaistRightDart.X - NewWDart : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 0.75
                DrawDartLeg(WaistDartCenter, WaistRightDart) : DrawDartLeg(WaistDartCenter, WaistLeftDart) : dpP1.X = WaistDartCenter.X : dpP1.Y = WaistRightDart.Y : DrawDartCenter(dpP1, WaistDartCenter)
        End Select
    End Sub
    ''' <summary>
    ''' Draws the jumpsuit back waist darts at the height of CbWaistPt, handing off to
    ''' JumpsuitBackWaistPleats when back pleats are set. The layout follows DressBackWaistDarts,
    ''' except that the fin-length lookups are skipped and the first dart's centre comes from
    ''' LocateMid1 rather than directly from BUDartPoint.X.
    ''' </summary>
    Friend Sub JumpsuitBackWaistDarts(ByVal CbWaistPt As Point2d)
        If udtStyle.BWaistPleats = True Then JumpsuitBackWaistPleats(CbWaistPt) : Exit Sub
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BWDart = GetBackWaistDartWidth(BWaist, BHip)
        ' No darts are drawn for a width under 0.125, regardless of the dart count.
        If BWDart < 0.125 Then Exit Sub
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2.0) : WaistLeftDart.Y = CbWaistPt.Y : WaistRightDart.X = BUDartPoint.X + (BWDart / 2.0) : WaistRightDart.Y = CbWaistPt.Y : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength
        Select Case udtStyle.BDartShape
            Case 1
                dpP2.X = WaistRightDart.X : dpP2.Y = WaistRightDart.Y - 0.25 : DrawCurvedUpperDartLeg(WaistDartCenter, dpP2, WaistRightDart) : dpP2.X = WaistLeftDart.X : dpP2.Y = WaistLeftDart.Y - 0.25 : DrawCurvedUpperDartLeg(WaistDartCenter, dpP2, WaistLeftDart)
            Case Else
                DrawDartLeg(WaistDartCenter, WaistRightDart) : DrawDartLeg(WaistDartCenter, WaistLeftDart)
        End Select
        dpP0.X = WaistDartCenter.X : dpP0.Y = WaistLeftDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        Dim NewWDart As Double
        ' Gap table from one dart's right leg to the next dart's left leg: 2 darts 2.0, 3 darts
        ' 1.5, 4 darts 1.0.
        Select Case udtStyle.NumBWaistDarts
            Case 2 : NewWDart = 2.0
            Case 3 : NewWDart = 1.5
            Case 4 : NewWDart = 1.0
        End Select
        Select Case udtStyle.NumBWaistDarts
            Case 2, 3, 4
                ' With the first dart at 4.5 to 5.5 (BWDart 1) and two darts, the second spans 7.5
                ' to 8.5 with its point 0.25 nearer the waist.
                WaistLeftDart.X = WaistRightDart.X + NewWDart : WaistRightDart.X = WaistLeftDart.X + BWDart : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 0.25
                DrawDartLeg(WaistDartCenter, WaistLeftDart) : DrawDartLeg(WaistDartCenter, WaistRightDart) : dpP0.X = WaistDartCenter.X : dpP0.Y = WaistLeftDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
        Select Case udtStyle.NumBWaistDarts
            Case 3, 4
                WaistLeftDart.X = WaistRightDart.X + NewWDart : WaistRightDart.X = WaistLeftDart.X + BWDart : WaistDartCenter.X = WaistLeftDart.X + (BWDart / 2.0) : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 0.5
                DrawDartLeg(WaistDartCenter, WaistLeftDart) : DrawDartLeg(WaistDartCenter, WaistRightDart) : dpP0.X = WaistDartCenter.X : dpP0.Y = WaistLeftDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
        Select Case udtStyle.NumBWaistDarts
            Case 4
                WaistLeftDart.X = WaistRightDart.X + NewWDart : WaistRightDart.X = WaistLeftDart.X + BWDart : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 0.75
                DrawDartLeg(WaistDartCenter, WaistLeftDart) : DrawDartLeg(WaistDartCenter, WaistRightDart) : dpP0.X = WaistDartCenter.X : dpP0.Y = WaistLeftDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
    End Sub
    ''' <summary>
    ''' Draws the jumpsuit front waist pleats, measured from CfWaistPt.Y, in the same way as
    ''' DressFrontWaistPleats. The width is floored at 0.125 rather than skipped, legs are vertical,
    ''' and each extra pleat shifts left by Adj with its point 0.25 higher than the one before.
    ''' </summary>
    Friend Sub JumpsuitFrontWaistPleats(ByVal CfWaistPt As Point2d)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BustCupAdjustment(BustAdj)
        FSideWaist.X = -(FHip - 0.75) : FSideWaist.Y = CfWaistPt.Y : FSideHip.X = -FHip : FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
        Dim DWidth As Double = GetFrontDartWidth(FWaist, FHip)
        FWDart = GetFrontWaistDartWidth(FWaist, FHip) : If FWDart < 0.125 Then FWDart = 0.125
        WaistRightDart.X = FUDartPoint.X + (DWidth / 2.0) : WaistLeftDart.X = WaistRightDart.X - FWDart : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistLeftDart.Y = CfWaistPt.Y : WaistRightDart.Y = CfWaistPt.Y : WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength
        dpP0.X = WaistRightDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistRightDart)
        dpP0.X = WaistLeftDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistLeftDart)
        dpP0.X = WaistDartCenter.X : dpP0.Y = WaistRightDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        Dim Adj As Double
        ' Steps are 2.25, 1.75 and 1.25 for two, three and four pleats; other counts draw only the
        ' first pleat.
        Select Case udtStyle.NumFWaistDarts
            Case 2 : Adj = 2.25
            Case 3 : Adj = 1.75
            Case 4 : Adj = 1.25
        End Select
        Select Case udtStyle.NumFWaistDarts
            Case 2, 3, 4
                WaistLeftDart.X = WaistLeftDart.X - Adj : WaistRightDart.X = WaistRightDart.X - Adj : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 0.25
                dpP0.X = WaistRightDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistRightDart)
                dpP0.X = WaistLeftDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistLeftDart)
                dpP0.X = WaistDartCenter.X : dpP0.Y = WaistRightDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
        Select Case udtStyle.NumFWaistDarts
            Case 3, 4
                WaistLeftDart.X = WaistLeftDart.X - Adj : WaistRightDart.X = WaistRightDart.X - Adj : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 0.5
                dpP0.X = WaistRightDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistRightDart)
                dpP0.X = WaistLeftDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistLeftDart)
                dpP0.X = WaistDartCenter.X : dpP0.Y = WaistRightDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
        Select Case udtStyle.NumFWaistDarts
            Case 4
                WaistLeftDart.X = WaistLeftDart.X - Adj : WaistRightDart.X = WaistRightDart.X - Adj : WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart) : WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength + 0.75
                dpP0.X = WaistRightDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistRightDart)
                dpP0.X = WaistLeftDart.X : dpP0.Y = WaistDartCenter.Y : DrawDartLeg(dpP0, WaistLeftDart)
                dpP0.X = WaistDartCenter.X : dpP0.Y = WaistRightDart.Y : DrawDartCenter(dpP0, WaistDartCenter)
        End Select
    End Sub
End Module
