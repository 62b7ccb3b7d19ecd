' Computes the geometry of pant and sheath slopers from the shared measurement record udtMeas, the
' shell settings udtShell and the garment-type selector giGarmentType. GetPantSloperDimensions
' derives quarter waist and hip widths, crotch extensions, grain and hem widths, and takes dart
' amounts from CalcSloperPantDartUptake. It then places the waist, hip and crotch points, and for
' types other than 5 re-measures the waist through ShellCalcFrontWaistLength and
' ShellCalcBackWaistLength to correct the darts. Many results (FHip, BHip, FMidHip, FMidCrotch,
' Crotch, LegLength) land in shared variables rather than parameters, so callers read them after
' the call. SloperBackShoulderDarts and CalcSloperSheathSideBustDart build the back shoulder dart
' and the side bust dart from bodice points held in shared state.
Partial Module modSloperStyles
    
#Region "Internal Module-Level Variables"
    
    '**********************************************************************************
    ' Module name: modSloperStyles
    ' Written: September 20, 2014, Revised
    ' Global variables are defined in the modLIBGlobals Module
    '**********************************************************************************
#End Region
    
#Region "Internal Module-Level Structures"
    
#End Region
    
#Region "Procedures"
    
    ''' <summary>
    ''' Fills the ByRef points and widths in a fixed order: widths, crotch extensions, grain, hem,
    ''' dart uptake, point placement, optional drops, then the waist re-measure. The order matters
    ''' because the dart uptake must exist before the type-specific points use FDart, BDart and
    ''' SDart.
    ''' </summary>
    Friend Sub GetPantSloperDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCrotchPt As Point2d, ByRef BCrotchPt As Point2d, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double, ByRef BGrain As Double, ByRef FHem As Double, ByRef BHem As Double, ByRef FCrotchExt As Double, ByRef BCrotchExt As Double, ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        Dim FWSlit As Double
        
        ' Writes the default back into udtShell, so it persists. CalcSloperPantDartUptake's non-5
        ' branch then sees a real LowWaist and does not see zero.
        If udtShell.LowWaist = 0 Then
            udtShell.LowWaist = udtMeas.WaistCir
        End If
        ' Dart positions default to 3. ShellCalc*WaistLength uses them as the distance from the
        ' centre waist point to the first dart leg.
        If udtShell.FDartPosition = 0 Then
            udtShell.FDartPosition = 3
        End If
        If udtShell.BDartPosition = 0 Then
            udtShell.BDartPosition = 3
        End If
        ' Type 5 works from the true waist circumference and the bust cup adjustment. Every other
        ' type uses LowWaist and honours the side-seam move SsMove.
        Select Case giGarmentType
            Case 5
                Call SloperBustCupAdjustment(BustAdj)
                ' Each panel gets a quarter of circumference plus ease, e.g. waist 28 with ease 1
                ' gives 29 / 4 = 7.25.
                FWaist = (udtMeas.WaistCir + (udtShell.WaistEase)) / 4
                BWaist = (udtMeas.WaistCir + (udtShell.WaistEase)) / 4
                FHip = (udtMeas.HipCir + (udtShell.HipEase)) / 4
                BHip = (udtMeas.HipCir + (udtShell.HipEase)) / 4
                FCwd = CWDart((udtMeas.WaistCir + (udtShell.WaistEase)))
                BCwd = CWDart((udtMeas.WaistCir + (udtShell.WaistEase)))
                Sideseam = gdSideseam
                ' For type 5 the centre front sits 0.125 and the centre back 0.25 below the
                ' side-seam height.
                CFront = Sideseam - 0.125
                CBack = Sideseam - 0.25
            Case Else
                FWaist = (udtShell.LowWaist + (udtShell.WaistEase)) / 4
                BWaist = (udtShell.LowWaist + (udtShell.WaistEase)) / 4
                ' Both non-zero branches come to FWaist + SsMove and BWaist - SsMove, so width
                ' only moves between front and back and the total stays fixed. For example, SsMove
                ' 0.5 turns 7.25/7.25 into 7.75/6.75.
                If udtShell.SsMove = 0 Then

                ElseIf udtShell.SsMove > 0 Then
                    FWaist = FWaist + (udtShell.SsMove)
                    BWaist = BWaist - (udtShell.SsMove)
                Else
                    If udtShell.SsMove < 0 Then
                        FWaist = FWaist + (udtShell.SsMove)
                        BWaist = BWaist + Math.Abs(udtShell.SsMove)
                    End If
                End If
                
                ' The hip shift uses the same rule as the waist, so the side seam moves by the
                ' same amount at both levels.
                FHip = (udtMeas.HipCir + (udtShell.HipEase)) / 4
                BHip = (udtMeas.HipCir + (udtShell.HipEase)) / 4
                If udtShell.SsMove = 0 Then

                ElseIf udtShell.SsMove > 0 Then
                    FHip = FHip + (udtShell.SsMove)
                    BHip = BHip - (udtShell.SsMove)
                Else
                    If udtShell.SsMove < 0 Then
                        FHip = FHip + (udtShell.SsMove)
                        BHip = BHip + Math.Abs(udtShell.SsMove)
                    End If
                End If
                
                ' For non-5 types the centre front, centre back and side seam all share the height
                ' gdSideseam.
                CFront = gdSideseam
                CBack = gdSideseam
                Sideseam = CFront
        End Select
        
        ' Each extension is its quarter hip times a crotch factor. The back is reduced by 0.75
        ' before the user adjustment from udtShell is added.
        FCrotchExt = FHip * gdFCrotch + udtShell.FCrotchExt
        BCrotchExt = BHip * gdBCrotch - 0.75 + udtShell.BCrotchExt
        ' FWSlit is the full leg width (both hips plus both extensions) and is compared with thigh
        ' plus 2.5 ease. If it is short, the shortfall is split evenly, e.g. FWSlit 24 against
        ' 24.5 gives TSlit -0.5 and adds 0.25 to each extension.
        FWSlit = (FHip + BHip) + (FCrotchExt + BCrotchExt)
        Dim TSlit As Double = FWSlit - ((gdThighCir + 2.5))
        If FWSlit < gdThighCir + 2.5 Then
            FCrotchExt = FCrotchExt + Math.Abs(TSlit / 2)
            BCrotchExt = BCrotchExt + Math.Abs(TSlit / 2)
        End If
        ' FGrain is half the front span from the side hip (X = -FHip) to the crotch point (X =
        ' +FCrotchExt).
        FGrain = (FHip + FCrotchExt) / 2
        ' The gdBodyWidth terms cancel, so BGrain is (BCrotchExt + BHip) / 2, half the back span.
        BGrain = (gdBodyWidth + BCrotchExt - (gdBodyWidth - BHip)) / 2
        ' This works out to (FHip - FCrotchExt) / 2 and overwrites the CWDart values set for type
        ' 5.
        FCwd = FHip - FGrain
        BCwd = BHip - BGrain
        
        ' Half the hem circumference is split with the front 0.5 narrower than the back, e.g. hem
        ' 16 gives 7.75 and 8.25. SsMove then shifts half its amount between them, again keeping
        ' the total.
        FHem = udtShell.PantsHemCir / 2 - 0.25
        BHem = udtShell.PantsHemCir / 2 + 0.25
        If udtShell.SsMove = 0 Then

        ElseIf udtShell.SsMove > 0 Then
            FHem = FHem + (udtShell.SsMove / 2)
            BHem = BHem - (udtShell.SsMove / 2)
        Else
            If udtShell.SsMove < 0 Then
                FHem = FHem + (udtShell.SsMove / 2)
                BHem = BHem + Math.Abs(udtShell.SsMove / 2)
            End If
        End If
        
        Call CalcSloperPantDartUptake(FDart, BDart, SDart)
        ' Front points run from X = 0 at centre front toward negative X at the side, and back
        ' points are offset by -gdBodyWidth. Crotch points lie Crotch below their side waist. Type
        ' 5 fixes the side waist 0.75 inside the hip, and type 20 uses the waist widths with no
        ' dart recess.
        Select Case giGarmentType
            Case 5
                CfWaistPt.X = 0
                CfWaistPt.Y = gdSideseam
                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = gdSideseam
                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = gdSideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                BSideWaist.Y = gdSideseam
                Crotch = gdCrotchDepth + (udtShell.CrotchEase)
                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch
                FMidHip.X = 0
                FMidHip.Y = gdSideseam - udtShell.HipDepth / 2
                BMidHip.X = -gdBodyWidth
                BMidHip.Y = gdSideseam - udtShell.HipDepth / 2
            Case 20
                CfWaistPt.X = 0
                CfWaistPt.Y = CFront
                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = CBack
                FSideWaist.X = -FWaist
                FSideWaist.Y = Sideseam
                BSideWaist.X = -(gdBodyWidth - BWaist)
                BSideWaist.Y = Sideseam
                Crotch = gdCrotchDepth + (udtShell.CrotchEase)
                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch
                FMidHip.X = 0
                FMidHip.Y = FSideWaist.Y - (udtShell.HipDepth)
                BMidHip.X = CbWaistPt.X
                BMidHip.Y = BSideWaist.Y - (udtShell.HipDepth)
            Case Else
                ' Default types pull the centre front and centre back waist in by their dart
                ' amounts, and pull the side waists in from the hip by SDart.
                CfWaistPt.X = -FDart
                CfWaistPt.Y = CFront
                CbWaistPt.X = -(gdBodyWidth - BDart)
                CbWaistPt.Y = CBack
                FSideWaist.X = -(FHip - (SDart))
                FSideWaist.Y = Sideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - (SDart)))
                BSideWaist.Y = Sideseam
                Crotch = gdCrotchDepth + (udtShell.CrotchEase)
                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch
                FMidHip.X = 0
                FMidHip.Y = FSideWaist.Y - (udtShell.HipDepth)
                BMidHip.X = CbWaistPt.X
                BMidHip.Y = BSideWaist.Y - (udtShell.HipDepth)
        End Select
        
        ' Side hip points are HipDepth below the side waist, taken before any drop is applied.
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - (udtShell.HipDepth)
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - (udtShell.HipDepth)
        ' These lengths are kept before the drops, so they hold the straight pre-drop waist
        ' lengths.
        FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)
        
        ' Each drop runs only when non-zero and is applied along the line toward the matching hip
        ' point, with the result written back into the waist point itself.
        If udtShell.CfDrop <> 0 Then
            Call Locate(CfWaistPt, FMidHip, udtShell.CfDrop, CfWaistPt)
        End If
        If udtShell.CbDrop <> 0 Then
            Call Locate(CbWaistPt, BMidHip, udtShell.CbDrop, CbWaistPt)
        End If
        If udtShell.SsDrop <> 0 Then
            Call Locate(FSideWaist, FSideHip, udtShell.SsDrop, FSideWaist)
            Call Locate(BSideWaist, BSideHip, udtShell.SsDrop, BSideWaist)
        End If
        ' Type 5 places the mid-crotch points at -0.25 along mid-hip toward waist and returns. It
        ' gets no waist re-measure, mid-hip relocation or crotch offsets.
        Select Case giGarmentType
            Case 5
                Call Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                Call Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)

                Exit Sub
            Case Else
        End Select
        
        
        ' The waist is re-measured across its darts and compared exactly with the target widths.
        ' Any excess is spread over the darts, e.g. 7.6 measured against 7.25 with 2 front darts
        ' adds 0.175 to FDart.
        FWaistLen = ShellCalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)
        BWaistLen = ShellCalcBackWaistLength(CbWaistPt, BSideWaist, BDart)
        If FWaistLen = FWaist And BWaistLen = BWaist Then

        Else
            If udtShell.NumFWaistDarts > 0 Then
                FDart = FDart + (FWaistLen - FWaist) / udtShell.NumFWaistDarts
            Else
                ' With no front darts the whole excess becomes FDart, and the centre front point
                ' moves out by it.
                FDart = FWaistLen - FWaist
                CfWaistPt.X = CfWaistPt.X - FDart
            End If
            ' There is no zero-dart branch on the back, so BDart and CbWaistPt stay unchanged when
            ' there are no back darts.
            If udtShell.NumBWaistDarts > 0 Then
                BDart = BDart + (BWaistLen - BWaist) / udtShell.NumBWaistDarts
            End If
        End If
        ' The mid-hip points are re-placed at a full quarter-hip distance from the side hip, and
        ' the mid-crotch points are then derived from them.
        Call Locate(FSideHip, FMidHip, FHip, FMidHip)
        Call Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
        Call Locate(BSideHip, BMidHip, BHip, BMidHip)
        Call Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
        
        ' The same user width and height offsets go on both the mid-hip and mid-crotch points, so
        ' they shift together.
        FMidHip.X = FMidHip.X + (udtShell.FCrotchWidth)
        FMidHip.Y = FMidHip.Y + (udtShell.FCrotchHeight)
        BMidHip.X = BMidHip.X + (udtShell.BCrotchWidth)
        BMidHip.Y = BMidHip.Y + (udtShell.BCrotchHeight)
        FMidCrotch.X = FMidCrotch.X + (udtShell.FCrotchWidth)
        FMidCrotch.Y = FMidCrotch.Y + (udtShell.FCrotchHeight)
        BMidCrotch.X = BMidCrotch.X + (udtShell.BCrotchWidth)
        BMidCrotch.Y = BMidCrotch.Y + (udtShell.BCrotchHeight)
    End Sub
    
    ''' <summary>
    ''' Returns the front waist length with the dart intakes left out, summing segments between dart
    ''' legs. Dart 1 sits FDartPosition from centre front. Dart 2 is centred a third of the way
    ''' along the line to the side waist, and dart 3 a third of the way back from the side. A dart
    ''' count outside 0 to 3 returns 0.
    ''' </summary>
    Friend Function ShellCalcFrontWaistLength(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FDart As Double) As Double
        Dim FWaistLen As Double
        Dim WaistPtA As Point2d
        Dim WaistPtB As Point2d
        Dim WaistPtC As Point2d
        Dim WaistPtD As Point2d
        Dim WaistPtE As Point2d
        Dim WaistPtF As Point2d
        Dim WaistPtC1 As Point2d
        Dim WaistPtC2 As Point2d
        Dim FMidCrotch As Point2d
        
        ' This local end point of the first dart hides the shared FMidCrotch. For example, CF X
        ' -1, position 3 and dart 1 give X -5.
        FMidCrotch.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
        FMidCrotch.Y = CfWaistPt.Y
        ' LegLength is shared, so each call overwrites whatever value a caller left there.
        LegLength = LINELENGTH(FMidCrotch, FSideWaist) / 3
        Select Case udtShell.NumFWaistDarts
            Case 0
                FWaistLen = LINELENGTH(CfWaistPt, FSideWaist)
            Case 1
                WaistPtB.X = CfWaistPt.X - udtShell.FDartPosition
                WaistPtB.Y = CfWaistPt.Y
                WaistPtC.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
                WaistPtC.Y = CfWaistPt.Y
                WaistLen1 = LINELENGTH(CfWaistPt, WaistPtB)
                WaistLen2 = LINELENGTH(WaistPtC, FSideWaist)
                FWaistLen = WaistLen1 + WaistLen2
            Case 2
                WaistPtB.X = CfWaistPt.X - udtShell.FDartPosition
                WaistPtB.Y = CfWaistPt.Y
                WaistPtC.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
                WaistPtC.Y = CfWaistPt.Y
                Call Locate(FMidCrotch, FSideWaist, LegLength, WaistPtD)
                Call Locate(WaistPtD, FMidCrotch, FDart / 2, WaistPtA)
                Call Locate(WaistPtD, FMidCrotch, -(FDart / 2), WaistPtE)
                WaistLen1 = LINELENGTH(CfWaistPt, WaistPtB)
                WaistLen2 = LINELENGTH(WaistPtC, WaistPtA)
                WaistLen3 = LINELENGTH(WaistPtE, FSideWaist)
                FWaistLen = WaistLen1 + WaistLen2 + WaistLen3
            Case 3
                WaistPtB.X = CfWaistPt.X - udtShell.FDartPosition
                WaistPtB.Y = CfWaistPt.Y
                WaistPtC.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
                WaistPtC.Y = CfWaistPt.Y
                Call Locate(FMidCrotch, FSideWaist, LegLength, WaistPtD)
                Call Locate(WaistPtD, FMidCrotch, FDart / 2, WaistPtA)
                Call Locate(WaistPtD, FMidCrotch, -(FDart / 2), WaistPtE)
                Call Locate(FSideWaist, FMidCrotch, LegLength, WaistPtF)
                Call Locate(WaistPtF, FMidCrotch, FDart / 2, WaistPtC1)
                Call Locate(WaistPtF, FMidCrotch, -(FDart / 2), WaistPtC2)
                WaistLen1 = LINELENGTH(CfWaistPt, WaistPtB)
                WaistLen2 = LINELENGTH(WaistPtC, WaistPtA)
                WaistLen3 = LINELENGTH(WaistPtE, WaistPtC1)
                WaistLen4 = LINELENGTH(WaistPtC2, FSideWaist)
                FWaistLen = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
        End Select
        Return FWaistLen
    End Function
    
    ''' <summary>
    ''' Mirrors the front calculation, but X grows from centre back toward the side. With no back
    ''' darts it returns 0, unlike the front; GetPantSloperDimensions uses the back result only when
    ''' NumBWaistDarts is above 0.
    ''' </summary>
    Friend Function ShellCalcBackWaistLength(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BDart As Double) As Double
        Dim BWaistLen As Double
        Dim WaistPtA As Point2d
        Dim WaistPtB As Point2d
        Dim WaistPtC As Point2d
        Dim WaistPtD As Point2d
        Dim WaistPtE As Point2d
        Dim WaistPtF As Point2d
        Dim WaistPtB1 As Point2d
        Dim WaistPtB2 As Point2d
        Dim BMidCrotch As Point2d
        Dim DartLen1 As Double
        Dim DartLen2 As Double
        Dim TmpPt As Point2d
        
        BMidCrotch.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        BMidCrotch.Y = CbWaistPt.Y
        LegLength = LINELENGTH(BMidCrotch, BSideWaist) / 3
        Select Case udtShell.NumBWaistDarts
            Case 0
            Case 1
                WaistPtC.X = CbWaistPt.X + udtShell.BDartPosition
                WaistPtC.Y = CbWaistPt.Y
                WaistPtB.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
                WaistPtB.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, WaistPtC)
                WaistLen2 = LINELENGTH(WaistPtB, BSideWaist)
                BWaistLen = WaistLen1 + WaistLen2
            Case 2
                Call Locate(BMidCrotch, BSideWaist, LegLength, WaistPtD)
                ' The legs of the second dart straddle D by half of BDart each. TmpPt is the apex,
                ' LBDartLength below the centre-back waist height at D's X.
                Call Locate(WaistPtD, BMidCrotch, -(BDart / 2), WaistPtA)
                Call Locate(WaistPtD, BMidCrotch, (BDart / 2), WaistPtE)
                TmpPt.X = WaistPtD.X
                TmpPt.Y = CbWaistPt.Y - (udtShell.LBDartLength)
                DartLen1 = LINELENGTH(WaistPtA, TmpPt)
                DartLen2 = LINELENGTH(WaistPtE, TmpPt)
                ' DartLen1 becomes the E-leg length minus the A-leg length, and A is moved by the
                ' negative of that along its line to the apex.
                DartLen1 = DartLen2 - DartLen1
                Call Locate(WaistPtA, TmpPt, -DartLen1, WaistPtA)
                WaistPtC.X = CbWaistPt.X + (udtShell.BDartPosition)
                WaistPtC.Y = CbWaistPt.Y
                WaistPtB.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart))
                WaistPtB.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, WaistPtC)
                WaistLen2 = LINELENGTH(WaistPtB, WaistPtE)
                WaistLen3 = LINELENGTH(WaistPtA, BSideWaist)
                BWaistLen = WaistLen1 + WaistLen2 + WaistLen3
            Case 3
                Call Locate(BMidCrotch, BSideWaist, LegLength, WaistPtD)
                Call Locate(WaistPtD, BMidCrotch, -(BDart / 2), WaistPtA)
                Call Locate(WaistPtD, BMidCrotch, (BDart / 2), WaistPtE)
                TmpPt.X = WaistPtD.X
                TmpPt.Y = CbWaistPt.Y - (udtShell.LBDartLength)
                DartLen1 = LINELENGTH(WaistPtA, TmpPt)
                DartLen2 = LINELENGTH(WaistPtE, TmpPt)
                DartLen1 = DartLen2 - DartLen1
                Call Locate(WaistPtA, TmpPt, -DartLen1, WaistPtA)
                ' The third dart is centred a third of the way from the side waist, with legs B2
                ' and B1 half of BDart either side along the line to the side.
                Call Locate(BSideWaist, BMidCrotch, LegLength, WaistPtF)
                Call Locate(WaistPtF, BSideWaist, -(BDart / 2), WaistPtB2)
                Call Locate(WaistPtF, BSideWaist, BDart / 2, WaistPtB1)
                WaistPtC.X = CbWaistPt.X + (udtShell.BDartPosition)
                WaistPtC.Y = CbWaistPt.Y
                WaistPtB.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart))
                WaistPtB.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, WaistPtC)
                WaistLen2 = LINELENGTH(WaistPtB, WaistPtE)
                WaistLen3 = LINELENGTH(WaistPtA, WaistPtB2)
                WaistLen4 = LINELENGTH(WaistPtB1, BSideWaist)
                BWaistLen = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
        End Select
        Return BWaistLen
    End Function
    
    ''' <summary>
    ''' Splits the half-body hip-minus-waist difference among the front, back and side darts. Front
    ''' and back amounts are divided by the dart count plus one and the side amount by 2, all
    ''' rounded to 3 places. If the waist exceeds the hip, every amount comes out negative.
    ''' </summary>
    Friend Sub CalcSloperPantDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        Dim TotalDart As Double
        Dim RatioF As Double
        Dim RatioB As Double
        Dim RatioS As Double
        Select Case giGarmentType
            Case 5
                ' Type 5 uses the true waist. Other types use LowWaist, which
                ' GetPantSloperDimensions defaults before calling here.
                TotalDart = (udtMeas.HipCir + (udtShell.HipEase)) / 2 - (udtMeas.WaistCir + (udtShell.WaistEase)) / 2
            Case Else
                TotalDart = (udtMeas.HipCir + (udtShell.HipEase)) / 2 - (udtShell.LowWaist + (udtShell.WaistEase)) / 2
        End Select
        
        ' Example: hip 38+2 and waist 28+1 give TotalDart 5.5. With SsMove 0 and one front dart,
        ' FDart is 1.65 / 2 = 0.825 and SDart is 2.2 / 2 = 1.1.
        If udtShell.SsMove = 0 Then
            RatioF = 0.3
            RatioB = 0.3
            RatioS = 0.4
        Else
            ' A negative SsMove gives the front the larger share (0.4 against 0.2), and a positive
            ' one gives it to the back. The side stays at 0.4 in every case.
            If udtShell.SsMove < 0 Then
                RatioF = 0.4
                RatioB = 0.2
                RatioS = 0.4
            Else
                If udtShell.SsMove > 0 Then
                    RatioF = 0.2
                    RatioB = 0.4
                    RatioS = 0.4
                End If
            End If
        End If
        
        FDart = Math.Round(TotalDart * RatioF / (udtShell.NumFWaistDarts + 1), 3)
        BDart = Math.Round(TotalDart * RatioB / (udtShell.NumBWaistDarts + 1), 3)
        SDart = Math.Round(TotalDart * RatioS / 2, 3)
    End Sub
    
    ''' <summary>
    ''' Builds the back shoulder dart from the difference between the back and front shoulder
    ''' lengths. Both branches set gbBackShoulderDart, so the dart is always built, with a width of
    ''' at least 0.25.
    ''' </summary>
    Friend Sub SloperBackShoulderDarts()
        
        MidShlth = LocateMid1(SloperBNeckPt, SloperBShoulderPt)
        BShLth = LINELENGTH(SloperBNeckPt, SloperBShoulderPt)
        gdBShldDiff = BShLth - SloperFShLth
        If gdBShldDiff >= 0.25 Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If
        If gbBackShoulderDart Then
            ' The apex lies 3 from the shoulder midpoint toward the point (-gdBodyWidth, 0). The
            ' legs start half the difference either side of the midpoint, and the right leg is
            ' then set to the left leg's length.
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            Call Locate(MidShlth, dpP0, 3, SloperBShoulderDtPt)
            Call Locate(MidShlth, SloperBNeckPt, gdBShldDiff / 2, SloperLeftDt)
            LegLength = LINELENGTH(SloperLeftDt, SloperBShoulderDtPt)
            Call Locate(MidShlth, SloperBShoulderPt, gdBShldDiff / 2, SloperRightDt)
            Call Locate(SloperBShoulderDtPt, SloperRightDt, LegLength, SloperRightDt)
            dAngle = CalcAngle(SloperBShoulderDtPt, SloperRightDt, SloperLeftDt)
            LegLength = LINELENGTH(SloperBShoulderDtPt, SloperBShoulderPt)
            ' The shoulder point is turned about the apex by the dart angle to give NewBShldArm.
            ' The left leg end becomes where the neck-to-new-arm line meets the left leg, and the
            ' right leg is set again to match its length.
            Call LinePt(SloperBShoulderDtPt, SloperBShoulderPt, LegLength, dAngle, NewBShldArm)
            Call FindInt(SloperBNeckPt, NewBShldArm, SloperLeftDt, SloperBShoulderDtPt, SloperLeftDt)
            LegLength = LINELENGTH(SloperBShoulderDtPt, SloperLeftDt)
            Call Locate(SloperBShoulderDtPt, SloperRightDt, LegLength, SloperRightDt)
        End If
    End Sub
    
    ''' <summary>
    ''' Derives the front widths and the bust point, and draws a side bust dart whose top meets the
    ''' side seam level with the bust point. It turns that dart by half the waist dart angle and
    ''' adjusts it for BustAdj and DartOverride. The dart is turned away from the waist when the
    ''' side seam below it would be under 2.5, and the dart tip is placed UFDartLength from the
    ''' apex.
    ''' </summary>
    Friend Sub CalcSloperSheathSideBustDart(ByRef DartPoint As Point2d, ByRef SideTop As Point2d, ByRef SideBottom As Point2d, ByRef FSideWaist As Point2d, ByRef FArmDepth As Point2d, ByRef SideDartCenter As Point2d, ByRef SideDartPt As Point2d)
        
        Dim SacreeDart As Double
        
        Dim sAngle As Double
        
        Dim Tmp As Double
        
        Dim FChestPt As Point2d
        
        Dim WaistTmpPt As Point2d
        
        Call SloperBustCupAdjustment(BustAdj)
        ' The gap between the front quarter chest and the underbust-based quarter is added to the
        ' front chest, and a negative gap counts as 0. For example, chest 36, ease 2 and underbust
        ' 30 give 9.5 - 9 = 0.5, so FChest becomes 10 before SideArmPoint.
        BChest = (udtMeas.UnderBust + 4 + (udtShell.ChestEase)) / 4
        ChestDiff = ((udtMeas.ChestCir + (udtShell.ChestEase)) / 4) - BChest
        If ChestDiff < 0 Then
            ChestDiff = 0
        End If
        FChest = ((udtMeas.ChestCir + (udtShell.ChestEase)) / 4) + ChestDiff
        FChest = FChest + (udtShell.SideArmPoint)
        
        Dim FWaist As Double = (udtMeas.WaistCir + (udtShell.WaistEase)) / 4
        BWaist = (udtMeas.WaistCir + (udtShell.WaistEase)) / 4
        FHip = (udtMeas.HipCir + (udtShell.HipEase)) / 4 + (udtShell.SideHipPoint)
        BHip = (udtMeas.HipCir + (udtShell.HipEase)) / 4
        FSw = SloperFWidth / 2
        Chest = FSw - 0.25 + (udtShell.FChestWidth)
        Depth = SloperCf / 3 * 2
        Dim CbDepth As Double = Depth + 1 - (udtMeas.Cb / 2)
        DartPoint.X = -udtShell.BustPoint
        DartPoint.Y = SloperCf + 2.75 - udtShell.BustDepth + BustAdj
        Cwd = CWDart((udtMeas.WaistCir + (udtShell.WaistEase)))
        BWDart = GetBackDartWidth(BWaist, BHip)
        ' Computed as a positive offset from the back width, then negated further down to sit on
        ' the front side.
        FSideWaist.X = gdBodyWidth - BWaist - BWDart
        FSideWaist.Y = CbDepth - 0.375
        FChestPt.X = -Chest
        FChestPt.Y = (SloperCf - Depth) / 2 + Depth + (udtShell.FChestLevel) - (udtShell.ArmDrop) + BustAdj * 2
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth
        FSideWaist.X = -FSideWaist.X
        FSideWaist.Y = FSideWaist.Y
        
        ' Tmp receives the waist dart angle and is halved. It then turns SideBottom, WaistLeftDart
        ' and FSideWaist about the bust point.
        Call CalcWaistDartAngle(WaistLeftDart, WaistRightDart, Tmp)
        Tmp = Tmp / 2
        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y
        Call LocatePtArc(WaistLeftDart, dpP1, FSideWaist, FWaist - Cwd, FSideWaist)
        
        ' dpP1 shares the bust point's Y, so SideTop is where the armhole-depth-to-side-waist line
        ' crosses the horizontal through the bust point.
        dpP1.X = DartPoint.X - 1
        dpP1.Y = DartPoint.Y
        Call FindInt(FArmDepth, FSideWaist, DartPoint, dpP1, SideTop)
        DartLength = LINELENGTH(DartPoint, SideTop)
        
        Call LinePt(DartPoint, SideTop, DartLength, Tmp, SideBottom)
        LegLength = LINELENGTH(WaistLeftDart, DartPoint)
        Call LinePt(DartPoint, WaistLeftDart, LegLength, Tmp, WaistLeftDart)
        LegLength = LINELENGTH(FSideWaist, DartPoint)
        Call LinePt(DartPoint, FSideWaist, LegLength, Tmp, FSideWaist)
        
        ' BustAdj raises the dart top by twice its value and lengthens both legs by half of it.
        SideTop.Y = SideTop.Y + (BustAdj * 2)
        Call Locate(DartPoint, SideTop, DartLength + (BustAdj / 2), SideTop)
        Call Locate(DartPoint, SideBottom, DartLength + (BustAdj / 2), SideBottom)
        ' The rotated side waist only supplies this Y offset. It is then reset to 0.75 inside the
        ' hip at height 0.
        SideBottom.Y = SideBottom.Y - FSideWaist.Y
        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = 0
        dAngle = CalcAngle(DartPoint, SideTop, SideBottom)
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y + (BustAdj * 2)
        LegLength = LINELENGTH(dpP0, DartPoint)
        ' The arm-depth point, raised by BustAdj, is turned by the dart angle to P0. SideBottom
        ' then becomes where its leg meets the line from P0 to the side waist.
        Call LinePt(DartPoint, dpP0, LegLength, dAngle, P0)
        Call FindInt(DartPoint, SideBottom, P0, FSideWaist, SideBottom)
        ' DartOverride is doubled, converted to an angle against the chest point, and used to turn
        ' the top leg. The same SacreeDart turn is applied to FArmDepth at the end, and both uses
        ' are under the same non-zero test.
        If udtShell.DartOverride <> 0 Then
            SacreeDart = INCHtoRAD(DartPoint, FChestPt, udtShell.DartOverride * 2)
            LegLength = LINELENGTH(DartPoint, SideTop)
            Call LinePt(DartPoint, SideTop, LegLength, -SacreeDart, SideTop)
        End If
        ' Makes the top leg the same length as the bottom leg, so the dart legs match before the
        ' side-length check.
        LegLength = LINELENGTH(DartPoint, SideBottom)
        Call Locate(DartPoint, SideTop, LegLength, SideTop)
        SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
        ' Both legs are turned by the same -sAngle/4, which moves the whole dart while keeping its
        ' width.
        If SideBottomLength < 2.5 Then
            sAngle = CalcAngle(DartPoint, SideTop, SideBottom)
            LegLength = LINELENGTH(DartPoint, SideTop)
            Call LinePt(DartPoint, SideTop, LegLength, -(sAngle / 4), SideTop)
            LegLength = LINELENGTH(DartPoint, SideBottom)
            Call LinePt(DartPoint, SideBottom, LegLength, -(sAngle / 4), SideBottom)
        End If
        ' The midpoint is replaced by the crossing of apex-to-midpoint with a line from
        ' SideBottom, which is turned by pi minus the angle at SideBottom. The dart tip is then
        ' UFDartLength from the apex along that line.
        SideDartCenter = LocateMid1(SideTop, SideBottom)
        dAngle = CalcAngle(SideBottom, DartPoint, FSideWaist)
        LegLength = LINELENGTH(DartPoint, SideBottom)
        Call LinePt(SideBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, WaistTmpPt)
        Call FindInt(DartPoint, SideDartCenter, SideBottom, WaistTmpPt, SideDartCenter)
        Call Locate(DartPoint, SideDartCenter, udtShell.UFDartLength, SideDartPt)
        Call Locate(FArmDepth, SideTop, udtShell.ArmDrop, FArmDepth)
        
        If udtShell.DartOverride <> 0 Then
            LegLength = LINELENGTH(DartPoint, FArmDepth)
            Call LinePt(DartPoint, FArmDepth, LegLength, -SacreeDart, FArmDepth)
        End If
    End Sub

#End Region
    
End Module
