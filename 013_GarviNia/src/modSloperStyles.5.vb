Imports CADEngineCameo.NET


Partial Module modSloperStyles


    Friend Sub DrawSloperThreeFrontSkirtDarts()
        '************************************************************************************************
        '*  Purpose:    This code is for 3 Front Waist darts and a CF point at 0,0
        '************************************************************************************************

        Select Case giGarmentType
            ' Types 8 and 18 use the skirt dimensions, which include LowWaist, SsMove and drops.
            ' All other types use the dress dimensions.
            Case 8, 18
                Call GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                Call GetDressSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        '************************************************************************************************************
        '*  This section draws the dart information to the workdrawing and folds the dart points
        '************************************************************************************************************

        ' Draw Darts
        CenterWaist.x = -(FCwd + FDart)
        CenterWaist.y = CfWaistPt.y

        ' calculates the dart rotations.
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3

        Call Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        ' The positive and negative half widths put the two legs on opposite sides of MidDart2,
        ' with the R leg on the larger-x side.
        Call Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
        Call Locate(MidDart2, CenterWaist, -FDart / 2, LDart2)
        ' The point found here is only the second input to LinePt on the next line, which writes
        ' its result back into DartPt2. The final dart 2 point therefore depends on gdRAngle.
        Call Locate(MidDart2, CenterWaist, udtShell.LFDartLength, DartPt2)
        Call LinePt(MidDart2, DartPt2, udtShell.LFDartLength, -gdRAngle, DartPt2)

        Call Locate(FSideWaist, CenterWaist, LegLength, MidDart3)
        Call Locate(MidDart3, CenterWaist, FDart / 2, RDart3)
        Call Locate(MidDart3, CenterWaist, -FDart / 2, LDart3)
        ' As for dart 2, this point only feeds LinePt below, which overwrites DartPt3.
        Call Locate(MidDart3, CenterWaist, udtShell.LFDartLength, DartPt3)
        Call LinePt(MidDart3, DartPt3, udtShell.LFDartLength, -gdRAngle, DartPt3)

        ' Dart 1 is vertical. With FCwd 3 and FDart 1, its legs fall at x = -3 and -4 and its
        ' point at x = -3.5.
        DartPt1.x = -(FCwd + FDart / 2)
        DartPt1.y = CfWaistPt.y - udtShell.LFDartLength
        RDart1.x = -FCwd
        RDart1.y = CfWaistPt.y
        LDart1.x = -(FCwd + FDart)
        LDart1.y = CfWaistPt.y

        '************************************************************************************************************
        '*                 LINES USED TO DRAW SLOPER
        '* CFWaistPt FSideWaist                           !<- outline of sloper
        '* CfWaistPt RDart1                               ! dart info
        '* RDart1    Dart1Pt1
        '* Dart1Pt1 Ldart1
        '* LDart1    RDart2
        '* RDart2    Dart2Pt2
        '* LDart2    Dart2Pt2
        '* LDart2    RDart3
        '* RDart3    Dart3Pt3
        '* LDart3   Dart3Pt3
        '* LDart3   FSideWaist                             ! end 'outline of sloper
        '************************************************************************************************************

        '* outline of sloper
        AddLineBP(CfWaistPt, RDart1)
        ' Last must run straight after the AddLineBP it refers to, or the tag lands on another
        ' entity. Only the CF waist segment gets XData slot 5 set to 1.
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal = True Then gActiveCAD.SetXData(LastEntity, 5, NtData)
        AddLineBP(RDart1, DartPt1)                      '* dart info
        AddLineBP(DartPt1, LDart1)
        AddLineBP(LDart1, RDart2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(LDart2, RDart3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(LDart3, FSideWaist)                   '* end 'outline of sloper
    End Sub

    Friend Sub DrawSloperBackSkirtOneDart()
        '************************************************************************************************************
        '*  This draws 1 dart in the back waist to equal the darts in the front waist
        '************************************************************************************************************

        Select Case giGarmentType
            Case 8, 18
                Call GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                Call GetDressSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        '************************************************************************************************************
        '*  Code that does the calculations to get the dart position
        '************************************************************************************************************

        LDart1.x = CbWaistPt.x + BCwd
        LDart1.y = CbWaistPt.y

        DartPt1.x = CbWaistPt.x + (udtShell.BDartPosition + BDart / 2)
        DartPt1.y = CbWaistPt.y - udtShell.LBDartLength
        RDart1.x = CbWaistPt.x + (udtShell.BDartPosition + BDart)
        RDart1.y = CbWaistPt.y

        '************************************************************************************************************
        '* This code makes the lines for the back skirt
        '************************************************************************************************************

        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)

        '* defines location of CC text
        dpP0.x = RDart1.x + 0.25
        dpP0.y = RDart1.y - 0.01

        AddLineBP(RDart1, BSideWaist)
    End Sub

    Friend Sub DrawSloperBackSkirtTwoDarts()
        '************************************************************************************************************
        '*  Draws a tailor darted back.  Dart is placed in from CB BDartPosition inches.
        '************************************************************************************************************

        Select Case giGarmentType
            Case 8, 18
                Call GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                Call GetDressSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        '*  Code that does the calculations to get the dart position
        CenterWaist.x = CbWaistPt.x + (udtShell.BDartPosition + BDart)
        CenterWaist.y = CbWaistPt.y

        '* calculates the dart rotations.
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3

        Call Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        ' The signs are the reverse of the front because the back runs toward increasing x from
        ' CB. This keeps the R leg on the larger-x side.
        Call Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Call Locate(MidDart2, CenterWaist, BDart / 2, LDart2)

        ' The dart point sits straight below the dart centre, at the same depth as dart 1.
        DartPt2.x = MidDart2.x
        DartPt2.y = CbWaistPt.y - udtShell.LBDartLength
        RDart1.x = CbWaistPt.x + (udtShell.BDartPosition + BDart)
        RDart1.y = CbWaistPt.y
        LDart1.x = CbWaistPt.x + udtShell.BDartPosition
        LDart1.y = CbWaistPt.y
        DartPt1.x = CbWaistPt.x + (udtShell.BDartPosition + BDart / 2)
        DartPt1.y = CbWaistPt.y - udtShell.LBDartLength
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        ' Leg lengths differ once the waist slopes, for example after drops. The difference pushes
        ' RDart2 further along its leg so both legs of dart 2 match: legs of 7.0 and 6.8 give 0.2,
        ' bringing the right leg to 7.0.
        RDartLen = LDartLen - RDartLen
        Call Locate(RDart2, DartPt2, -RDartLen, RDart2)

        ' The CB line runs from y = 0 up to the CB waist.
        dpP0.x = CbWaistPt.x : dpP0.y = 0
        AddLineBP(dpP0, CbWaistPt)  '* defines location of CC text
        ' As in the front sloper, only the CB line is tagged. Last has to follow its AddLineBP
        ' directly.
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal = True Then gActiveCAD.SetXData(LastEntity, 5, NtData)

        '************************************************************************************************************
        '* This code makes the lines for the back skirt
        '************************************************************************************************************

        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, BSideWaist)
    End Sub

    Friend Sub DrawSloperBackSkirtThreeDarts()
        '************************************************************************************************************
        '*  Draws a tailor darted back.  Dart is placed in from CB BDartPosition inches.
        '************************************************************************************************************

        Select Case giGarmentType
            Case 8, 18
                Call GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                Call GetDressSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        CenterWaist.x = CbWaistPt.x + (udtShell.BDartPosition + BDart)
        CenterWaist.y = CbWaistPt.y

        '* calculates the dart rotations.
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3

        ' Dart 3 is placed a third in from the side, so it mirrors dart 2.
        Call Locate(BSideWaist, CenterWaist, LegLength, MidDart3)
        Call Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Call Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Call Locate(MidDart2, CenterWaist, +BDart / 2, LDart2)
        Call Locate(MidDart3, BSideWaist, -(BDart / 2), LDart3)
        Call Locate(MidDart3, BSideWaist, +BDart / 2, RDart3)

        DartPt2.x = MidDart2.x
        DartPt2.y = CbWaistPt.y - udtShell.LBDartLength
        DartPt3.x = MidDart3.x
        DartPt3.y = CbWaistPt.y - udtShell.LBDartLength
        RDart1.x = CbWaistPt.x + (udtShell.BDartPosition + BDart)
        RDart1.y = CbWaistPt.y
        LDart1.x = CbWaistPt.x + udtShell.BDartPosition
        LDart1.y = CbWaistPt.y
        DartPt1.x = CbWaistPt.x + (udtShell.BDartPosition + BDart / 2)
        DartPt1.y = CbWaistPt.y - udtShell.LBDartLength
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Call Locate(RDart2, DartPt2, -RDartLen, RDart2)

        dpP0.x = CbWaistPt.x : dpP0.y = 0
        AddLineBP(dpP0, CbWaistPt)  '* defines location of CC text
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal = True Then gActiveCAD.SetXData(LastEntity, 5, NtData)

        '************************************************************************************************************
        '* This code makes the lines for the back skirt
        '************************************************************************************************************

        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, LDart3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(RDart3, BSideWaist)
    End Sub

    ''' <summary>
    ''' The parameters share names with module fields and callers pass those same fields ByRef, so
    ''' every write lands in the module state. SDart, Sideseam, CFront and CBack are written
    ''' directly.
    ''' </summary>
    Friend Sub GetSkirtSloperDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCwd As Double, ByRef BCwd As Double, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FDart As Double, ByRef BDart As Double)
        '************************************************************************************************************
        ' This function gets the udtShell.of the variables that were input
        ' to get the sloper dimensions.  It then does the calculations neccessary
        ' to determine the locations for the various points on the edge of the sloper
        ' or draft.
        '************************************************************************************************************

        ' Remove the drop correction added by the previous call so it is not applied twice.
        Static dDropWaistAdj As Double, dDropWaistVal As Double
        If dDropWaistAdj <> 0 And udtShell.LowWaist = dDropWaistVal Then udtShell.LowWaist = udtShell.LowWaist - dDropWaistAdj
        dDropWaistAdj = 0
        If udtShell.LowWaist = 0 Then udtShell.LowWaist = udtMeas.WaistCir
        ' CInt rounds half to even, so a KneeDepth of 22.5 gives 22 and 23.5 gives 24.
        udtShell.FinLength = CInt(udtShell.KneeDepth)
        Sideseam = udtShell.FinLength
        ' Each piece covers a quarter of the body. A waist of 28 plus 1 ease gives 7.25.
        FWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4
        BWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4
        FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4

        'adjusts waist values if using back pinch
        If udtShell.SsMove = 0 Then
            ' do nothing, not using backpinch
        ElseIf udtShell.SsMove > 0 Then
            FWaist = FWaist + udtShell.SsMove
            BWaist = BWaist - udtShell.SsMove
        ElseIf udtShell.SsMove < 0 Then
            FWaist = FWaist + udtShell.SsMove
            BWaist = BWaist + System.Math.Abs(udtShell.SsMove)
        End If

        'adjusts hip values if using back pinch
        If udtShell.SsMove = 0 Then
            ' do nothing, not using backpinch
        ElseIf udtShell.SsMove > 0 Then
            FHip = FHip + udtShell.SsMove
            BHip = BHip - udtShell.SsMove
        ElseIf udtShell.SsMove < 0 Then
            FHip = FHip + udtShell.SsMove
            BHip = BHip + System.Math.Abs(udtShell.SsMove)
        End If

        ' set up each front/back center length
        CFront = udtShell.FinLength
        CBack = udtShell.FinLength

        ' set up sideseam
        Sideseam = udtShell.FinLength

        ' estimates dart location
        If udtShell.FDartPosition = 0 Then udtShell.FDartPosition = 3
        If udtShell.BDartPosition = 0 Then udtShell.BDartPosition = 3
        FCwd = udtShell.FDartPosition
        BCwd = udtShell.BDartPosition

        ' calculates waist and hip values for sloper development with and w/o back pinch
        Call CalcSloperSkirtDartUptake(FDart, BDart, SDart)

        ' calculates points for the sloper
        CfWaistPt.x = 0
        CfWaistPt.y = CFront
        CbWaistPt.x = -gdBodyWidth
        CbWaistPt.y = CBack
        ' CF sits at x = 0 with the front running into negative x. CB sits at x = -gdBodyWidth
        ' with the back running toward CF. Waist points are at y = FinLength and hip points lie
        ' HipDepth below them. SDart pulls each side waist in from the hip line.
        FSideWaist.x = -(FHip - SDart)
        FSideWaist.y = Sideseam
        BSideWaist.x = -(gdBodyWidth - (BHip - SDart))
        BSideWaist.y = Sideseam
        FSideHip.x = -FHip
        FSideHip.y = FSideWaist.y - udtShell.HipDepth
        BSideHip.x = -(gdBodyWidth - BHip)
        BSideHip.y = BSideWaist.y - udtShell.HipDepth

        ' calc length of waistlines before adjusting for drops
        FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)

        ' adjust CF and SSWaist points to allow for drops
        ' (This is for blouse bottom, which can have 3 darts)
        If udtShell.CfDrop > 0 Then
            CfWaistPt.x = 0
            CfWaistPt.y = CFront - udtShell.CfDrop
        End If
        If udtShell.CbDrop > 0 Then
            CbWaistPt.x = -gdBodyWidth
            CbWaistPt.y = CBack - udtShell.CbDrop
        End If
        If udtShell.SsDrop > 0 Then
            ' Each side waist point is moved SsDrop toward its hip point, along the side seam.
            Call Locate(FSideWaist, FSideHip, udtShell.SsDrop, FSideWaist)
            Call Locate(BSideWaist, BSideHip, udtShell.SsDrop, BSideWaist)
        End If

        ' calcluate actual Fcwd and Bcwd with darts
        FWaistLen = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLen = LINELENGTH(CbWaistPt, BSideWaist)
        ' Exact equality holds only when no drop moved a point, so any drop triggers the
        ' recalculation.
        If FWaistLen = FWaistLenBefore And BWaistLen = BWaistLenBefore Then
            ' do nothing
        Else
            ' recalculate waist dimension if using drops
            dDropWaistAdj = ((FWaistLen + BWaistLen) - (FWaistLenBefore + BWaistLenBefore)) * 2
            udtShell.LowWaist = udtShell.LowWaist + dDropWaistAdj
            dDropWaistVal = udtShell.LowWaist

            ' recalc dart size with new waist
            Call CalcSloperSkirtDartUptake(FDart, BDart, SDart)
        End If
    End Sub

    Friend Sub GetDressSkirtSloperDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCwd As Double, ByRef BCwd As Double, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FDart As Double, ByRef BDart As Double)
        '************************************************************************************************************
        ' This function gets the udtShell.of the variables that were input
        ' to get the sloper dimensions.  It then does the calculations neccessary
        ' to determine the locations for the various points on the edge of the sloper
        ' or draft.
        '************************************************************************************************************

        udtShell.FinLength = CInt(udtShell.KneeDepth)
        Sideseam = udtShell.FinLength
        FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
        FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4

        ' calculates waist and hip values for sloper development with and w/o back pinch
        If udtShell.NumFWaistDarts > 0 And udtShell.NumBWaistDarts > 0 Then
            Call CalcDressSkirtSloperDartUptake(FDart, BDart, SDart)
        End If

        ' estimates dart location
        If udtShell.FDartPosition = 0 Then udtShell.FDartPosition = 3
        If udtShell.BDartPosition = 0 Then udtShell.BDartPosition = 3
        FCwd = udtShell.FDartPosition
        BCwd = udtShell.BDartPosition

        ' calculates points for the sloper
        CfWaistPt.x = 0
        CfWaistPt.y = udtShell.FinLength
        CbWaistPt.x = -gdBodyWidth
        CbWaistPt.y = udtShell.FinLength
        FSideWaist.x = -(FHip - SDart)
        FSideWaist.y = udtShell.FinLength
        BSideWaist.x = -(gdBodyWidth - (BHip - SDart))
        BSideWaist.y = udtShell.FinLength
        FSideHip.x = -FHip
        FSideHip.y = FSideWaist.y - udtShell.HipDepth
        BSideHip.x = -(gdBodyWidth - BHip)
        ' FSideWaist.y equals BSideWaist.y here, since both are FinLength.
        BSideHip.y = FSideWaist.y - udtShell.HipDepth

        ' *****************************************************************
        ' Adjust for real measurements
        ' *****************************************************************
        dpP0.x = -FCwd
        dpP0.y = CfWaistPt.y
        Dim FSW As Double
        FSW = LINELENGTH(dpP0, FSideWaist)
        ' FSW becomes the drafted front waist less the darts. Any excess over FWaist is shared
        ' among the darts. For example, FSW 8.0 against FWaist 7.25 with two darts adds 0.375 to
        ' each dart.
        If udtShell.NumFWaistDarts = 3 Then
            FSW = FSW + FCwd - (FDart * 3)
        ElseIf udtShell.NumFWaistDarts = 2 Then
            FSW = FSW + FCwd - (FDart * 2)
        Else
            FSW = FSW + FCwd - FDart
        End If
        FSW = Math.Round(FSW, 3)

        If udtShell.NumFWaistDarts = 3 Then
            FDart = FDart + ((FSW - FWaist) / 3)
        ElseIf udtShell.NumFWaistDarts = 2 Then
            FDart = FDart + ((FSW - FWaist) / 2)
        Else
            FDart = FDart + (FSW - FWaist)
        End If

        dpP0.x = -(gdBodyWidth - BCwd)
        dpP0.y = CbWaistPt.y
        Dim BSW As Double
        BSW = LINELENGTH(dpP0, BSideWaist)

        ' Back counts other than 1 or 2 are treated as three darts. Front counts other than 2 or 3
        ' are treated as one.
        If udtShell.NumBWaistDarts = 1 Then
            BSW = BSW + BCwd - BDart
        ElseIf udtShell.NumBWaistDarts = 2 Then
            BSW = BSW + BCwd - (BDart * 2)
        Else
            BSW = BSW + BCwd - (BDart * 3)
        End If
        BSW = Math.Round(BSW, 3)

        If udtShell.NumBWaistDarts = 1 Then
            BDart = BDart + (BSW - BWaist)
        ElseIf udtShell.NumBWaistDarts = 2 Then
            BDart = BDart + ((BSW - BWaist) / 2)
        Else
            BDart = BDart + ((BSW - BWaist) / 3)
        End If

    End Sub

    Friend Sub CalcDressSkirtSloperDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        '************************************************************************************************************
        '*  This Calcs the Waist dart for 1 Back dart Pattern.
        '************************************************************************************************************

        Dim BackPinch As Double, dWaistFlr As Double, FrtWDart As Double
        Dim dHipFlr As Double, FrtHDart As Double, BckWaist As Double, BckHip As Double
        dWaistFlr = (udtMeas.HipCir + udtShell.HipEase) / 2
        dWaistFlr = dWaistFlr - ((udtMeas.WaistCir + udtShell.WaistEase) / 2)
        ' Half the hip minus half the waist, with eases. Hip 38+2 and waist 28+1 give 20 - 14.5 =
        ' 5.5, so the pinch is 5.5 * 0.17 = 0.935.
        BackPinch = dWaistFlr * 0.34 / 2

        Call GetWaist(FrtWDart, BckWaist)
        Call GetHip(FrtHDart, BckHip)

        ' A third of the doubled hip-to-waist difference is split evenly over the darts. This
        ' divides by the dart counts, which the caller keeps above zero.
        FDart = (FrtHDart - FrtWDart) * 2 * 0.33 / udtShell.NumFWaistDarts
        BDart = (BckHip - BckWaist) * 2 * 0.33 / udtShell.NumBWaistDarts
        SDart = BackPinch

    End Sub


End Module
