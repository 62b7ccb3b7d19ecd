' modPantLengths routines of modPantLengths.vb that 004 also compile (linked).

Partial Module modPantLengths

    ''' <summary>
    ''' Draws the front leg's side seam and inseam for the chosen PantLegStyle on the caller's
    ''' current layer. Flared, Peg Top and Straight switch to stitching layer 109 partway through
    ''' and leave it set on return. Peg Top rewrites Ss and Inseam through ByRef, so the caller gets
    ''' the moved hem corners; the other styles leave the arguments unchanged.
    ''' </summary>
    Friend Sub DrawChevronPantsFrontSSInseam(ByRef FSideHip As modStructures.Point2d, _
                                   ByRef FSideWaist As modStructures.Point2d, _
                                   ByRef FCrotchExt As Double, _
                                   ByRef FCrotchPt As modStructures.Point2d, _
                                   ByRef FGrain As Double, _
                                   ByRef FHem As Double, _
                                   ByRef Ss As modStructures.Point2d, _
                                   ByRef Inseam As modStructures.Point2d)
        ' The knee line lies KneeDepth below the side waist, raised by SsDrop. For example, waist
        ' Y 0, KneeDepth 23 and SsDrop 0.5 give Y -22.5.
        Dim KneeLine As Double = (FSideWaist.Y - udtSetting.KneeDepth) + udtSetting.SsDrop
        Dim ChevronPt As modStructures.Point2d
        Dim KneeSS As modStructures.Point2d
        ' The two knee points straddle the grain line by half the hem plus KneeCir, with the
        ' side-seam point on the smaller X. For example, FSideHip.X -10, FGrain 5, FHem 8 and
        ' KneeCir 1 give KneeSS.X -10 and KneeIns.X 0, so the knee width is FHem + 2 * KneeCir.
        KneeSS.X = (FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir)
        KneeSS.Y = KneeLine
        Dim KneeIns As modStructures.Point2d
        KneeIns.X = (FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir)
        KneeIns.Y = KneeLine
        ' Knee shaping applies only when the finished length reaches past the knee measured from
        ' the crotch. Shorter legs take the Else branch. A PantLegStyle outside 1 to 5 matches no
        ' case, so nothing is drawn here.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Select Case udtStyle.PantLegStyle
                Case 2 ' Tapered
                    ' Each style starts the side seam 1 + HipShape below the side hip point.
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    ' This crotch curve uses FCrotchExt as an X coordinate. It bends through a
                    ' point 0.5 short of it and ends 0.75 short, FCrotchExt below the crotch. For
                    ' example, FCrotchExt 2 and crotch Y -9 end at (1.25, -11). The inseam then
                    ' runs straight to the hem.
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Case 1 'Flared
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    ' Flared keeps a straight side seam to the knee. The inseam arcs from the
                    ' crotch through a point 0.25 above the knee inseam point.
                    Call modFunctionCalls.AddLineBP(dpP0, KneeSS)
                    dpP1.X = KneeIns.X
                    dpP1.Y = KneeIns.Y + 0.25
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, KneeIns)
                    ' The chevron tip is the midpoint of the knee line dropped by 4. The V is
                    ' drawn twice: once on the current layer and again on the stitching layer.
                    Call modCalculations.LocateMid(KneeSS, KneeIns, ChevronPt)
                    ChevronPt.Y -= 4
                    Call modFunctionCalls.AddLineBP(KneeSS, ChevronPt)
                    Call modFunctionCalls.AddLineBP(KneeIns, ChevronPt)
                    gActiveCAD.SetLayer(-1, 109)  'Stitching
                    gActiveCAD.SetColor(-1, colLSFront)
                    Call modFunctionCalls.AddLineBP(KneeSS, ChevronPt)
                    Call modFunctionCalls.AddLineBP(KneeIns, ChevronPt)
                    ' The lower leg lines from knee to hem exist only on the stitching layer.
                    Call modFunctionCalls.AddLineBP(KneeSS, Ss)
                    Call modFunctionCalls.AddLineBP(KneeIns, Inseam)
                Case 3 ' Peg Top
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, KneeSS)
                    ' This is the knee inseam point raised by 0.25, written out in full.
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, KneeIns)
                    Call modCalculations.LocateMid(KneeSS, KneeIns, ChevronPt)
                    ChevronPt.Y -= 4
                    Call modFunctionCalls.AddLineBP(KneeSS, ChevronPt)
                    Call modFunctionCalls.AddLineBP(KneeIns, ChevronPt)
                    gActiveCAD.SetLayer(-1, 109)  'Stitching
                    gActiveCAD.SetColor(-1, colLSFront)
                    Call modFunctionCalls.AddLineBP(KneeSS, ChevronPt)
                    Call modFunctionCalls.AddLineBP(KneeIns, ChevronPt)
                    ' Turns the hem corners about the knee points by the angle INCHtoRAD gives for
                    ' half of PantFlare, keeping each leg length. The two signs are opposite, so
                    ' the seams turn in mirror directions. The new Ss and Inseam are written back
                    ' to the caller.
                    dAngle = modCalculations.INCHtoRAD(Ss, KneeSS, (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(Ss, KneeSS)
                    Call modCalculations.LinePt(KneeSS, Ss, LegLength, -dAngle, Ss)
                    Call modFunctionCalls.AddLineBP(KneeSS, Ss)
                    dAngle = modCalculations.INCHtoRAD(Inseam, _
                                                       KneeIns, _
                                                       (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(Inseam, KneeIns)
                    Call modCalculations.LinePt(KneeIns, Inseam, LegLength, dAngle, Inseam)
                    Call modFunctionCalls.AddLineBP(Inseam, KneeIns)
                Case 4 ' Balloon
                    ' Balloon draws the same outline as Tapered on the front.
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Case 5 ' Straight
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, KneeSS)
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, KneeIns)
                    Call modCalculations.LocateMid(KneeSS, KneeIns, ChevronPt)
                    ChevronPt.Y -= 4
                    Call modFunctionCalls.AddLineBP(KneeSS, ChevronPt)
                    Call modFunctionCalls.AddLineBP(KneeIns, ChevronPt)
                    gActiveCAD.SetLayer(-1, 109)  'Stitching
                    gActiveCAD.SetColor(-1, colLSFront)
                    Call modFunctionCalls.AddLineBP(KneeSS, ChevronPt)
                    Call modFunctionCalls.AddLineBP(KneeIns, ChevronPt)
                    ' Straight draws the lower leg as arcs whose middle point sits 0.25 above each
                    ' hem corner, rather than as straight lines.
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    Call modFunctionCalls.AddArcBP(KneeSS, dpP1, Ss)
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    Call modFunctionCalls.AddArcBP(KneeIns, dpP1, Inseam)
            End Select
        Else
            ' A leg ending above the knee gets a straight side seam. The inseam is one arc from
            ' (FCrotchExt, crotch Y) through a point 0.25 above the inseam hem.
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            Call modFunctionCalls.AddLineBP(dpP0, Ss)
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, Inseam)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the front routine for the back leg. The grain is subtracted and the signs of the
    ''' half-hem offsets swap, so the side seam lies on the larger X. Stitching goes to layer 113 in
    ''' colLSBack.
    ''' </summary>
    Friend Sub DrawChevronPantsBackSSInseam(ByRef BSideHip As modStructures.Point2d, _
                                            ByRef BSideWaist As modStructures.Point2d, _
                                            ByRef BCrotchExt As Double, _
                                            ByRef BCrotchPt As modStructures.Point2d, _
                                            ByRef BGrain As Double, _
                                            ByRef BHem As Double, _
                                            ByRef Ss As modStructures.Point2d, _
                                            ByRef Inseam As modStructures.Point2d)
        Dim KneeLine As Double = (BSideWaist.Y - udtSetting.KneeDepth) + udtSetting.SsDrop
        Dim KneeSS As modStructures.Point2d
        ' For example, BSideHip.X -30, BGrain 5, BHem 8 and KneeCir 1 give KneeSS.X -30 and
        ' KneeIns.X -40.
        KneeSS.X = (BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir)
        KneeSS.Y = KneeLine
        Dim KneeIns As modStructures.Point2d
        KneeIns.X = (BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir)
        KneeIns.Y = KneeLine
        Dim ChevronPt As modStructures.Point2d
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Select Case udtStyle.PantLegStyle
                Case 2 ' Tapered
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)

                    ' The back tapered leg has no crotch curve: the inseam goes straight from the
                    ' hem to the crotch point.
                    Call modFunctionCalls.AddLineBP(Inseam, BCrotchPt)

                Case 1 'Flared
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, KneeSS)
                    dpP1.X = KneeIns.X
                    dpP1.Y = KneeIns.Y + 0.25
                    ' The back arcs run from the knee up to the crotch point, the reverse of the
                    ' front's order.
                    Call modFunctionCalls.AddArcBP(KneeIns, dpP1, BCrotchPt)
                    Call modCalculations.LocateMid(KneeSS, KneeIns, ChevronPt)
                    ChevronPt.Y -= 4
                    Call modFunctionCalls.AddLineBP(KneeSS, ChevronPt)
                    Call modFunctionCalls.AddLineBP(KneeIns, ChevronPt)
                    gActiveCAD.SetLayer(-1, 113)  'Stitching
                    gActiveCAD.SetColor(-1, colLSBack)
                    Call modFunctionCalls.AddLineBP(KneeSS, ChevronPt)
                    Call modFunctionCalls.AddLineBP(KneeIns, ChevronPt)
                    Call modFunctionCalls.AddLineBP(KneeSS, Ss)
                    Call modFunctionCalls.AddLineBP(Inseam, KneeIns)
                Case 3 ' Peg Top
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, KneeSS)
                    dpP1.X = KneeIns.X
                    dpP1.Y = KneeIns.Y + 0.25
                    Call modFunctionCalls.AddArcBP(BCrotchPt, dpP1, KneeIns)
                    Call modCalculations.LocateMid(KneeSS, KneeIns, ChevronPt)
                    ChevronPt.Y -= 4
                    Call modFunctionCalls.AddLineBP(KneeSS, ChevronPt)
                    Call modFunctionCalls.AddLineBP(KneeIns, ChevronPt)
                    gActiveCAD.SetLayer(-1, 113)  'Stitching
                    gActiveCAD.SetColor(-1, colLSBack)
                    Call modFunctionCalls.AddLineBP(KneeSS, ChevronPt)
                    Call modFunctionCalls.AddLineBP(KneeIns, ChevronPt)
                    ' The argument order and angle signs are the reverse of the front Peg Top: Ss
                    ' turns by +dAngle and Inseam by -dAngle. The results are again written back
                    ' through ByRef.
                    dAngle = modCalculations.INCHtoRAD(KneeSS, Ss, _
                                                   (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(KneeSS, Ss)
                    Call modCalculations.LinePt(KneeSS, Ss, _
                                            LegLength, dAngle, Ss)
                    Call modFunctionCalls.AddLineBP(KneeSS, Ss)
                    dAngle = modCalculations.INCHtoRAD(KneeIns, Inseam, _
                                                  (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(KneeIns, Inseam)
                    Call modCalculations.LinePt(KneeIns, Inseam, _
                                            LegLength, -dAngle, Inseam)
                    Call modFunctionCalls.AddLineBP(KneeIns, Inseam)
                Case 4 ' Balloon
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    ' The balloon knee point sits at X = -(gdBodyWidth + BCrotchExt - 1). For
                    ' example, gdBodyWidth 30 and BCrotchExt 3 give -32. The arc from the crotch
                    ' bows 0.25 above that point, and the inseam then runs straight from the hem
                    ' to it.
                    dpP1.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddArcBP(BCrotchPt, dpP1, dpP2)
                    Call modFunctionCalls.AddLineBP(Inseam, dpP2)
                Case 5 ' Straight
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, KneeSS)
                    dpP1.X = KneeIns.X
                    dpP1.Y = KneeIns.Y + 0.25
                    Call modFunctionCalls.AddArcBP(KneeIns, dpP1, BCrotchPt)
                    Call modCalculations.LocateMid(KneeSS, KneeIns, ChevronPt)
                    ChevronPt.Y -= 4
                    Call modFunctionCalls.AddLineBP(KneeSS, ChevronPt)
                    Call modFunctionCalls.AddLineBP(KneeIns, ChevronPt)
                    gActiveCAD.SetLayer(-1, 113)  'Stitching
                    gActiveCAD.SetColor(-1, colLSBack)
                    Call modFunctionCalls.AddLineBP(KneeSS, ChevronPt)
                    Call modFunctionCalls.AddLineBP(KneeIns, ChevronPt)
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    Call modFunctionCalls.AddArcBP(KneeSS, dpP1, Ss)
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    Call modFunctionCalls.AddArcBP(KneeIns, dpP1, Inseam)
            End Select
        Else
            dpP0.X = BSideHip.X
            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
            Call modFunctionCalls.AddLineBP(dpP0, Ss)
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            ' The short back inseam arcs straight from the hem to the crotch point, without the
            ' front's FCrotchExt start.
            Call modFunctionCalls.AddArcBP(Inseam, dpP1, BCrotchPt)
        End If
        ' Runs for every branch and sums the front and back hemline globals as they stand; neither
        ' is computed in this routine.
        gdRuffleLength = gdFHemline + gdBHemline
    End Sub

End Module
