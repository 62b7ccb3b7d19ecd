' Computes the quarter-pattern geometry of a skirt waistline and drafts its waist darts onto the
' drawing. GetSkirtDimensions, or its dress or knit variant, turns measurements and settings from
' udtMeas, udtSetting and udtStyle into center, side-waist and side-hip points plus dart widths
' and positions. Each routine that drafts or returns dart points calls it first, then places the
' leg ends and apex of one to three darts and draws the waist segments and dart legs. The front
' runs from X = 0 toward negative X, and the back is measured from X = -gdBodyWidth. All points
' live in module-level fields shared by every routine, so each call overwrites the last one's
' results, and the sewn waist lengths are published in gdFWaistLength and gdBWaistLength.
Imports CADEngineCameo.NET
Imports System.Math

Module modCalcSkirtDarts
    'skirt waistline calculation variables
    Private FHip, BHip, FWaist, BWaist, WaistLen1, WaistLen2 As Double
    ''' <summary>
    ''' Outline points. Before any drop, the front center waist sits at X = 0 and the back center
    ''' waist at X = -gdBodyWidth, both at Y = FinLength.
    ''' </summary>
    Private FSideWaist, BSideWaist, FSideHip, BSideHip, CfWaistPt, CbWaistPt As Point2d
    ''' <summary>
    ''' FCwd and BCwd are the distances from front and back center to the first dart's nearest leg;
    ''' Sideseam, CFront and CBack all start at FinLength.
    ''' </summary>
    Private FCwd, BCwd, Sideseam, CFront, CBack As Double
    Private LeftTop, LeftBot As Point2d
    ''' <summary>
    ''' Per-dart widths for back and front, and SDart, the amount each side seam is taken in at the
    ''' waist; the generic path gets all three from CalcSkirtDartUptake.
    ''' </summary>
    Private BDart, FDart, SDart As Double
    ''' <summary>
    ''' Scratch points for arc helpers and segment ends; any routine may overwrite them.
    ''' </summary>
    Private dpP0, dpP1 As Point2d
    ''' <summary>
    ''' Used only to even out the legs of a second dart: first the two leg lengths, then their
    ''' difference.
    ''' </summary>
    Private RDartLen, LDartLen As Double
    ''' <summary>
    ''' For dart N, RDartN and LDartN are the waist ends of its legs and DartPtN is its apex. On the
    ''' front, R is nearer center front; on the back, L is nearer center back.
    ''' </summary>
    Private RDart1, LDart1, DartPt1 As Point2d
    Private RDart2, LDart2, DartPt2 As Point2d
    Private RDart3, LDart3, DartPt3 As Point2d
    ''' <summary>
    ''' MidDartN is the waist point that dart N is centered on; later darts are spaced from it
    ''' toward the side.
    ''' </summary>
    Private MidDart1, MidDart2, MidDart3 As Point2d
    ''' <summary>
    ''' Waist1 and Waist2 hold the waist segments between consecutive darts; FWaistLen and BWaistLen
    ''' are measured waist lengths compared with FWaist and BWaist.
    ''' </summary>
    Private Waist1, Waist2, FWaistLen, BWaistLen As Double
    Private CenterWaist As Point2d  'front and back waist where darts are drawn
    ''' <summary>
    ''' Apex-to-center leg length in the X-dart routines, or the waist span to the side, which the
    ''' multi-dart routines divide by three.
    ''' </summary>
    Private LegLength As Double

    ''' <summary>Calculate the required dimensions for a waistline 
    ''' and set up the locations of the waistline points.</summary>
    '''<remarks>This sub is used to calculate the dimensions for 
    ''' all of the waistlines which then can be drawn on with the 
    ''' desired dart or elastic configurations.</remarks>
    Friend Sub GetSkirtDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, _
                        ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, _
                        ByRef FCwd As Double, ByRef BCwd As Double, ByRef FWaist As Double, ByRef BWaist As Double, _
                        ByRef FDart As Double, ByRef BDart As Double)

        ' Two bodice-based dress styles, the Anarkali style, full and split skirts, and stretch
        ' knit pull-on skirts take their own routines and return early. Every other case falls
        ' through to the generic calculation below, including other dress styles, garment types 17
        ' and 19, and type 18 with StretchType 0.
        Select Case giGarmentType
            Case 1 'dress
                Select Case udtStyleText.UStyle
                    Case "Bodice Sloper", "Strapless Bodice"
                        GetDressSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
                        Exit Sub
                End Select
            Case 20 'Anarkali
                Select Case udtStyleText.UStyle
                    Case "Anarkali"
                        GetDressSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
                        Exit Sub
                End Select
            Case 3, 16 'full skirt and split skirt
                GetDressSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
                Exit Sub
            Case 18 'knit pullon skirt
                If udtSetting.StretchType > 0 Then
                    GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
                    Exit Sub
                End If
            Case 17 'pullon or saddlepacking
            Case 19 'knit saddlepacking
        End Select

        ' A zero low waist falls back to the body waist; this writes into the shared udtSetting,
        ' so later calls see the filled-in value.
        If udtSetting.LowWaist = 0 Then
            udtSetting.LowWaist = udtMeas.WaistCir
        End If

        Sideseam = udtSetting.FinLength 'Sideseam
        ' Each quarter gets a fourth of waist plus ease, e.g. LowWaist 28 and WaistEase 1 give 29
        ' / 4 = 7.25 for front and back alike.
        FWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4
        BWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4

        ' Both branches add SSMove to the front and take it off the back, which shifts the side
        ' seam but leaves FWaist + BWaist unchanged. SSMove 0.5 turns 7.25/7.25 into 7.75/6.75,
        ' and -0.5 gives 6.75/7.75.
        If udtSetting.SSMove <> 0 Then
            If udtSetting.SSMove > 0 Then
                FWaist = FWaist + udtSetting.SSMove
                BWaist = BWaist - udtSetting.SSMove
            ElseIf udtSetting.SSMove < 0 Then
                FWaist = FWaist + udtSetting.SSMove
                BWaist = BWaist + Math.Abs(udtSetting.SSMove)
            End If
        End If

        ' Hip quarters follow the same rule, e.g. HipCir 38 and HipEase 2 give 10 each, followed
        ' by the same side seam shift.
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4

        If udtSetting.SSMove <> 0 Then
            If udtSetting.SSMove > 0 Then
                FHip = FHip + udtSetting.SSMove
                BHip = BHip - udtSetting.SSMove
            ElseIf udtSetting.SSMove < 0 Then
                FHip = FHip + udtSetting.SSMove
                BHip = BHip + Math.Abs(udtSetting.SSMove)
            End If
        End If

        'Length calculation
        CFront = udtSetting.FinLength
        CBack = udtSetting.FinLength
        Sideseam = udtSetting.FinLength


        ' The hip widths are published for other modules; FHip and BHip here are the module
        ' fields, since this Sub has no parameters by those names.
        gdFrontHip = FHip
        gdBackHip = BHip

        ' Runs after the LowWaist default above, which the uptake formula reads. FDart and BDart
        ' are this Sub's ByRef parameters; SDart is the module field.
        CalcSkirtDartUptake(FDart, BDart, SDart)



        ' In this path, the dart positions come straight from the settings as distances from
        ' center front and center back.
        FCwd = udtSetting.FDartPosition
        BCwd = udtSetting.BDartPosition

        'initial location and default depth
        CfWaistPt.X = 0 'front center waist point
        CfWaistPt.Y = CFront
        ' The back center lies one body width to the left of the front center, so every back X
        ' below is an offset from -gdBodyWidth.
        CbWaistPt.X = -gdBodyWidth 'back center waist point
        CbWaistPt.Y = CBack
        ' The side waist is pulled in from the hip by the side dart, e.g. FHip 10 and SDart 1.1
        ' give X = -8.9; the back side point mirrors this from the back center.
        FSideWaist.X = -(FHip - SDart) 'front side waist point 
        FSideWaist.Y = Sideseam
        BSideWaist.X = -(gdBodyWidth - (BHip - SDart)) 'back side waist point 
        BSideWaist.Y = Sideseam
        FSideHip.X = -FHip  'front hip point 
        ' Hip points lie HipDepth below the side waist, e.g. FinLength 24 and HipDepth 8 put them
        ' at Y = 16.
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip) 'back hip point 
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

        ' A center front drop lowers only the center point, e.g. CFront 24 and CfDrop 1 give Y =
        ' 23; the side point stays put, so the waistline slopes.
        If udtSetting.CfDrop <> 0 Then
            CfWaistPt.X = 0 'front center waist point
            CfWaistPt.Y = CFront - udtSetting.CfDrop
        End If

        If udtSetting.CbDrop <> 0 Then
            CbWaistPt.X = -gdBodyWidth 'back center waist point
            CbWaistPt.Y = CBack - udtSetting.CbDrop
        End If

        ' For a side drop, LocatePtArc is given the current side waist, a helper point 0.25 above
        ' the hip, the hip point and SsDrop, and its result is written back into the side waist.
        ' The back gets the same treatment on its own points.
        If udtSetting.SsDrop <> 0 Then
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)
            dpP0.X = BSideHip.X
            dpP0.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)
        End If

        'calculating the true waist lengths
        FWaistLen = CalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)
        BWaistLen = CalcBackWaistLength(CbWaistPt, BSideWaist, BDart)
        ' Exact equality of the doubles skips the adjustment. Otherwise the difference is spread
        ' evenly over the darts, e.g. FWaistLen 8.5 against FWaist 8 with two front darts widens
        ' each by 0.25. When only one side matches, its adjustment adds zero.
        If FWaistLen = FWaist And BWaistLen = BWaist Then
            GoTo Continue_Renamed  'waistlengths are the same as specified waistline length
        End If
        ' With no darts on a side, the difference is not applied to anything and no division takes
        ' place.
        If udtStyle.NumFWaistDarts > 0 Then
            FDart = FDart + (FWaistLen - FWaist) / udtStyle.NumFWaistDarts 'adding waistlength difference to dart widths
        End If
        If udtStyle.NumBWaistDarts > 0 Then
            BDart = BDart + (BWaistLen - BWaist) / udtStyle.NumBWaistDarts 'adding waistlength difference to dart widths
        End If
Continue_Renamed:
    End Sub

    ''' <summary>
    ''' Dress and full-skirt variant: hip, waist and dart widths come from the bodice-based helpers
    ''' rather than the skirt uptake. No drop settings are read here.
    ''' </summary>
    Friend Sub GetDressSkirtDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, _
                       ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, _
                       ByRef FCwd As Double, ByRef BCwd As Double, ByRef FWaist As Double, ByRef BWaist As Double, _
                       ByRef FDart As Double, ByRef BDart As Double)

        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)

        FDart = GetFrontWaistDartWidth(FWaist, FHip)
        BDart = GetBackWaistDartWidth(BWaist, BHip)

        ' The front dart is centered on DartPtHorz, e.g. DartPtHorz 3.5 and FDart 1 give FCwd 3.0,
        ' so the legs fall 3.0 and 4.0 from center front.
        FCwd = udtSetting.DartPtHorz - FDart / 2 'FDart is the single dart width
        ' The back dart position comes from the torso setting rather than BDartPosition.
        BCwd = udtSetting.BTorsoDartPosition

        'Length calculation
        Sideseam = udtSetting.FinLength
        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.FinLength
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = udtSetting.FinLength

        ' For waist length, a side without darts is cut straight to the waist width; with darts,
        ' or at hip length, the side waist is set 0.75 inside the hip.
        Select Case udtStyle.ULength
            Case 1 'waist
                If udtStyle.NumFWaistDarts = 0 Then
                    FSideWaist.X = -FWaist
                Else
                    FSideWaist.X = -(FHip - 0.75)
                End If
                If udtStyle.NumBWaistDarts = 0 Then
                    BSideWaist.X = -(gdBodyWidth - BWaist)
                Else
                    BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                End If
            Case Else 'hip
                FSideWaist.X = -(FHip - 0.75)
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        End Select

        FSideWaist.Y = udtSetting.FinLength 'Sideseam
        BSideWaist.Y = udtSetting.FinLength 'Sideseam
        FSideHip.X = -FHip  'front hip point 
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip) 'back hip point 
        BSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        ' Style "T1110-W" keeps the side waist at full hip width on both pieces, so its side seam
        ' runs straight up from the hip.
        Select Case udtStyle.StyleName
            Case "T1110-W"
                FSideWaist.X = -FHip
                BSideWaist.X = -(gdBodyWidth - BHip)
        End Select
    End Sub
    ''' <summary>
    ''' Stretch knit variant: same quarter and side seam shift arithmetic as the generic path, but
    ''' no dart uptake is computed. FDart, BDart, FCwd and BCwd are left as they were, and the
    ''' module SDart is not touched.
    ''' </summary>
    Friend Sub GetKnitSkirtDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, _
                                        ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, _
                                        ByRef FWaist As Double, ByRef BWaist As Double)

        If udtSetting.LowWaist = 0 Then
            udtSetting.LowWaist = udtMeas.WaistCir
        End If
        Sideseam = udtSetting.FinLength 'Sideseam
        FWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4
        BWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4

        If udtSetting.SSMove <> 0 Then
            If udtSetting.SSMove > 0 Then
                FWaist = FWaist + udtSetting.SSMove
                BWaist = BWaist - udtSetting.SSMove
            ElseIf udtSetting.SSMove < 0 Then
                FWaist = FWaist + udtSetting.SSMove
                BWaist = BWaist + Math.Abs(udtSetting.SSMove)
            End If
        End If

        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4

        If udtSetting.SSMove <> 0 Then
            If udtSetting.SSMove > 0 Then
                FHip = FHip + udtSetting.SSMove
                BHip = BHip - udtSetting.SSMove
            ElseIf udtSetting.SSMove < 0 Then
                FHip = FHip + udtSetting.SSMove
                BHip = BHip + Math.Abs(udtSetting.SSMove)
            End If
        End If

        'Length calculation
        CFront = udtSetting.FinLength
        CBack = udtSetting.FinLength
        Sideseam = udtSetting.FinLength

        gdFrontHip = FHip
        gdBackHip = BHip

        'initial location and default depth
        CfWaistPt.X = 0 'front center waist point
        CfWaistPt.Y = CFront
        CbWaistPt.X = -gdBodyWidth 'back center waist point
        CbWaistPt.Y = CBack
        ' With no side dart, the side waist sits at the waist width itself, e.g. FWaist 7.25 gives
        ' X = -7.25, while the hip point stays at -FHip.
        FSideWaist.X = -FWaist 'front side waist point 
        FSideWaist.Y = Sideseam
        BSideWaist.X = -(gdBodyWidth - BWaist) 'back side waist point 
        BSideWaist.Y = Sideseam
        FSideHip.X = -FHip  'front hip point 
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip) 'back hip point 
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

        If udtSetting.CfDrop <> 0 Then
            CfWaistPt.X = 0 'front center waist point
            CfWaistPt.Y = CFront - udtSetting.CfDrop
        End If

        If udtSetting.CbDrop <> 0 Then
            CbWaistPt.X = -gdBodyWidth 'back center waist point
            CbWaistPt.Y = CBack - udtSetting.CbDrop
        End If

        ' Side drop handled exactly as in the generic path.
        If udtSetting.SsDrop <> 0 Then
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)
            dpP0.X = BSideHip.X
            dpP0.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)
        End If
    End Sub

    ''' <summary>
    ''' Re-measures the front and back waistlines and widens or narrows the darts so the sewn waist
    ''' matches FWaist and BWaist. It draws nothing and does not call GetSkirtDimensions, so its
    ''' point and width arguments must already be computed.
    ''' </summary>
    Friend Sub TrueFrontBackWaistlines(ByRef FWaist As Double, ByRef BWaist As Double, ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, _
                                       ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FDart As Double, ByRef BDart As Double, _
                                       ByRef FCwd As Double, ByRef BCwd As Double)
        'front waistline 
        dpP0.X = -FCwd
        dpP0.Y = CfWaistPt.Y
        dpP1.X = -(FCwd + 0.25)
        dpP1.Y = CfWaistPt.Y
        FWaistLen = LENGTHOFARC(dpP0, dpP1, FSideWaist)
        ' The center segment FCwd is added back and the total dart width taken out; any count
        ' other than 2 or 3 is treated as one dart. E.g. an arc of 9.0, FCwd 3 and one 1.2 dart
        ' give 10.8.
        If udtStyle.NumFWaistDarts = 3 Then
            FWaistLen = FWaistLen + FCwd - (FDart * 3)
        ElseIf udtStyle.NumFWaistDarts = 2 Then
            FWaistLen = FWaistLen + FCwd - (FDart * 2)
        Else
            FWaistLen = FWaistLen + FCwd - FDart
        End If
        ' Rounding to three places matches the precision of the widths from CalcSkirtDartUptake.
        FWaistLen = Math.Round(FWaistLen, 3)

        ' The excess is split over the darts: 10.8 against FWaist 10 with one dart widens it from
        ' 1.2 to 2.0; a shortfall narrows the darts instead.
        If udtStyle.NumFWaistDarts = 3 Then
            FDart = FDart + (FWaistLen - FWaist) / 3
        ElseIf udtStyle.NumFWaistDarts = 2 Then
            FDart = FDart + (FWaistLen - FWaist) / 2
        Else
            FDart = FDart + (FWaistLen - FWaist)
        End If

        'back waistline
        dpP0.X = CbWaistPt.X + BCwd
        dpP0.Y = CbWaistPt.Y
        dpP1.X = CbWaistPt.X + (BCwd + 0.25)
        dpP1.Y = CbWaistPt.Y
        BWaistLen = LENGTHOFARC(dpP0, dpP1, BSideWaist)
        ' Here any count other than 1 or 2 is treated as three darts.
        If udtStyle.NumBWaistDarts = 1 Then
            BWaistLen = BWaistLen + BCwd - BDart
        ElseIf udtStyle.NumBWaistDarts = 2 Then
            BWaistLen = BWaistLen + BCwd - (BDart * 2)
        Else
            BWaistLen = BWaistLen + BCwd - (BDart * 3)
        End If
        BWaistLen = Math.Round(BWaistLen, 3)

        If udtStyle.NumBWaistDarts = 1 Then
            BDart = BDart + (BWaistLen - BWaist)
        ElseIf udtStyle.NumBWaistDarts = 2 Then
            BDart = BDart + (BWaistLen - BWaist) / 2
        Else
            BDart = BDart + (BWaistLen - BWaist) / 3
        End If

    End Sub
    'draw one dart in the middle of the front skirt
    Friend Sub DrawOneFrontSkirtDart()
        ' Refreshes every module point and width first; the dart points below depend on FCwd,
        ' FDart and CfWaistPt from it.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        ' E.g. FCwd 3, FDart 1, LFDartLength 4 and a waist Y of 24 give a right leg at (-3, 24),
        ' an apex at (-3.5, 20) and a left leg at (-4, 24), so the apex is centered under the
        ' dart.
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = -(FCwd + (FDart / 2))
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y
        LocateMid(RDart1, LDart1, MidDart1)

        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        ' High-waist style 5 and faced style 11 draw the center segment as markings.
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            DrawMarkings(dpP0, dpP1)
        Else
            AddLineBP(dpP0, dpP1)
        End If

        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(DartPt1, LDart1)

        ' Styles 5 and 11 both draw the side segment with DrawMarkings instead of AddLineBP; the
        ' two branches do the same thing.
        If udtStyle.LWaist = 5 Then
            DrawMarkings(LDart1, FSideWaist)
        ElseIf udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart1, FSideWaist)
        Else
            AddLineBP(LDart1, FSideWaist)
        End If
        ' The sewn front waist leaves out the dart. The center segment equals FCwd because both
        ' ends share one Y, so FCwd 3 plus a 4.5 side segment gives 7.5.
        gdFWaistLength = FCwd + LINELENGTH(LDart1, FSideWaist)
        ' The high-waist facing gets LeftBot from LocatePtArc with a fixed 2.5, whereas the faced
        ' style below passes WaistbandWidth; both use a helper point just above the hip.
        If udtStyle.LWaist = 5 Then
            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25  'extend leftbot point below the hip to wrap around the body
            LocatePtArc(FSideWaist, dpP1, FSideHip, 2.5, LeftBot)
            'draw the facing
            DrawSkirtFrontHighWaist(RDart1, LDart1, CfWaistPt, FSideWaist, LeftBot)
        End If

        If udtStyle.LWaist = 11 Then
            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25  'extend leftbot point below the hip to wrap around the body
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
        End If

        ' Truing runs only for styles other than high-waist and faced, after everything has been
        ' drawn.
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)
        End If


    End Sub

    Friend Sub DrawOneFrontSkirtXDart()
        ' Builds a single dart whose inner leg starts at center front itself, then draws the waist
        ' to the side as an arc.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = -(FCwd + (FDart / 2))
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y

        'check control point from left identical to right
        Dim dAngle As Double = CalcAngle(DartPt1, RDart1, LDart1)
        LegLength = LINELENGTH(CfWaistPt, DartPt1)
        LinePt(DartPt1, CfWaistPt, LegLength, dAngle, RDart1)
        LocateMid(CfWaistPt, RDart1, MidDart1)

        DrawDartLeg(CfWaistPt, DartPt1)
        DrawDartLeg(DartPt1, RDart1)

        ' The waist is an arc through a helper point 0.25 inside the side waist. Because the dart
        ' starts at center front, this arc alone is the front waist length.
        dpP0.X = FSideWaist.X + 0.25
        dpP0.Y = FSideWaist.Y
        AddArcBP(RDart1, dpP0, FSideWaist)
        gdFWaistLength = LENGTHOFARC(RDart1, dpP0, FSideWaist)
        TrueFirstFrontDart(CfWaistPt, RDart1, MidDart1, DartPt1)
    End Sub

    Friend Sub DrawSheathSkirtXDart()
        ' Same dart construction as the X-dart above, drawn with plain lines, with no waist
        ' segment or truing.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        LocateMid(RDart1, LDart1, MidDart1)

        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = -(FCwd + (FDart / 2))
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y

        'check control point from left identical to right
        Dim dAngle As Double = CalcAngle(DartPt1, RDart1, LDart1)
        LegLength = LINELENGTH(CfWaistPt, DartPt1)
        LinePt(DartPt1, CfWaistPt, LegLength, dAngle, RDart1)

        AddLineBP(CfWaistPt, DartPt1)
        AddLineBP(DartPt1, RDart1)
    End Sub


    ' Draw Two Front Sheath Skirt Darts
    Friend Sub DrawTwoFrontSkirtDarts()
        ' Two front darts: the first sits at FCwd, and the second is centered halfway between the
        ' first dart's middle and the side waist.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        DartPt1.X = -(FCwd + (FDart / 2))
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y

        ' MidDart1 is the waist point directly above the first apex, because it shares the apex X
        ' and the waist Y.
        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y
        MidDart2 = LocateMid1(MidDart1, FSideWaist)

        ' Locate is called from MidDart2 toward LDart1 with +FDart/2 and -FDart/2 to give the
        ' second dart's legs. It is also called with LFDartLength less 0.25 for a provisional
        ' apex, which LinePt then recomputes with -gdRAngle, so the second dart is 0.25 shorter
        ' than the first.
        Locate(MidDart2, LDart1, (FDart / 2), RDart2)
        Locate(MidDart2, LDart1, -(FDart / 2), LDart2)
        Locate(MidDart2, LDart1, (udtSetting.LFDartLength - 0.25), DartPt2)
        LinePt(MidDart2, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)

        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        AddLineBP(dpP0, dpP1)

        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(DartPt1, LDart1)

        AddLineBP(LDart1, RDart2)
        ' Waist1, the segment between the darts, is part of gdFWaistLength below.
        Waist1 = LINELENGTH(LDart1, RDart2)

        DrawDartLeg(RDart2, DartPt2)
        DrawDartLeg(LDart2, DartPt2)

        ' The faced style marks the side segment and builds the facing at WaistbandWidth; other
        ' styles draw the segment as a line. Both record FCwd + Waist1 + the side segment.
        If udtStyle.LWaist = 11 Then
            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y - 0.05
            DrawMarkings(LDart2, FSideWaist)
            gdFWaistLength = FCwd + Waist1 + LINELENGTH(LDart2, FSideWaist)
            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25  'extend leftbot point below the hip to wrap around the body
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
        Else
            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y - 0.05
            AddLineBP(LDart2, FSideWaist)
            gdFWaistLength = FCwd + Waist1 + LINELENGTH(LDart2, FSideWaist)
        End If

        'true waistline dart point locations 
        If udtStyle.LWaist <> 11 Then

            ' The first dart is trued against MidDart2, the same middle used for the second dart.
            TrueFirstFrontDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondFrontDart(RDart2, LDart2, MidDart2, DartPt2)

        End If
    End Sub


    Friend Sub DrawThreeFrontSkirtDarts()
        ' Three front darts: the span from the first dart's middle to the side is divided in
        ' thirds to center the second and third darts.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        'Front Right Dart
        DartPt1.X = -(FCwd + (FDart / 2))
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y
        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y
        ' E.g. a span of 6 puts MidDart2 2 from the first dart and MidDart3 a further 2 along.
        LegLength = LINELENGTH(MidDart1, FSideWaist)
        Locate(MidDart1, FSideWaist, LegLength / 3, MidDart2)
        Locate(MidDart2, LDart1, (FDart / 2), RDart2)
        Locate(MidDart2, LDart1, -(FDart / 2), LDart2)
        Locate(MidDart2, LDart1, (udtSetting.LFDartLength - 0.25), DartPt2)
        LinePt(MidDart2, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)

        Locate(MidDart2, FSideWaist, LegLength / 3, MidDart3)
        ' The third dart's legs are taken toward LDart2, and its apex is 0.5 shorter than the
        ' first dart's.
        Locate(MidDart3, LDart2, FDart / 2, RDart3)
        Locate(MidDart3, LDart2, -(FDart / 2), LDart3)
        Locate(MidDart3, LDart2, udtSetting.LFDartLength - 0.5, DartPt3)
        LinePt(MidDart3, DartPt3, udtSetting.LFDartLength - 0.5, -gdRAngle, DartPt3)

        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        If udtStyle.LWaist = 11 Then
            DrawMarkings(dpP0, dpP1)
        Else
            AddLineBP(dpP0, dpP1)
        End If

        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(DartPt1, LDart1)

        AddLineBP(LDart1, RDart2)
        Waist1 = LINELENGTH(LDart1, RDart2)

        DrawDartLeg(RDart2, DartPt2)
        DrawDartLeg(LDart2, DartPt2)

        AddLineBP(LDart2, RDart3)
        Waist2 = LINELENGTH(LDart2, RDart3)

        DrawDartLeg(RDart3, DartPt3)
        DrawDartLeg(LDart3, DartPt3)

        If udtStyle.LWaist = 11 Then
            DrawMarkings(LDart3, FSideWaist)
            ' Sum of the center segment, both between-dart segments and the side segment.
            gdFWaistLength = FCwd + Waist1 + Waist2 + LINELENGTH(LDart3, FSideWaist)
            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25  'extend leftbot point below the hip to wrap around the body
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
        Else
            AddLineBP(LDart3, FSideWaist)
            gdFWaistLength = FCwd + Waist1 + Waist2 + LINELENGTH(LDart3, FSideWaist)
        End If

        'true waistline dart point locations 
        If udtStyle.LWaist <> 11 Then

            TrueFirstFrontDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondFrontDart(RDart2, LDart2, MidDart2, DartPt2)
            ' The third dart is trued with the second-dart routine, on its own middle point.
            TrueSecondFrontDart(RDart3, LDart3, MidDart3, DartPt3)

        End If
    End Sub

    ' Subroutine to draw Four Front Sheath Skirt Darts

    Friend Sub DrawFourFrontSkirtDarts()
        ' Builds the same three darts and spacing as DrawThreeFrontSkirtDarts, but always draws
        ' the side segment as a line and adds the faced-waist facing afterwards for style 11.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        DartPt1.X = (-(FCwd + (FDart / 2)))
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y

        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y
        LegLength = LINELENGTH(MidDart1, FSideWaist)

        Locate(MidDart1, FSideWaist, LegLength / 3, MidDart2)
        Locate(MidDart2, LDart1, FDart / 2, RDart2)
        Locate(MidDart2, LDart1, -(FDart / 2), LDart2)
        Locate(MidDart2, LDart1, udtSetting.LFDartLength - 0.25, DartPt2)
        LinePt(MidDart2, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)
        Locate(MidDart2, FSideWaist, LegLength / 3, MidDart3)
        Locate(MidDart3, LDart2, FDart / 2, RDart3)
        Locate(MidDart3, LDart2, -(FDart / 2), LDart3)
        Locate(MidDart3, LDart2, udtSetting.LFDartLength - 0.5, DartPt3)
        LinePt(MidDart3, DartPt3, udtSetting.LFDartLength - 0.5, -gdRAngle, DartPt3)

        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        AddLineBP(dpP0, dpP1)

        DrawDartLeg(RDart1, DartPt1)

        DrawDartLeg(DartPt1, LDart1)
        AddLineBP(LDart1, RDart2)
        Waist1 = LINELENGTH(LDart1, RDart2)

        DrawDartLeg(RDart2, DartPt2)
        DrawDartLeg(LDart2, DartPt2)
        AddLineBP(LDart2, RDart3)
        Waist2 = LINELENGTH(LDart2, RDart3)

        DrawDartLeg(RDart3, DartPt3)
        DrawDartLeg(LDart3, DartPt3)
        AddLineBP(LDart3, FSideWaist)
        ' Both between-dart segments and the side segment are added to FCwd to give the sewn front
        ' waist.
        gdFWaistLength = FCwd + Waist1 + Waist2 + LINELENGTH(LDart3, FSideWaist)

        If udtStyle.LWaist = 11 Then
            LeftTop.X = FSideWaist.X
            LeftTop.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25  'extend leftbot point below the hip to wrap around the body
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
        End If

        'true waistline dart point locations 
        If udtStyle.LWaist <> 11 Then
            ' Truing is skipped only for the faced style; a high-waist value of 5 is trued here.
            TrueFirstFrontDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondFrontDart(RDart2, LDart2, MidDart2, DartPt2)
            TrueSecondFrontDart(RDart3, LDart3, MidDart3, DartPt3)
        End If
    End Sub

    Friend Sub CalcOneFrontSkirtDartPoint(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d)
        ' Returns the first front dart's points without drawing. The ByRef parameters shadow the
        ' module fields of the same names, so the results go to the caller's variables.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CenterWaist.X = -(FCwd + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        ' Same nominal points as DrawOneFrontSkirtDart, with the apex LFDartLength below the
        ' center front waist.
        DartPt1.X = -(FCwd + (FDart / 2))
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y

    End Sub

    Friend Sub CalcTwoFrontSkirtDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, _
                                         ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)
        ' Returns two front darts' points without drawing. Module fields such as FCwd and FDart
        ' are refreshed by the call.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' CenterWaist is the first dart's outer leg, and MidDart2 lies a third of the way from it
        ' to the side. The second dart's legs straddle MidDart2 by half a dart each, and its apex
        ' uses the full LFDartLength rather than the shortened length in the drawing routine.
        CenterWaist.X = -(FCwd + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
        Locate(MidDart2, CenterWaist, -(FDart / 2), LDart2)
        Locate(MidDart2, CenterWaist, udtSetting.LFDartLength, DartPt2)
        LinePt(MidDart2, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)
        DartPt1.X = -((FCwd + (FDart / 2)))
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y

    End Sub
    ' Subroutine to draw One Back Sheath Skirt Dart
    Friend Sub DrawOneBackSkirtDart()
        ' The refreshed BCwd, BDart and CbWaistPt drive every back point below.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' Back points are offsets from the back center, e.g. gdBodyWidth 20, BCwd 3 and BDart 1.5
        ' give LDart1 at -17, RDart1 at -15.5 and the apex at -16.25. The apex height is measured
        ' from the side waist, not the center back.
        CenterWaist.X = -(gdBodyWidth - (BCwd + BDart))
        CenterWaist.Y = CbWaistPt.Y
        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = -(gdBodyWidth - (BCwd + (BDart / 2)))
        DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength
        RDart1.X = -(gdBodyWidth - (BCwd + BDart))
        RDart1.Y = CbWaistPt.Y
        MidDart1 = LocateMid1(RDart1, LDart1)
        ' The center back segment is marked for high-waist and faced styles and drawn as a line
        ' otherwise.
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            DrawMarkings(CbWaistPt, LDart1)
        Else
            AddLineBP(CbWaistPt, LDart1)
        End If

        DrawDartLeg(LDart1, DartPt1)
        DrawDartLeg(RDart1, DartPt1)
        If udtStyle.LWaist = 5 Then
            DrawMarkings(RDart1, BSideWaist)
        ElseIf udtStyle.LWaist = 11 Then
            Call DrawMarkings(RDart1, BSideWaist)
        Else
            AddLineBP(RDart1, BSideWaist)
        End If
        ' The sewn back waist is BCwd plus the side segment; the dart width is left out.
        gdBWaistLength = BCwd + LINELENGTH(RDart1, BSideWaist)

        ' The high-waist back facing uses a fixed 2.5 for LeftBot, and the faced style uses
        ' WaistbandWidth.
        If udtStyle.LWaist = 5 Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25  'extend leftbot point below the hip to wrap around the body
            LocatePtArc(BSideWaist, dpP1, BSideHip, 2.5, LeftBot)
            DrawSkirtBackHighWaist(RDart1, LDart1, CbWaistPt, BSideWaist, LeftBot)
        End If

        If udtStyle.LWaist = 11 Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25  'extend leftbot point below the hip to wrap around the body
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        End If

        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            TrueFirstBackDart(RDart1, LDart1, MidDart1, DartPt1)
        End If

    End Sub

    ' Subroutine to calculate the One Back Sheath Skirt Dart points
    Friend Sub CalcOneBackSkirtDartPoint(ByRef LDart1 As Point2d, ByRef RDart1 As Point2d, ByRef DartPt1 As Point2d)

        ' Returns the first back dart's points; note that the parameter order here is LDart1 then
        ' RDart1, unlike the front routines.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CenterWaist.X = -(gdBodyWidth - (BCwd + BDart))
        CenterWaist.Y = CbWaistPt.Y
        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = -(gdBodyWidth - (BCwd + (BDart / 2)))
        DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength
        RDart1.X = -(gdBodyWidth - (BCwd + BDart))
        RDart1.Y = CbWaistPt.Y

    End Sub
    ' Subroutine to draw Two Back Sheath Skirt Darts

    Friend Sub DrawTwoBackSkirtDarts()

        ' Two back darts: the first sits BCwd from the back center, and the second is centered
        ' halfway between the first dart's middle and the back side waist.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = -(gdBodyWidth - (BCwd + (BDart / 2)))
        DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength
        RDart1.X = -(gdBodyWidth - (BCwd + BDart))
        RDart1.Y = CbWaistPt.Y

        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y
        MidDart2 = LocateMid1(MidDart1, BSideWaist)
        Locate(MidDart2, LDart1, BDart / 2, LDart2)
        Locate(MidDart2, LDart1, -(BDart / 2), RDart2)
        Locate(MidDart2, LDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        ' The back's second apex is recomputed with +gdRAngle, the mirror of the front's
        ' -gdRAngle, and is 0.25 shorter than the first.
        LinePt(MidDart2, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)
        'center one draft, adjust rightside dart sewing lines
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        ' The leg difference, e.g. 5.0 for the left leg and 4.8 for the right giving 0.2, is
        ' passed negated to Locate from RDart2 toward the apex and written back into RDart2.
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        ' For the faced style, the center back segment up to the first dart is marked rather than
        ' drawn.
        If udtStyle.LWaist = 11 Then
            DrawMarkings(CbWaistPt, dpP1)
        Else
            AddLineBP(CbWaistPt, dpP1)
        End If
        DrawDartLeg(LDart1, DartPt1)
        DrawDartLeg(RDart1, DartPt1)

        AddLineBP(RDart1, LDart2)
        Waist1 = LINELENGTH(RDart1, LDart2)

        DrawDartLeg(LDart2, DartPt2)
        DrawDartLeg(RDart2, DartPt2)

        If udtStyle.LWaist = 11 Then
            DrawMarkings(RDart2, BSideWaist)
            ' The sewn back waist is BCwd, the segment between the darts and the side segment.
            gdBWaistLength = BCwd + Waist1 + LINELENGTH(RDart2, BSideWaist)
            LeftTop.X = BSideWaist.X
            LeftTop.Y = BSideWaist.Y
            dpP1.X = BSideHip.X
            dpP1.Y = FSideHip.Y + 0.25  'extend leftbot point below the hip to wrap around the body
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        Else
            AddLineBP(RDart2, BSideWaist)
            gdBWaistLength = BCwd + Waist1 + LINELENGTH(RDart2, BSideWaist)
        End If

        'create points old method for Gradecalculations
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            TrueFirstBackDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondBackDart(RDart2, LDart2, MidDart2, DartPt2)
        End If

    End Sub
    ' Subroutine to draw Three Back Sheath Skirt Darts
    Friend Sub DrawThreeBackSkirtDarts()

        ' Three back darts: as on the front, the span from the first dart's middle to the side is
        ' split in thirds.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = -(gdBodyWidth - (BCwd + (BDart / 2)))
        DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength
        RDart1.X = -(gdBodyWidth - (BCwd + BDart))
        RDart1.Y = CbWaistPt.Y

        MidDart1.X = DartPt1.X
        MidDart1.Y = LDart1.Y
        LegLength = LINELENGTH(MidDart1, BSideWaist)
        Locate(MidDart1, BSideWaist, LegLength / 3, MidDart2)
        Locate(MidDart2, LDart1, BDart / 2, LDart2)
        Locate(MidDart2, LDart1, -(BDart / 2), RDart2)
        Locate(MidDart2, LDart1, udtSetting.LBDartLength - 0.25, DartPt2)

        ' The third apex is 0.5 shorter than the first, and its legs are taken toward LDart2.
        LinePt(MidDart2, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)
        Locate(MidDart2, BSideWaist, LegLength / 3, MidDart3)
        Locate(MidDart3, LDart2, BDart / 2, LDart3)
        Locate(MidDart3, LDart2, -(BDart / 2), RDart3)
        Locate(MidDart3, LDart2, udtSetting.LBDartLength - 0.5, DartPt3)
        LinePt(MidDart3, DartPt3, udtSetting.LBDartLength - 0.5, gdRAngle, DartPt3)

        'moving left dart 0.25 back into the center
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        If udtStyle.LWaist = 11 Then
            DrawMarkings(CbWaistPt, dpP1)
        Else
            AddLineBP(CbWaistPt, dpP1)
        End If
        DrawDartLeg(LDart1, DartPt1)
        DrawDartLeg(RDart1, DartPt1)

        AddLineBP(RDart1, LDart2)
        Waist1 = LINELENGTH(RDart1, LDart2)
        DrawDartLeg(LDart2, DartPt2)
        DrawDartLeg(RDart2, DartPt2)

        AddLineBP(RDart2, LDart3)
        Waist2 = LINELENGTH(RDart2, LDart3)

        DrawDartLeg(LDart3, DartPt3)
        DrawDartLeg(RDart3, DartPt3)

        If udtStyle.LWaist = 11 Then
            DrawMarkings(RDart3, BSideWaist)
            ' Sum of the center segment, both between-dart segments and the side segment.
            gdBWaistLength = BCwd + Waist1 + Waist2 + LINELENGTH(RDart3, BSideWaist)
            LeftTop.X = BSideWaist.X
            LeftTop.Y = BSideWaist.Y
            dpP1.X = BSideHip.X
            dpP1.Y = FSideHip.Y + 0.25  'extend leftbot point below the hip to wrap around the body
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        Else
            AddLineBP(RDart3, BSideWaist)
            gdBWaistLength = BCwd + Waist1 + Waist2 + LINELENGTH(RDart3, BSideWaist)
        End If

        'create points old method for Gradecalculations
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            TrueFirstBackDart(RDart1, LDart1, MidDart2, DartPt1)
            TrueSecondBackDart(RDart2, LDart2, MidDart2, DartPt2)
            TrueThirdBackDart(RDart3, LDart3, MidDart3, DartPt3)
        End If
    End Sub
    Friend Sub CalcTwoBackSkirtDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, _
                                        ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)

        ' Returns two back darts without drawing. The second dart sits a third of the way from the
        ' first dart's outer leg to the back side waist.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CenterWaist.X = -(gdBodyWidth - (BCwd + BDart))
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, (BDart / 2), LDart2)
        ' The second apex is set directly below MidDart2 at the full LBDartLength, with no
        ' rotation.
        DartPt2.X = MidDart2.X
        DartPt2.Y = BSideWaist.Y - udtSetting.LBDartLength

        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = -(gdBodyWidth - (BCwd + (BDart / 2)))
        DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength
        RDart1.X = -(gdBodyWidth - (BCwd + BDart))
        RDart1.Y = CbWaistPt.Y

        'moving left dart 0.25 back into the center
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

    End Sub
    Friend Sub CalcThreeBackSkirtDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d, _
                                             ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d, _
                                             ByRef RDart3 As Point2d, ByRef LDart3 As Point2d, ByRef DartPt3 As Point2d)

        ' Returns three back darts without drawing. Both middle points are placed on the line
        ' between CenterWaist and FSideWaist, one third in from each end.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CenterWaist.X = -(gdBodyWidth - (BCwd + BDart))
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3
        Locate(FSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, (BDart / 2), LDart2)
        Locate(MidDart3, FSideWaist, -(BDart / 2), LDart3)
        Locate(MidDart3, FSideWaist, (BDart / 2), RDart3)

        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = -(gdBodyWidth - (BCwd + (BDart / 2)))
        DartPt1.Y = BSideWaist.Y - udtSetting.LBDartLength
        RDart1.X = -(gdBodyWidth - (BCwd + BDart))
        RDart1.Y = CbWaistPt.Y

        ' The second and third apexes sit directly below their middles and are 1 and 1.5 shorter
        ' than the first.
        DartPt2.X = MidDart2.X
        DartPt2.Y = BSideWaist.Y - (udtSetting.LBDartLength - 1)

        DartPt3.X = MidDart3.X
        DartPt3.Y = BSideWaist.Y - (udtSetting.LBDartLength - 1.5)
        'moving left dart 0.25 back into the center
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

    End Sub

    ' Draw Two Elastic Front Skirt Darts
    ' used in ElasticWaist module
    Friend Sub DrawElasticFrontSkirtDarts(ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, _
                                         ByRef DartPt1 As Point2d, ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)

        ' The FSideWaist filled in by this call is the caller's variable, because the parameter
        ' shadows the field.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' The total dart width is shared by two darts, e.g. 1.6 becomes 0.8 each.
        FDart /= 2  'single dart width
        ' Uses FDartPosition directly rather than FCwd; the two differ when the dress path has set
        ' FCwd from DartPtHorz.
        CenterWaist.X = -(udtSetting.FDartPosition + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
        Locate(MidDart2, CenterWaist, -(FDart / 2), LDart2)
        Locate(MidDart2, CenterWaist, udtSetting.LFDartLength, DartPt2)
        LinePt(MidDart2, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)

        ' The first dart's right leg sits FDartPosition in from center front, with its apex half a
        ' dart further out.
        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = RDart1.X - (FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

        LDart1.X = RDart1.X - FDart
        LDart1.Y = CfWaistPt.Y

        ' Only the first dart is drawn here; the second dart's points reach the caller through the
        ' parameters. gdFWaistLength is the center segment plus the side segment.
        AddLineBP(CfWaistPt, RDart1)
        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)

        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(DartPt1, LDart1)

        AddLineBP(FSideWaist, LDart1)
        WaistLen2 = LINELENGTH(FSideWaist, LDart1)

        gdFWaistLength = WaistLen1 + WaistLen2

        ' The first dart is trued with MidDart2, the second dart's middle.
        TrueFirstFrontDart(RDart1, LDart1, MidDart2, DartPt1)

    End Sub

    Friend Sub DrawElasticBackSkirtDarts(ByRef BSideWaist As Point2d)

        ' Same layout as the front elastic routine, mirrored from the back center; the BSideWaist
        ' filled in here is the caller's variable.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        BDart /= 2
        CenterWaist.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, (BDart / 2), LDart2)
        ' The second apex sits directly below MidDart2, measured from the center back waist
        ' height.
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtSetting.LBDartLength

        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        'moving left dart 0.25 back into the center
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

        ' Only the first back dart is drawn; the second dart's points stay in the module fields,
        ' and gdBWaistLength is the center segment plus the side segment.
        dpP1.X = CbWaistPt.X + udtSetting.BDartPosition
        dpP1.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, dpP1)
        WaistLen1 = LINELENGTH(CbWaistPt, dpP1)

        DrawDartLeg(LDart1, DartPt1)
        DrawDartLeg(RDart1, DartPt1)

        AddLineBP(RDart1, BSideWaist)
        WaistLen2 = LINELENGTH(RDart1, BSideWaist)

        gdBWaistLength = WaistLen1 + WaistLen2

        TrueFirstBackDart(RDart1, LDart1, MidDart2, DartPt1)

    End Sub

    ''' <summary>
    ''' Splits the hip-to-waist difference among front darts, back darts and side seams; it reads
    ''' only udtMeas, udtSetting and udtStyle.
    ''' </summary>
    Friend Sub CalcSkirtDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)  'calculate the 3 dart uptake
        Dim Uptake, Factor1, Factor2, Factor3 As Double
        Select Case giGarmentType
            Case 5 'dress
                ' Uptake is half the hip minus half the waist, both with ease, which is the amount
                ' the front and back quarters together must lose at the waist. Garment type 5 uses
                ' the body waist; all others use LowWaist. E.g. a hip of 38 + 2 and a waist of 28
                ' + 1 give 20 - 14.5 = 5.5.
                Uptake = (udtMeas.HipCir + udtSetting.HipEase) / 2 - ((udtMeas.WaistCir + udtSetting.WaistEase) / 2)
            Case Else
                Uptake = (udtMeas.HipCir + udtSetting.HipEase) / 2 - (udtSetting.LowWaist + udtSetting.WaistEase) / 2
        End Select
        ' Each set of factors sums to 1, so the front darts, back darts and both side seams
        ' together remove the whole uptake. The side share is taken once on the front and once on
        ' the back, hence the halving below.
        If udtSetting.SSMove = 0 Then 'standard size or solid move
            Factor1 = 0.3   'front waist
            Factor2 = 0.3  'back waist
            Factor3 = 0.4  'sideseam
        ElseIf udtSetting.SSMove < 0 Then   'large size
            Factor1 = 0.4
            Factor2 = 0.2
            Factor3 = 0.4
        ElseIf udtSetting.SSMove > 0 Then   'small size
            Factor1 = 0.2
            Factor2 = 0.4
            Factor3 = 0.4
        End If

        ' E.g. an uptake of 5.5 with factor 0.3 and two front darts gives 0.825 per dart. With no
        ' front darts, FDart keeps the value it was passed.
        If udtStyle.NumFWaistDarts > 0 Then
            'check for skirts with no front darts
            FDart = Math.Round(Uptake * Factor1 / udtStyle.NumFWaistDarts, 3)
        End If

        ' One back dart at factor 0.3 takes 1.65, and the side share is 5.5 × 0.4 / 2 = 1.1 per
        ' seam.
        BDart = Math.Round(Uptake * Factor2 / udtStyle.NumBWaistDarts, 3)   'BACK WAIST darts always 1 or 2
        'side dart is is derived separately not with rest of ease
        SDart = Math.Round(Uptake * Factor3 / 2, 3) 'side dart

    End Sub

End Module
