''' <summary>
''' Sheath bodice and skirt drafts. A front has center front on X = 0 and its side toward negative
''' X. A back has center back on X = -gdBodyWidth and its side toward larger X. The waist is Y = 0
''' and the hem lies below it. A second half is made by reflecting X about the piece's center line.
''' A front must be drafted before its back, because the back reads gdFSideseamLength and gdFShLth
''' that the front writes.
''' </summary>
Module modSheathStyles
    ''' <summary>
    ''' These fields are shared by every routine in the module and are never reset. A routine that
    ''' reads one before assigning it gets the value left by the previous routine.
    ''' </summary>
    Dim bReturnVal As Boolean
    Dim CfNeckPt As Point2d
    Dim SideFrontFinLength, SideBackFinLength As Double
    Dim BArmDepth, BNeckPt, FSideHem, FSideHip, FArmDepth, ArmscyeTop, ArmscyeBottom, ShoulderLeft As Point2d
    Dim ShoulderRight, NeckPt, ShoulderPt, LArmMid, UarmMid As Point2d
    Dim SideDartAngle As Double
    Dim SideDartCenter, SideDartPt, WaistDartPt, WaistDartCenter As Point2d
    Dim SideTop, SideBottom, WaistLeftDart, WaistRightDart As Point2d
    Dim BChest As Double
    Dim BSideWaist As Point2d
    Dim dpP0, dpP1, dpP2 As Point2d
    Dim FChest, Depth, FWaist As Double
    Dim FSideWaist, FUDartPoint As Point2d
    Dim LegLength As Double
    Dim Int1, P0, P1 As Point2d
    Dim FrontFinLength, BackFinLength As Double
    Dim FHip, BHip As Double
    Dim dAngle As Double
    Dim SideBottomLength, SideTopLength As Double
    Dim BustAdj, BWaist As Double
    Dim HemAllowance As Double
    Dim FExtension, BExtension As Double
    Dim FLDartPoint, RNeckPt, RShoulderPt, LNeckPt, LShoulderPt, RFArmDepth, RFSideWaist, LBArmDepth, LBSideWaist As Point2d
    Dim RArmscyeTop, LArmscyeTop, RArmscyeBottom, RUArmMid, LUArmMid, RLArmMid, LLArmMid, RFUDartPoint As Point2d

    ''' <summary>
    ''' Left half of the basic sheath front on layer 100: bust dart, neckline, shoulder, armhole,
    ''' side seam, waist darts and skirt, then seams and label. It sets gdFShLth and
    ''' gdFSideseamLength for the back routines, so it has to run first.
    ''' </summary>
    Friend Sub SheathFront()
        'sets the values for the front body (bodice, torso) for straight skirts styles
        Try

            giFBodySide = 0
            gActiveCAD.SetLayer(CInt(-1), 100)
            gActiveCAD.SetColor(CInt(-1), colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'calculate the front side waist point, the front armhole depth and get the front bust dart points
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            'Calculate the angle for the 1st waist and side waist darts
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            Depth = udtMeas.Cb / 2.0#
            ' Twice the cup adjustment: a BustAdj of 0.25 lifts the arm depth by 0.5.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2.0#) 'account for the cup size here

            'Calculate the front neckline curve & font upper shoulder point
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            'set the values for the front neck & shoulder points
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'calculate the shoulder length point and draw the line from the neck point to the shoulder length point
            If udtSetting.ShoulderLength > 0.0# Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' Kept for the pieces drafted after this one. The ballerina, cut-out and drape backs
            ' set their shoulder length from it.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            ' need to establish new setting for the location of the front armhole, chest level, chest width
            ' currently using the back settings
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' Halfway between the shoulder and arm-depth heights, shifted by FChestLevel. A
            ' shoulder at 16 and an arm depth at 8 give 12 + FChestLevel.
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2.0#) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ' Only dart styles 4 to 7 place an upper dart in the armhole. For every other style
            ' ArmscyeBottom is set equal to ArmscyeTop.
            Select Case udtStyle.FDarts
                Case 4 To 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, _
                    SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select
            DrawBustPt() 'draw the bust point dot for both single & double breasted jackets
            ' Garment type 1 gets markings from center front out to the arm depth and to the side
            ' waist.
            If giGarmentType = 1 Then
                dpP0.X = 0.0#
                dpP0.Y = FArmDepth.Y
                DrawMarkings(dpP0, FArmDepth)
                dpP0.X = 0.0
                dpP0.Y = 0.0#
                DrawMarkings(dpP0, FSideWaist)
            End If

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)

            Select Case udtStyle.FDarts
                ' Styles 1 and 2 split the side seam at the side bust dart. The stored length is
                ' the two seam parts only, without the dart gap: parts of 3 and 5 give 8.
                Case 1, 2
                    AddLineBP(FArmDepth, SideTop)
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case Else
                    ' Measured before WaistFit 3 moves the waist point, so the length still spans
                    ' arm depth to waist.
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                        ' Type 5 draws the seam down to the waist first. Only then is the waist
                        ' point lifted onto the arm depth for the steps that follow.
                        If giGarmentType = 5 Then AddLineBP(FArmDepth, FSideWaist)
                        FSideWaist.Y = FArmDepth.Y
                    End If

                    ' Sweep 1 or 3 draws the side seam for every waist fit except 3. Sweep 2 draws
                    ' it only for fits 1 and 2.
                    Select Case udtStyle.HemlineSweep
                        Case 1, 3
                            If udtStyle.WaistFit <> 3 Then AddLineBP(FArmDepth, FSideWaist)
                        Case 2
                            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then AddLineBP(FArmDepth, FSideWaist)
                    End Select
            End Select

            'WAIST DARTS STARTS HERE
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            'draw the front 1/4 skirt for the sheath
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip)
            ' Seams are added after the skirt, so the skirt outline is already on layer 100.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
                AddSeams(100, colUFront, True)
            End If
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            ' The routine's own name goes into the error report so the failing draft can be
            ' identified.
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back half on layer 104, sized against the front's stored side-seam length. There is no
    ''' handler here, so an exception goes to the caller.
    ''' </summary>
    Friend Sub SheathBack()
        'draws the back bodie block (torso) for the sheath skirt styles
        Dim BNeckPt As Point2d

        gActiveCAD.SetLayer(CInt(-1), 104)
        gActiveCAD.SetColor(CInt(-1), colUBack)
        giBBodySide = 0

        'Get the torso length, hem depth and waist depth
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb / 2.0#

        ' Arm depth lies BChest from the center back line: gdBodyWidth 20 and BChest 9 give -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' Yoke styles draw the back neckline and center back first. Those calls take their own
        ' layer and colour, so 104 and its colour are set again afterwards.
        If udtStyle.FYoke Then
            Dim dNeckTaper As Double
            dNeckTaper = 0.0#
            GetExtensions(dNeckTaper, BExtension)
            DrawBackNeckline(BackFinLength, 104, colUBack)
            DrawCenterBack(BackFinLength, BExtension, 104, colUBack)
            gActiveCAD.SetLayer(CInt(-1), 104)
            gActiveCAD.SetColor(CInt(-1), colUBack)
        End If

        'set the back armhole depth depending on the waist style
        Select Case udtStyle.WaistFit
            Case 3
                If udtStyle.FDarts = 0 Then
                    BArmDepth.Y = gdpFArmDepth.Y
                Else
                    CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
                End If
            Case Else
                CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        End Select

        'draw the back neckline
        DrawNecklineBack(BackFinLength, 104, colUBack)

        'draw the back shoulder line & calculate the back shoulder points
        gActiveCAD.SetLayer(CInt(-1), 104)
        gActiveCAD.SetColor(CInt(-1), colUBack)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2.0#)) + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        ' With WaistFit 3 the side waist moves directly under the arm depth. Type 5 draws that
        ' vertical before the Y is lifted to arm depth.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            If giGarmentType = 5 Then AddLineBP(BArmDepth, BSideWaist)
            BSideWaist.Y = BArmDepth.Y
        End If
        Select Case udtStyle.HemlineSweep
            Case 1, 3
                If udtStyle.WaistFit <> 3 Then AddLineBP(BArmDepth, BSideWaist)
            Case 2
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then AddLineBP(BArmDepth, BSideWaist)
        End Select

        ' Markings run from the center back line at -gdBodyWidth.
        If giGarmentType = 1 Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BArmDepth.Y
            DrawMarkings(dpP0, BArmDepth)
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideWaist.Y
            DrawMarkings(dpP0, BSideWaist)
        End If

        'WAIST DARTS STARTS HERE
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
            AddSeams(104, colUBack, True)
        End If

        ' The label sits 3 in from the center back line and 2 above Depth.
        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = Depth + 2.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' The offset used to move layer 104 is kept in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Cowl front. It drafts the left half, then a mirrored right half on the same layer, then a
    ''' strap leg on each side of the neck and a 45-degree grainline.
    ''' </summary>
    Friend Sub SheathCowlFront()
        ' draws the front bodice bodying for the sheath skirt style
        Dim StrapNeckPt, StrapShoulderPt As Point2d

        Try

            gActiveCAD.SetLayer(CInt(-1), 100)
            gActiveCAD.SetColor(CInt(-1), colUFront)

            giFBodySide = 0

            'Calculate the values for the hemlines
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cb / 2.0#

            'calculate the front side waist point, the front armhole depth and get the front bust dart points
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            'set the side bust dart size and the dart angle 
            'Calculate the angle for the first waist and side waist darts
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' For WaistFit 3 the waist point takes SideBottom's X before the neckline and armhole
            ' are drafted.
            If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X

            'Calculate the front neckline curve & font upper shoulder point
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            'set the values for the front neck & shoulder points
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' need to establish new setting for the location of the front armhole, chest level, chest width
            ' currently using the back settings
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2.0#)) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            'get the cowl front side dart & draw the line from the armpit to the top of the waist dart
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            CalcCowlUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ArmscyeTop, ArmscyeBottom)
            DrawBustPt() 'draw the bust point dot
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeBottom)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
            AddLineBP(FArmDepth, FSideWaist)
            ' Last returns the handle of the entity just added. Only when it succeeds is that side
            ' seam line flagged with SetDoNotCopyXData.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                Call SetDoNotCopyXData(glEHandle0)
            End If
            ' The back routines read this to place the back arm depth.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = FArmDepth.X + 6
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'WAIST DARTS STARTS HERE
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            'draw the front 1/4 skirt for the sheath
            Select Case giGarmentType
                ' Garment type 3 gets the full skirt only for ULength 4; otherwise it gets just a
                ' waistline from center front to the side waist. Type 5 gets that waistline only
                ' for ULength 1. Any other type gets the skirt.
                Case 3
                    Select Case udtStyle.ULength
                        Case 4
                            DrawSheathFrontSkirt(FSideWaist, FHip)
                        Case Else
                            dpP0.X = 0.0#
                            dpP0.Y = FSideWaist.Y
                            AddLineBP(dpP0, FSideWaist)
                    End Select
                Case 5
                    If udtStyle.ULength = 1 Then
                        dpP0.X = 0.0#
                        dpP0.Y = FSideWaist.Y
                        AddLineBP(dpP0, FSideWaist)
                    End If
                Case Else
                    DrawSheathFrontSkirt(FSideWaist, FHip)
            End Select
            ' Right half: giFBodySide is set to 1 before the shared helpers run again.
            giFBodySide = 1
            DrawBustPt() ' draw the bust point
            ' Neckline 20 mirrors the neck point as it is; neckline 33 also drops it by 3.
            Select Case udtStyle.FNeckline
                Case 20
                    StrapNeckPt.X = -NeckPt.X
                    StrapNeckPt.Y = NeckPt.Y
                Case 33
                    StrapNeckPt.X = -NeckPt.X
                    StrapNeckPt.Y = NeckPt.Y - 3
            End Select
            StrapShoulderPt.X = -ShoulderPt.X
            StrapShoulderPt.Y = ShoulderPt.Y

            ' Reflected in place, so from here on these fields hold right-half values.
            ArmscyeBottom.X = -ArmscyeBottom.X
            FArmDepth.X = -FArmDepth.X
            FSideWaist.X = -FSideWaist.X
            WaistRightDart.X = -WaistRightDart.X
            WaistLeftDart.X = -WaistLeftDart.X
            WaistDartPt.X = -WaistDartPt.X
            WaistDartCenter.X = -WaistDartCenter.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            ' Above a 45 chest circumference, the lower-armhole point sits at arm-depth height, a
            ' quarter from it. At 45 or below, it hangs a quarter under ArmscyeBottom.
            If udtMeas.ChestCir > 45.0# Then
                LArmMid.X = FArmDepth.X - 1.0# / 4.0#
                LArmMid.Y = FArmDepth.Y
            Else
                LArmMid.X = ArmscyeBottom.X
                LArmMid.Y = ArmscyeBottom.Y - 1.0# / 4.0#
            End If

            DrawFrontShoulderLine(StrapNeckPt, StrapShoulderPt, ShoulderRight, ShoulderLeft)

            AddArcBP(StrapShoulderPt, UarmMid, ArmscyeBottom)
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            FilledRectangleMarking(ArmscyeBottom) 'draw a rectangle mark
            AddLineBP(FArmDepth, FSideWaist)

            'WAIST DARTS STARTS HERE
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            'WAIST DARTS ENDS HERE
            'draw the front 1/4 skirt for the sheath
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip)
            DrawMarkings(NeckPt, StrapNeckPt)
            ' Draw the front strap
            LegLength = gdFShLth
            dpP1.X = NeckPt.X - LegLength
            dpP1.Y = NeckPt.Y
            dAngle = CalcAngle(NeckPt, dpP1, ShoulderPt)
            LinePt(NeckPt, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, NeckPt)
            ' The strap curve crosses center front at the neck height plus twice FacingWidth, so a
            ' FacingWidth of 1.5 puts it 3 above the neck point. Its middle point is a quarter
            ' left of center front here, and a quarter right for the other leg.
            dpP0.X = -1.0# / 4.0
            dpP0.Y = (NeckPt.Y) + (udtSetting.FacingWidth * 2.0#)
            dpP1.X = 0.0#
            dpP1.Y = (NeckPt.Y) + (udtSetting.FacingWidth * 2.0#)
            AddArcBP(P0, dpP0, dpP1)

            dpP1.X = StrapNeckPt.X + LegLength
            dpP1.Y = StrapNeckPt.Y
            dAngle = CalcAngle(StrapNeckPt, dpP1, StrapShoulderPt)
            LinePt(StrapNeckPt, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, StrapNeckPt)

            dpP0.X = 0.25
            dpP0.Y = (StrapNeckPt.Y) + udtSetting.FacingWidth * 2.0#
            dpP1.X = 0.0#
            dpP1.Y = (StrapNeckPt.Y) + udtSetting.FacingWidth * 2.0#
            AddArcBP(P0, dpP0, dpP1)

            'draw the front pivot line 
            dpP0.X = -(FChest - 2.0#)
            dpP0.Y = 1.0
            dpP1.X = FChest + 2.0#
            dpP1.Y = 1.0
            ' The two negations make the angle +45 degrees. The end point lands twice FChest from
            ' dpP0 and overwrites dpP1. Both ends then shift 1 to the right.
            LinePt(dpP0, dpP1, -(FChest * 2.0#), -DEG2RAD(-45.0#), dpP1)
            dpP0.X = dpP0.X + 1.0
            dpP1.X = dpP1.X + 1.0
            DrawGrainline(dpP0, dpP1)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Full front with both halves on layer 100. The right half is drawn from negated-X copies of
    ''' the left-half points.
    ''' </summary>
    Friend Sub SheathFrontBothSides()
        ' draws the front bodice bodying for the sheath skirt style
        'sets the values for the front body (bodice, torso) for straight skirts styles
        Try

            gActiveCAD.SetLayer(CInt(-1), 100)
            gActiveCAD.SetColor(CInt(-1), colUFront)

            giFBodySide = 0

            'Calculate the values for the hemlines
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'calculate the front side waist point, the front armhole depth and get the front bust dart points
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            'set the side bust dart size and the dart angle 
            'Calculate the angle for the first waist and side waist darts
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            Depth = udtMeas.Cb / 2.0#
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2.0#

            'Calculate the front neckline curve & font upper shoulder point
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            'set the values for the front neck & shoulder points
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'calculate the shoulder length point and draw the line from the neck point to the shoulder length point
            If udtSetting.ShoulderLength > 0.0# Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            ' need to establish new setting for the location of the front armhole, chest level, chest width
            ' currently using the back settings
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2.0#)) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            Select Case udtStyle.FDarts

                Case 4 To 7

                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select

            DrawBustPt() 'draw the bust point dot

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)


            Select Case udtStyle.FDarts

                Case 1
                    ' In a single-line If, every statement joined by a colon belongs to the Then
                    ' part. So both X and Y of FSideWaist move only for WaistFit 3. With the waist
                    ' point on SideBottom, the lower segment and SideBottomLength both come out as
                    ' zero.
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X : FSideWaist.Y = SideBottom.Y
                    AddLineBP(FArmDepth, SideTop)

                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)

                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case 2
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X : FSideWaist.Y = SideBottom.Y
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case Else
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End Select

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            'draw the front 1/4 skirt for the sheath
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip)

            'START SIDEBACK
            giFBodySide = 1

            ' Right half starts here. DrawRightFrontNeckline runs with giFBodySide already set to
            ' 1.
            DrawRightFrontNeckline(BustAdj, SideDartAngle)

            ' Right-half copies come from negating X. The left-half points stay as they are for
            ' the label at the end.
            RNeckPt.X = -NeckPt.X
            RNeckPt.Y = NeckPt.Y
            RShoulderPt.X = -ShoulderPt.X
            RShoulderPt.Y = ShoulderPt.Y
            RArmscyeTop.X = -ArmscyeTop.X
            RArmscyeTop.Y = ArmscyeTop.Y
            RArmscyeBottom.X = RArmscyeTop.X
            RArmscyeBottom.Y = RArmscyeTop.Y
            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            RFUDartPoint.X = -FUDartPoint.X
            RFUDartPoint.Y = FUDartPoint.Y
            RUArmMid.X = -UarmMid.X
            RUArmMid.Y = UarmMid.Y
            RLArmMid.X = -LArmMid.X
            RLArmMid.Y = LArmMid.Y
            ' These four are negated in place, so after this line they hold right-half values.
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X

            DrawFrontShoulderLine(RNeckPt, RShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUArmMid, RArmscyeTop, RArmscyeBottom)

            DrawBustPt() 'draw the bust point dot

            Select Case udtStyle.FDarts
                Case 1, 2
                    DrawFrontUpperDarts(gdpFNeckPt, RFUDartPoint, SideTop, SideBottom, _
                    ShoulderLeft, ShoulderRight, RArmscyeTop, RArmscyeBottom, SideDartCenter, SideDartPt, RFArmDepth)
                    AddLineBP(RFArmDepth, SideTop)
                    AddLineBP(SideBottom, RFSideWaist)
                Case Else
                    AddLineBP(RFArmDepth, RFSideWaist)
            End Select


            'WAIST DARTS STARTS HERE
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            'WAIST DARTS ENDS HERE
            'draw the front 1/4 skirt for the sheath
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(RFSideWaist, FHip)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
                AddSeams(100, colUFront, True)
            End If


            ' The label is placed from the left-half arm depth, which was never mirrored.
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Full back with both halves on layer 104, reflected about the center back line.
    ''' </summary>
    Friend Sub SheathBackBothSides()
        'draws the back bodie block (torso) for the sheath skirt styles
        Dim BNeckPt As Point2d

        gActiveCAD.SetLayer(CInt(-1), 104)
        gActiveCAD.SetColor(CInt(-1), colUBack)
        giBBodySide = 0

        'Get the torso length, hem depth and waist depth
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb / 2.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        If udtStyle.FYoke Then
            Dim dNeckTaper As Double
            dNeckTaper = 0.0#
            GetExtensions(dNeckTaper, BExtension)
            DrawBackNeckline(BackFinLength, 104, colUBack)
            DrawCenterBack(BackFinLength, BExtension, 104, colUBack)
            gActiveCAD.SetLayer(CInt(-1), 104)
            gActiveCAD.SetColor(CInt(-1), colUBack)
        End If

        'set the back armhole depth depending on the waist style
        If udtStyle.WaistFit = 3 Then
            BArmDepth.Y = gdpFArmDepth.Y
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        End If
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0.0#
        End If
        BNeckPt.X = (gdpBNeckPt.X)
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        'returns part of the style dialog box and draws the waist shape
        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
        AddLineBP(BArmDepth, BSideWaist)


        'WAIST DARTS STARTS HERE
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        ' WAIST DARTS ENDS HERE

        'draw the back 1/4 skirt for the sheath
        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength
                    Case 4
                        DrawSheathBackSkirt(BSideWaist, BHip)
                    Case Else
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BSideWaist.Y
                        AddLineBP(dpP0, BSideWaist)
                End Select
            Case 5
                If udtStyle.ULength = 1 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(dpP0, BSideWaist)
                End If
            Case Else
                DrawSheathBackSkirt(BSideWaist, BHip)
        End Select

        'START SIDEBACK
        giBBodySide = 1
        ' The left back half reflects the right half about X = -gdBodyWidth. With gdBodyWidth 20
        ' and BChest 9, arm depth is -11 on the right and -29 on the left.
        LBArmDepth.X = -(gdBodyWidth + BChest)
        LBArmDepth.Y = BArmDepth.Y
        If udtStyle.WaistFit = 3 Then
            LBSideWaist.X = LBArmDepth.X
        Else
            ' Outside WaistFit 3 the left side waist sits 0.75 inside the hip width. With
            ' gdBodyWidth 20, a BHip of 10 gives -(20 + 9.25) = -29.25.
            LBSideWaist.X = -(gdBodyWidth + (BHip - 0.75))
        End If
        LBSideWaist.Y = BSideWaist.Y
        ' Reflection about -gdBodyWidth: with gdBodyWidth 20, a neck point at -17 maps to -(20 +
        ' 3) = -23.
        LNeckPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(BNeckPt.X)))
        LNeckPt.Y = BNeckPt.Y
        LShoulderPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(ShoulderPt.X)))
        LShoulderPt.Y = ShoulderPt.Y
        LUArmMid.X = LShoulderPt.X + 1.0# / 8.0#
        LUArmMid.Y = LShoulderPt.Y - 3.0# / 4.0#
        LArmscyeTop.X = LUArmMid.X + 0.25 - udtSetting.BChestWidth
        ' Both halves share the right half's chest level.
        LArmscyeTop.Y = ArmscyeTop.Y

        AddLineBP(LNeckPt, LShoulderPt)

        DrawBackArmhole(LNeckPt, LShoulderPt, LBArmDepth, LUArmMid, LArmscyeTop)

        AddLineBP(LBArmDepth, LBSideWaist)

        If giGarmentType <> 5 Then DrawSheathBackSkirt(LBSideWaist, BHip)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
            AddSeams(104, colUBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)


        ' Pieces are moved apart by -FHip for sweeps 1 and 3, and by five times HemFlare for sweep
        ' 2 (a flare of 2 gives -10).
        Select Case udtStyle.HemlineSweep
            Case 1, 3
                dpP0.X = -(FHip)
                dpP0.Y = 0.0#
            Case 2
                dpP0.X = -(udtSetting.HemFlare * 5)
                dpP0.Y = 0.0#
        End Select
        'END SIDEBACK
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' One-shoulder front. The left half has a shoulder and armhole. The right half has only a
    ''' neckline sweeping from the left neck point down to the side seam. The back is drafted at the
    ''' end.
    ''' </summary>
    Friend Sub SheathBallerinaFront()
        ' draws the front bodice bodying for the sheath skirt style
        Try

            gActiveCAD.SetLayer(CInt(-1), 100)
            gActiveCAD.SetColor(CInt(-1), colUFront)
            giFBodySide = 0

            'Calculate the values for the hemlines
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'calculate the front side waist point, the front armhole depth and get the front bust dart points
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            'set the side bust dart size and the dart angle 
            'Calculate the angle for the first waist and side waist darts
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            Depth = udtMeas.Cb / 2.0#
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2.0#

            'Calculate the front neckline curve & font upper shoulder point
            If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            'set the values for the front neck & shoulder points
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'calculate the shoulder length point and draw the line from the neck point to the shoulder length point
            If udtSetting.ShoulderLength > 0.0# Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            ' need to establish new setting for the location of the front armhole, chest level, chest width
            ' currently using the back settings
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2.0#)) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            Select Case udtStyle.FDarts
                Case 4 To 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select

            DrawBustPt() 'draw the bust point dot

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)
            ' The side-seam length is taken before the right half reuses it below.
            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            'draw the front 1/4 skirt for the sheath
            dpP0.X = -3.0
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip)
            giFBodySide = 1
            RArmscyeTop.X = -ArmscyeTop.X
            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            RUArmMid.X = -UarmMid.X
            RLArmMid.X = -LArmMid.X

            ' Moves the mirrored arm depth down the side seam to gdFSideseamLength / 3 from the
            ' side waist: a 9 seam puts it 3 up.
            Locate(RFSideWaist, RFArmDepth, gdFSideseamLength / 3.0#, RFArmDepth)
            ' The arc's middle point is a quarter toward center front and a twentieth above that
            ' point.
            dpP0.X = RFArmDepth.X - 1.0# / 4.0#
            dpP0.Y = RFArmDepth.Y + 1.0# / 20.0#
            AddArcBP(NeckPt, dpP0, RFArmDepth)
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, RFArmDepth)
            AddLineBP(RFArmDepth, RFSideWaist)
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(RFSideWaist, FHip)
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
                AddSeams(100, colUFront, True)
            End If

            ' The back is drafted straight after this front, while gdFShLth and gdFSideseamLength
            ' still hold this front's values. An exception inside it is caught below and reported
            ' under this routine's name.
            SheathBallerinaBack()

        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub
    ''' <summary>
    ''' One-shoulder back. The shoulder length comes from the front's gdFShLth, and the left half's
    ''' neckline falls to a third of the way up the side seam.
    ''' </summary>
    Friend Sub SheathBallerinaBack()
        'draws the back bodie block (torso) for the sheath skirt styles
        gActiveCAD.SetLayer(CInt(-1), 104)
        gActiveCAD.SetColor(CInt(-1), colUBack)
        giBBodySide = 0

        'Get the torso length, hem depth and waist depth
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb / 2.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'set the back armhole depth depending on the waist style
        If udtStyle.WaistFit = 3 Then
            BArmDepth.Y = gdpFArmDepth.Y
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        End If

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The back shoulder is set to the front shoulder length, measured from the back neck
        ' point.
        Locate(gdpBNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        ' This lowers the shared gdpBNeckPt by 0.25 in place. Every later reader, including the
        ' arc below, sees the lowered point, and each call lowers it again.
        gdpBNeckPt.Y = (gdpBNeckPt.Y) - 0.25
        AddLineBP(gdpBNeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 1.0# / 8.0#
        UarmMid.Y = ShoulderPt.Y - 3.0# / 4.0#
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2.0#)) + udtSetting.BChestLevel
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        'returns part of the style dialog box and draws the waist shape
        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
        AddLineBP(BArmDepth, BSideWaist)

        'draw the back 1/4 skirt for the sheath
        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip)


        'START SIDEBACK
        giBBodySide = 1
        LBArmDepth.X = -(gdBodyWidth + BChest)
        LBArmDepth.Y = BArmDepth.Y

        ' WaistFit 1 with back darts, and WaistFit 2, keep the side 0.75 inside the hip. WaistFit
        ' 1 without darts goes in to BWaist.
        If udtStyle.WaistFit = 3 Then
            LBSideWaist.X = LBArmDepth.X
        Else
            Select Case udtStyle.WaistFit
                Case 1
                    If udtStyle.NumBTorsoDarts > 0 Then
                        LBSideWaist.X = -(gdBodyWidth + (BHip - 0.75))
                    Else
                        LBSideWaist.X = -(gdBodyWidth + BWaist)
                    End If
                Case 2
                    LBSideWaist.X = -(gdBodyWidth + (BHip - 0.75))
            End Select
        End If
        LBSideWaist.Y = BSideWaist.Y

        Locate(LBSideWaist, LBArmDepth, gdFSideseamLength / 3.0#, LBArmDepth) ' use the front side length for the back sideseam/3


        ' Mirror of the front's arc: a quarter the other way in X, and a twentieth up.
        dpP0.X = LBArmDepth.X + 1.0# / 4.0#
        dpP0.Y = LBArmDepth.Y + 1.0# / 20.0#
        AddArcBP(gdpBNeckPt, dpP0, LBArmDepth)

        gdBNeckLength = LENGTHOFARC(gdpBNeckPt, dpP0, LBArmDepth)
        AddLineBP(LBArmDepth, LBSideWaist)

        If giGarmentType <> 5 Then DrawSheathBackSkirt(LBSideWaist, BHip)

        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = Depth + 2.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
            AddSeams(104, colUBack, True)
        End If


        'END SIDEBACK
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X


    End Sub
    ''' <summary>
    ''' A single rectangular panel from the waist up to 70, as wide as FChest + 3 + BustRadius, with
    ''' no bodice shaping.
    ''' </summary>
    Friend Sub InfinitySheathFront() ' replaces infinitySkirtFront - towards a-line and trumpet skirts
        ' draws the front bodice bodying for the sheath skirt style
        gActiveCAD.SetLayer(CInt(-1), 100)
        gActiveCAD.SetColor(CInt(-1), colUFront)
        giFBodySide = 0

        'Calculate the values for the hemlines
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)

        ' FChest 10 and BustRadius 4 put the side at -17.
        FSideWaist.X = -(FChest + 3.0# + udtMeas.BustRadius)
        FSideWaist.Y = 0.0#

        ' Center front runs from the waist up to 70. It is the only edge here flagged with
        ' SetDoNotCopyXData.
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = 70.0#
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            Call SetDoNotCopyXData(glEHandle0)
        End If
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        AddLineBP(dpP0, FSideWaist)

        dpP0.X = FSideWaist.X
        dpP0.Y = 70.0#
        AddLineBP(dpP0, FSideWaist)

        dpP0.X = FSideWaist.X
        dpP0.Y = 70.0#
        dpP1.X = 0.0#
        dpP1.Y = 70.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = -4.0#
        dpP0.Y = 0.0#
        dpP1.X = -4.0#
        dpP1.Y = 3.0#
        DrawMarkings(dpP0, dpP1)

        dpP0.X = -3.0#
        dpP0.Y = 0.0#
        dpP1.X = -3.0#
        dpP1.Y = 5.0#
        DrawMarkings(dpP0, dpP1)

        dpP0.X = -5
        dpP0.Y = 10
        gsPieceName = "Infinity"
        DrawStyleText(dpP0, 100)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
            AddSeams(100, colUFront, True)
        End If
        dpP0.X = 0.0
        dpP0.Y = 4.0#
        SeparatePieces(100, dpP0)
        ' ULength 2 adds the belt pieces.
        If udtStyle.ULength = 2 Then
            BeltFront()
            BeltBack()
        End If
    End Sub
    ''' <summary>
    ''' Five-section front. Layer 100 is the top, 102 and 103 are the middle left and right, and 101
    ''' and 108 are the lower left and right. An edge shared by two sections is drawn on both
    ''' layers.
    ''' </summary>
    Friend Sub SheathPuzzleFront()
        ' draws the front bodice bodying for the sheath skirt style
        Try

            gActiveCAD.SetLayer(CInt(-1), 100)
            gActiveCAD.SetColor(CInt(-1), colUFront)
            giFBodySide = 0

            'Calculate the values for the hemlines
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cb / 2.0#
            'calculate the front side waist point, the front armhole depth and get the front bust dart points
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2.0#

            ' FUDartPoint, FLDartPoint are mirrored in GetFrontDart calculations so I can draw out of mirror
            ' for the points that I do not want linked with the mirror

            RFUDartPoint.X = -FUDartPoint.X
            RFUDartPoint.Y = FUDartPoint.Y

            'set the FSidehip to the hip & weist style point
            FSideHip.X = -FHip
            FSideHem.X = FSideHip.X

            ' The hip line must stay above the hem. If HipDepth reaches FinLength, the hip goes 1
            ' above the hem: FinLength 20 and HipDepth 22 give the hip at -19 and the hem at -20.
            If udtSetting.HipDepth >= udtSetting.FinLength Then

                FSideHip.Y = -(udtSetting.FinLength - 1)
                FSideHem.Y = -(udtSetting.FinLength)
            Else
                FSideHip.Y = -(udtSetting.HipDepth)
                FSideHem.Y = -(udtSetting.FinLength)
            End If
            'set the location of the front side hem point & set the x-value for the hem points

            'so that the  mirror is made for only the points i want associated with the mirror

            Dim P13, P14, P15, P16 As Point2d
            Dim P17, P18 As Point2d

            ' P14 and P15 are curve middles a quarter above each hip point for the shaped waist
            ' fits. P13 and P16 are the right-hand hip and hem.
            P14.X = -FHip
            P14.Y = FSideHip.Y + 1.0# / 4.0#

            P13.X = FHip
            P13.Y = FSideHip.Y

            P15.X = P13.X
            P15.Y = P14.Y

            P16.X = P13.X
            P16.Y = FSideHem.Y

            ' The seam between the lower sections ends 1 to either side of the dart line at the
            ' hem. Each lower section is therefore 1 narrower there than a straight seam would
            ' make it.
            P17.X = RFUDartPoint.X - 1.0#
            P17.Y = FSideHem.Y
            P18.X = RFUDartPoint.X + 1.0#
            P18.Y = FSideHem.Y

            'Calculate the front neckline curve & font upper shoulder point
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            DrawRightFrontNeckline(BustAdj, SideDartAngle)
            'set the values for the front neck & shoulder points
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Mirrored before the shoulder-length step below, so the right shoulder keeps the
            ' unextended point.
            Dim NeckPtR, ShoulderPtR As Point2d
            NeckPtR.X = -NeckPt.X
            NeckPtR.Y = (NeckPt.Y)
            ShoulderPtR.X = -ShoulderPt.X
            ShoulderPtR.Y = (ShoulderPt.Y)
            'calculate the shoulder length point and draw the line from the neck point to the shoulder length point
            If udtSetting.ShoulderLength > 0.0# Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' need to establish new setting for the location of the front armhole, chest level, chest width
            ' currently using the back settings
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2.0#)) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

            RArmscyeTop.X = -ArmscyeTop.X
            RArmscyeTop.Y = (ArmscyeTop.Y)
            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y

            RUArmMid.X = -UarmMid.X
            RUArmMid.Y = (UarmMid.Y)
            RLArmMid.X = -LArmMid.X
            RLArmMid.Y = (LArmMid.Y)

            'establish a value for the side length at the center back so that the bodies can be asscociated
            LegLength = ArmscyeTop.Y - FUDartPoint.Y
            FLDartPoint.X = RFUDartPoint.X
            FLDartPoint.Y = -LegLength
            'draw the line from the armpit to the top of the waist dart
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontShoulderLine(NeckPtR, ShoulderPtR, ShoulderRight, ShoulderLeft)
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                Call SetDoNotCopyXData(glEHandle0)
            End If
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            'line needed to calculate upper side front length 
            AddArcBP(ShoulderPtR, RUArmMid, RArmscyeTop)

            'draw the top & bottom front sections
            AddLineBP(ArmscyeTop, RFUDartPoint)
            AddLineBP(RFUDartPoint, RArmscyeTop)

            'draw the center front grainline
            dpP0.X = 0.0
            dpP0.Y = (udtMeas.Cf - udtSetting.FNeckDepth) - 1.0
            dpP1.X = dpP0.X
            dpP1.Y = dpP0.Y - 4.0
            DrawGrainline(dpP0, dpP1)
            dpP0.X = ArmscyeTop.X + 6
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Top Section"
            DrawStyleText(dpP0, 100)

            ' Middle-left section on layer 102. Its edge shared with the top section is drawn
            ' again here so this layer has its own copy; the copy is flagged.
            gActiveCAD.SetLayer(CInt(-1), 102)
            gActiveCAD.SetColor(CInt(-1), colUSFront)

            AddLineBP(ArmscyeTop, RFUDartPoint)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                Call SetDoNotCopyXData(glEHandle0)
            End If
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            ' Top arc plus bottom arc: 4 and 3.5 give 7.5.
            gdFArmLength = gdFArmTop + gdFArmBot 'back arm length set for garment width at ellipse
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) 'set a front side length for back side length

            AddLineBP(FSideWaist, FLDartPoint)
            AddLineBP(RFUDartPoint, FLDartPoint)

            'draw the bottom front grainline
            dpP0.X = -3.0
            dpP0.Y = FArmDepth.Y - 1.0
            dpP1.X = dpP0.X
            dpP1.Y = FSideWaist.Y + 1.0
            DrawGrainline(dpP0, dpP1)

            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y - 4
            gsPieceName = "Middle Left Section"
            DrawText(dpP0, 102)

            gActiveCAD.SetLayer(CInt(-1), 103)
            gActiveCAD.SetColor(CInt(-1), colUSSFront)

            AddLineBP(RFUDartPoint, RArmscyeTop)  'overlap lines for legitimate area
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                Call SetDoNotCopyXData(glEHandle0)
            End If
            AddArcBP(RArmscyeTop, RLArmMid, RFArmDepth)
            AddLineBP(RFArmDepth, RFSideWaist)
            AddLineBP(FLDartPoint, RFSideWaist)
            AddLineBP(RFUDartPoint, FLDartPoint)

            'draw the far side waist point, the top side grainline
            dpP0.X = RFArmDepth.X - 3
            dpP0.Y = FArmDepth.Y - 1.0
            dpP1.X = dpP0.X
            dpP1.Y = FSideWaist.Y + 1.0
            DrawGrainline(dpP0, dpP1)
            dpP0.X = RArmscyeTop.X - 2
            dpP0.Y = RArmscyeTop.Y - 4
            gsPieceName = "Middle Right Section"
            DrawText(dpP0, 103)

            'draw the waist line from the front waist side dart point to the hem point
            gActiveCAD.SetLayer(CInt(-1), 101)
            gActiveCAD.SetColor(CInt(-1), colUCFront)

            Select Case udtStyle.WaistFit
                Case 1, 2
                    AddArcBP(FSideWaist, P14, FSideHip)
                Case Else
                    AddLineBP(FSideWaist, FSideHip)
            End Select

            AddLineBP(FSideHip, FSideHem)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                Call SetDoNotCopyXData(glEHandle0)
            End If
            AddLineBP(P17, FSideHem)
            AddLineBP(FSideWaist, FLDartPoint)
            AddLineBP(FLDartPoint, P17)
            dpP0.X = FSideWaist.X + 1.0
            dpP0.Y = FSideWaist.Y - 2.0
            dpP1.X = dpP0.X
            dpP1.Y = P17.Y + 1.0
            DrawGrainline(dpP0, dpP1)
            dpP0.X = FSideHip.X + 3
            dpP0.Y = FSideWaist.Y - 4
            gsPieceName = "Lower Left Section"
            DrawText(dpP0, 101)

            'draw the waist line from the front waist side dart point to the hem point
            gActiveCAD.SetLayer(CInt(-1), 108)
            gActiveCAD.SetColor(CInt(-1), colLFront)

            Select Case udtStyle.WaistFit
                Case 1, 2
                    AddArcBP(RFSideWaist, P15, P13)
                Case Else
                    AddLineBP(RFSideWaist, P13)
            End Select

            AddLineBP(P13, P16)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                Call SetDoNotCopyXData(glEHandle0)
            End If
            AddLineBP(P18, P16)
            AddLineBP(FLDartPoint, RFSideWaist)
            AddLineBP(FLDartPoint, P18)
            dpP0.X = RFSideWaist.X - 1.0
            dpP0.Y = RFSideWaist.Y - 2.0
            dpP1.X = dpP0.X
            dpP1.Y = P18.Y + 1.0
            DrawGrainline(dpP0, dpP1)
            dpP0.X = P13.X - 3
            dpP0.Y = FSideWaist.Y - 4
            gsPieceName = "Lower Right Section"
            DrawText(dpP0, 108)


            ' Each section gets its seam allowance only after all five layers are drawn.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
                AddSeams(100, colUFront, True)
            End If
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
                AddSeams(102, colUSFront, True)
            End If
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
                AddSeams(103, colUSSFront, True)
            End If
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
                AddSeams(101, colUCFront, True)
            End If

            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
                AddSeams(108, colLFront, True)
            End If

            ' The sections are pulled apart: the top up 8, the middles up 4 and 3 to each side,
            ' the lowers down 1 and 3 to each side.
            dpP0.X = 0.0
            dpP0.Y = 8.0
            SeparatePieces(100, dpP0)

            dpP0.X = -3.0
            dpP0.Y = 4.0
            SeparatePieces(102, dpP0)

            dpP0.X = 3.0
            dpP0.Y = 4.0
            SeparatePieces(103, dpP0)

            dpP0.X = -3.0
            dpP0.Y = -1.0
            SeparatePieces(101, dpP0)

            dpP0.X = 3.0
            dpP0.Y = -1.0
            SeparatePieces(108, dpP0)

        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub
    Friend Sub SheathPuzzleBack()
        'draws the back bodie block (torso) for the sheath skirt styles
        Dim BNeckPt As Point2d

        gActiveCAD.SetLayer(CInt(-1), 104)
        gActiveCAD.SetColor(CInt(-1), colUBack)
        giBBodySide = 0

        'Get the torso length, hem depth and waist depth
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb / 2.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        If udtStyle.FYoke Then
            Dim dNeckTaper As Double
            dNeckTaper = 0.0#
            GetExtensions(dNeckTaper, BExtension)
            'turn the break lines back on for the drawing of the yoke
            DrawBackNeckline(BackFinLength, 104, colUBack)
            DrawCenterBack(BackFinLength, BExtension, 104, colUBack)
            gActiveCAD.SetLayer(CInt(-1), 104)
            gActiveCAD.SetColor(CInt(-1), colUBack)
        End If

        'set the back armhole depth depending on the waist style
        If udtStyle.WaistFit = 3 Then
            BArmDepth.Y = gdpFArmDepth.Y
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        End If

        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
        ' need to establish new setting for the location of the front armhole, chest level, chest width
        ' currently using the back settings
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2.0#)) + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        'returns part of the style dialog box and draws the waist shape
        AddLineBP(BArmDepth, BSideWaist)

        'WAIST DARTS STARTS HERE
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        ' WAIST DARTS ENDS HERE

        'draw the back 1/4 skirt for the sheath
        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip)

        'START SIDEBACK
        giBBodySide = 1

        LBArmDepth.X = -(gdBodyWidth + BChest)
        LBArmDepth.Y = BArmDepth.Y


        If udtStyle.WaistFit = 3 Then
            LBSideWaist.X = LBArmDepth.X
        Else
            LBSideWaist.X = -(gdBodyWidth + (BHip - 0.75))
        End If
        LBSideWaist.Y = BSideWaist.Y

        ' The local BNeckPt and ShoulderPt are reused for the left half, reflected about
        ' -gdBodyWidth. From here on they no longer hold right-half values.
        BNeckPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(gdpBNeckPt.X)))
        ShoulderPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(gdpBShldPt.X)))
        ShoulderPt.Y = gdpBShldPt.Y
        LUArmMid.X = ShoulderPt.X + 1.0# / 8.0#
        LUArmMid.Y = ShoulderPt.Y - 3.0# / 4.0#
        LArmscyeTop.X = LUArmMid.X + 1.0# / 4.0# - udtSetting.BChestWidth
        LArmscyeTop.Y = ArmscyeTop.Y

        AddLineBP(BNeckPt, ShoulderPt)

        DrawBackArmhole(BNeckPt, ShoulderPt, LBArmDepth, LUArmMid, LArmscyeTop)

        AddLineBP(LBArmDepth, LBSideWaist)
        If giGarmentType <> 5 Then DrawSheathBackSkirt(LBSideWaist, BHip)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
            AddSeams(104, colUBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)


        'END SIDEBACK
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Cut-out shoulder front. The shoulder is halved, the right half has no shoulder on the body,
    ''' and a separate strap goes on layer 102.
    ''' </summary>
    Friend Sub SheathShoulderCutOutFront()
        ' draws the front bodice bodying for the sheath skirt styles
        Try

            gActiveCAD.SetLayer(CInt(-1), 100)
            gActiveCAD.SetColor(CInt(-1), colUFront)

            giFBodySide = 0

            'Calculate the values for the hemlines
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            'calculate the front side waist point, the front armhole depth and get the front bust dart points
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            'set the side bust dart size and the dart angle 
            'Calculate the angle for the first waist and side waist darts
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            Depth = udtMeas.Cb / 2.0#
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2.0#

            'set the values for the front neck & shoulder points
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y


            'calculate the shoulder length point and draw the line from the neck point to the shoulder length point
            If udtSetting.ShoulderLength > 0.0# Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' The neck point moves to the middle of the shoulder line, which halves both the
            ' shoulder and gdFShLth: a 5 shoulder becomes 2.5.
            LocateMid(ShoulderPt, NeckPt, NeckPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            ' need to establish new setting for the location of the front armhole, chest level, chest width
            ' currently using the back settings
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2.0#)) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' Copies are taken here, before the dart step below. Later changes to the left-half
            ' points do not reach them.
            RArmscyeTop.X = -ArmscyeTop.X
            RArmscyeTop.Y = (ArmscyeTop.Y)
            RArmscyeBottom.X = RArmscyeTop.X
            RArmscyeBottom.Y = RArmscyeTop.Y
            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            RFUDartPoint.X = -FUDartPoint.X
            RFUDartPoint.Y = FUDartPoint.Y
            RUArmMid.X = -UarmMid.X
            RUArmMid.Y = (UarmMid.Y)
            RLArmMid.X = -LArmMid.X
            RLArmMid.Y = (LArmMid.Y)
            Select Case udtStyle.FDarts
                Case 4 To 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select

            DrawBustPt() 'draw the bust point dot
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)

            Select Case udtStyle.FDarts
                Case 1
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X : FSideWaist.Y = SideBottom.Y
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case 2
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X : FSideWaist.Y = SideBottom.Y
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case Else
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End Select

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip)

            'START SIDEBACK
            giFBodySide = 1
            RNeckPt.X = -NeckPt.X
            RNeckPt.Y = NeckPt.Y
            RShoulderPt.X = -ShoulderPt.X
            RShoulderPt.Y = ShoulderPt.Y

            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X

            ' The right half has no shoulder. Its neckline runs from the left neck point to
            ' RArmscyeTop, bowing through a point a quarter toward center front.
            dpP0.X = (RArmscyeTop.X) - 1.0# / 4.0#

            dpP0.Y = RArmscyeTop.Y

            AddArcBP(NeckPt, dpP0, RArmscyeTop)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                Call SetDoNotCopyXData(glEHandle0)
            End If
            ' The same filled rectangle is placed on the strap, so the strap and body match at
            ' RArmscyeTop.
            FilledRectangleMarking(RArmscyeTop) 'draw a rectangle mark
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, RArmscyeTop)
            AddArcBP(RArmscyeTop, RLArmMid, RFArmDepth)


            DrawBustPt() 'draw the bust point dot

            Select Case udtStyle.FDarts
                Case 1, 2
                    DrawFrontUpperDarts(gdpFNeckPt, RFUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, RArmscyeTop, RArmscyeBottom, SideDartCenter, SideDartPt, RFArmDepth)
                    AddLineBP(RFArmDepth, SideTop)
                    ' Single-line If with a colon: both assignments run only for WaistFit 3, and
                    ' the Else covers only the AddLineBP. So no lower side-seam segment is drawn
                    ' for WaistFit 3.
                    If udtStyle.WaistFit = 3 Then RFSideWaist.X = SideBottom.X : RFSideWaist.Y = SideBottom.Y Else AddLineBP(SideBottom, RFSideWaist)
                Case Else
                    AddLineBP(RFArmDepth, RFSideWaist)
            End Select

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(RFSideWaist, FHip)


            ' strap
            gActiveCAD.SetLayer(CInt(-1), 102)
            gActiveCAD.SetColor(CInt(-1), colUSFront)

            AddArcBP(RShoulderPt, RUArmMid, RArmscyeTop)
            AddLineBP(RShoulderPt, RNeckPt)
            dpP0.X = (RArmscyeTop.X) - 1.0# / 4.0#

            dpP0.Y = RArmscyeTop.Y
            LocatePtArc(RArmscyeTop, dpP0, NeckPt, gdFShLth, P0)
            AddArcBP(P0, dpP0, RArmscyeTop)
            FilledRectangleMarking(RArmscyeTop) 'draw a rectangle mark

            AddLineBP(P0, RNeckPt)
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
                AddSeams(100, colUFront, True)
            End If
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
                AddSeams(102, colUSFront, True)
            End If

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' TEXT
            dpP0.X = RNeckPt.X + 1.0# / 4.0#
            dpP0.Y = RNeckPt.Y - 1
            gsPieceName = "Front Strap"
            DrawText(dpP0, 102)
            dpP0.X = 0.0#
            dpP0.Y = 3.0#
            SeparatePieces(102, dpP0)


        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Cut-out shoulder back, with the left half's shoulder moved to a separate strap on layer 105.
    ''' </summary>
    Friend Sub SheathShoulderCutOutBack()
        'draws the back bodie block (torso) for the sheath skirt styles
        Dim BNeckPt As Point2d

        gActiveCAD.SetLayer(CInt(-1), 104)
        gActiveCAD.SetColor(CInt(-1), colUBack)
        giBBodySide = 0

        'Get the torso length, hem depth and waist depth
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb / 2.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'set the back armhole depth depending on the waist style
        If udtStyle.WaistFit = 3 Then
            BArmDepth.Y = gdpFArmDepth.Y
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        End If

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The back neck point is pulled to gdFShLth from the shoulder, matching the halved front
        ' shoulder.
        Locate(ShoulderPt, BNeckPt, gdFShLth, BNeckPt)
        AddLineBP(BNeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 1.0# / 8.0#
        UarmMid.Y = ShoulderPt.Y - 3.0# / 4.0#
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2.0#)) + udtSetting.BChestLevel
        'need to establish new setting for the location of the front armhole, chest level, chest width
        'currently using the back settings
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        'returns part of the style dialog box and draws the waist shape
        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X

        ' Please dont disable lines from OFF as the waist dart must be drawn
        Select Case udtStyle.HemlineSweep
            Case 1, 3
                AddLineBP(BArmDepth, BSideWaist)
            ' For sweep 2 with any fit other than 1 and 2, no seam is drawn and the side waist
            ' sits on the arm depth.
            Case 2
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                    AddLineBP(BArmDepth, BSideWaist)
                Else
                    BSideWaist.X = BArmDepth.X
                    BSideWaist.Y = BArmDepth.Y
                End If
        End Select

        'WAIST DARTS STARTS HERE
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        ' WAIST DARTS ENDS HERE

        'draw the back 1/4 skirt for the sheath

        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip)

        'START SIDEBACK
        giBBodySide = 1
        LBArmDepth.X = -(gdBodyWidth + BChest)
        LBArmDepth.Y = BArmDepth.Y

        ' WaistFit 3 puts the left side waist on the left arm depth, both X and Y.
        If udtStyle.WaistFit = 3 Then
            LBSideWaist.X = LBArmDepth.X
            LBSideWaist.Y = LBArmDepth.Y
        Else
            Select Case udtStyle.WaistFit
                Case 1
                    If udtStyle.NumBTorsoDarts > 0 Then
                        LBSideWaist.X = -(gdBodyWidth + (BHip - 0.75))
                    Else
                        LBSideWaist.X = -(gdBodyWidth + BWaist)
                    End If
                Case 2
                    LBSideWaist.X = -(gdBodyWidth + (BHip - 0.75))
            End Select
            LBSideWaist.Y = BSideWaist.Y
        End If
        LNeckPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(BNeckPt.X)))
        LNeckPt.Y = BNeckPt.Y
        LShoulderPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(ShoulderPt.X)))
        LShoulderPt.Y = ShoulderPt.Y
        LUArmMid.X = LShoulderPt.X + 1.0# / 8.0#
        LUArmMid.Y = LShoulderPt.Y - 3.0# / 4.0#
        LArmscyeTop.X = LUArmMid.X + 0.25 - udtSetting.BChestWidth
        LArmscyeTop.Y = ArmscyeTop.Y
        LLArmMid.X = LArmscyeTop.X
        LLArmMid.Y = LArmscyeTop.Y - 0.25


        ' Back match points use filled circles where the front uses rectangles. The middle point
        ' lies a quarter the opposite way from the front's.
        dpP0.X = (LArmscyeTop.X) + 1.0# / 4.0#
        dpP0.Y = LArmscyeTop.Y
        AddArcBP(BNeckPt, dpP0, LArmscyeTop)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            Call SetDoNotCopyXData(glEHandle0)
        End If
        FilledCircleMarking(LArmscyeTop)
        gdBNeckLength = LENGTHOFARC(BNeckPt, dpP0, LArmscyeTop)

        AddArcBP(LArmscyeTop, LLArmMid, LBArmDepth)
        AddLineBP(LBArmDepth, LBSideWaist)

        'WAIST DARTS STARTS HERE
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        ' WAIST DARTS ENDS HERE

        'draw the back 1/4 skirt for the sheath
        If giGarmentType <> 5 Then DrawSheathBackSkirt(LBSideWaist, BHip)

        ' Back strap on layer 105, built the same way as the front strap.
        gActiveCAD.SetLayer(CInt(-1), 105)
        gActiveCAD.SetColor(CInt(-1), colUSBack)

        AddLineBP(LNeckPt, LShoulderPt)
        AddArcBP(LShoulderPt, LUArmMid, LArmscyeTop)
        FilledCircleMarking(LArmscyeTop)
        dpP0.X = (LArmscyeTop.X) + 1.0# / 4.0#
        dpP0.Y = LArmscyeTop.Y
        LocatePtArc(LArmscyeTop, dpP0, BNeckPt, gdFShLth, P0)
        AddArcBP(LArmscyeTop, dpP0, P0)

        AddLineBP(P0, LNeckPt)



        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = Depth + 2.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = (LShoulderPt.X) + 1.0# / 4.0#
        dpP0.Y = (LShoulderPt.Y) - 1.0#
        gsPieceName = "Back Strap"
        DrawText(dpP0, 105)


        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
            AddSeams(104, colUBack, True)
        End If
        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
            AddSeams(105, colUSBack, True)
        End If


        ' The strap moves with the same X offset as the back, and 3 up.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        dpP0.Y = 3.0#
        SeparatePieces(105, dpP0)

    End Sub
    ''' <summary>
    ''' Drape front. The shoulder line runs flat at neck height and extends by SleeveLength. The
    ''' right half is bare and has only a neckline.
    ''' </summary>
    Friend Sub SheathShoulderDrapeFront()
        ' draws the front bodice bodying for the sheath skirt style
        Try

            gActiveCAD.SetLayer(CInt(-1), 100)
            gActiveCAD.SetColor(CInt(-1), colUFront)
            giFBodySide = 0

            'Calculate the values for the hemlines
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            Depth = udtMeas.Cb / 2.0#
            'calculate the front side waist point, the front armhole depth and get the front bust dart points
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            'set the side bust dart size and the dart angle 
            'Calculate the angle for the first waist and side waist darts
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2.0#

            'set the values for the front neck & shoulder points
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            DrawBustPt() 'draw the bust point dot
            ' Neck at -3, shoulder at -8 and a SleeveLength of 6 end the line at -14, so it is 11
            ' long.
            ShoulderPt.X = (gdpFShldPt.X) - udtSetting.SleeveLength
            ShoulderPt.Y = gdpFNeckPt.Y

            AddLineBP(gdpFNeckPt, ShoulderPt)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                Call SetDoNotCopyXData(glEHandle0)
            End If
            gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
            gdSleeveOverarmLength = gdFShLth 'overarm sleeve needs armhole length
            ' P0 marks the original neck-to-shoulder length along the new line. P1 marks
            ' SleeveLength - 2 from the neck, which is 4 for a SleeveLength of 6.
            LegLength = LINELENGTH(gdpFNeckPt, gdpFShldPt)
            Locate(gdpFNeckPt, ShoulderPt, LegLength, P0)
            FilledCircleMarking(P0)
            Locate(gdpFNeckPt, ShoulderPt, udtSetting.SleeveLength - 2.0#, P1)
            FilledCircleMarking(P1)
            ' From the sleeve end the side drops straight to Y 5, then curves, or runs straight,
            ' to the side waist.
            dpP0.X = ShoulderPt.X
            dpP0.Y = 5.0
            AddLineBP(ShoulderPt, dpP0)
            dpP0.X = ShoulderPt.X
            dpP0.Y = 5.0
            dpP1.X = (ShoulderPt.X) + 1.0# / 4.0#
            dpP1.Y = 5.0
            ' Exact Double comparison: any difference at all takes the arc.
            If dpP0.X = FSideWaist.X Then
                AddLineBP(dpP0, FSideWaist)
            Else
                AddArcBP(dpP0, dpP1, FSideWaist)
            End If
            'WAIST DARTS STARTS HERE

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            'WAIST DARTS ENDS HERE

            'draw the front 1/4 skirt for the sheath
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip)
            giFBodySide = 1
            RNeckPt.X = -NeckPt.X
            RNeckPt.Y = NeckPt.Y
            RShoulderPt.X = -ShoulderPt.X
            RShoulderPt.Y = ShoulderPt.Y
            RArmscyeTop.X = -ArmscyeTop.X
            RArmscyeTop.Y = ArmscyeTop.Y
            RArmscyeBottom.X = RArmscyeTop.X
            RArmscyeBottom.Y = RArmscyeTop.Y
            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            RFUDartPoint.X = -FUDartPoint.X
            RFUDartPoint.Y = FUDartPoint.Y
            RUArmMid.X = -UarmMid.X
            RUArmMid.Y = UarmMid.Y
            RLArmMid.X = -LArmMid.X
            RLArmMid.Y = LArmMid.Y
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X

            ' The right neckline arcs from the left neck point to the right arm depth, through a
            ' point a quarter toward center front.
            dpP0.X = (RFArmDepth.X) - 1.0# / 4.0#
            dpP0.Y = RFArmDepth.Y
            AddArcBP(NeckPt, dpP0, RFArmDepth)
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, RFArmDepth)
            DrawBustPt()
            Select Case udtStyle.FDarts
                Case 1, 2
                    DrawFrontUpperDarts(gdpFNeckPt, RFUDartPoint, SideTop, SideBottom, _
                    ShoulderLeft, ShoulderRight, RArmscyeTop, RArmscyeBottom, SideDartCenter, SideDartPt, RFArmDepth)
                    AddLineBP(RFArmDepth, SideTop)
                    LegLength = LINELENGTH(RFArmDepth, SideTop)
                    AddLineBP(SideBottom, RFSideWaist)
                    gdFSideseamLength = LegLength + LINELENGTH(SideBottom, RFSideWaist)
                Case Else
                    AddLineBP(RFArmDepth, RFSideWaist)
                    gdFSideseamLength = LINELENGTH(RFArmDepth, RFSideWaist)
            End Select


            'WAIST DARTS STARTS HERE
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            'WAIST DARTS ENDS HERE
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(RFSideWaist, FHip)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
                AddSeams(100, colUFront, True)
            End If
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drape back, with a flat shoulder of the front's length and a bare left half.
    ''' </summary>
    Friend Sub SheathShoulderDrapeBack()
        'draws the back bodie block (torso) for the sheath skirt styles
        Dim BNeckPt As Point2d

        gActiveCAD.SetLayer(CInt(-1), 104)
        gActiveCAD.SetColor(CInt(-1), colUBack)
        giBBodySide = 0

        'Get the torso length, hem depth and waist depth
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb / 2.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'set the back armhole depth depending on the waist style
        If udtStyle.WaistFit = 3 Then
            BArmDepth.Y = gdpFArmDepth.Y
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        End If

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The shared gdpBShldPt is flattened to neck height in place. The back shoulder then gets
        ' the front's gdFShLth along that flat line.
        gdpBShldPt.Y = gdpBNeckPt.Y
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
        AddLineBP(gdpBNeckPt, ShoulderPt)
        ' The same marks as the front, measured with the front's original neck-to-shoulder length,
        ' so the two shoulders line up.
        LegLength = LINELENGTH(gdpFNeckPt, gdpFShldPt)
        Locate(gdpBNeckPt, ShoulderPt, LegLength, P0)
        FilledCircleMarking(P0)
        Locate(gdpBNeckPt, ShoulderPt, udtSetting.SleeveLength - 2.0#, P1)
        FilledCircleMarking(P1)

        dpP1.X = ShoulderPt.X
        dpP1.Y = 5.0
        AddLineBP(ShoulderPt, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            Call SetDoNotCopyXData(glEHandle0)
        End If
        dpP0.X = ShoulderPt.X
        dpP0.Y = 5.0
        dpP1.X = (ShoulderPt.X) - 1.0# / 4.0#
        dpP1.Y = 5.0
        If dpP0.X = BSideWaist.X Then
            AddLineBP(dpP0, BSideWaist)
        Else
            AddArcBP(dpP0, dpP1, BSideWaist)
        End If

        'WAIST DARTS STARTS HERE

        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        ' WAIST DARTS ENDS HERE

        'draw the back 1/4 skirt for the sheath
        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip)

        'START SIDEBACK
        giBBodySide = 1

        LBArmDepth.X = -(gdBodyWidth + BChest)
        LBArmDepth.Y = BArmDepth.Y

        If udtStyle.WaistFit = 3 Then
            LBSideWaist.X = LBArmDepth.X
        Else
            LBSideWaist.X = -(gdBodyWidth + (BHip - 0.75))
        End If
        LBSideWaist.Y = BSideWaist.Y
        LNeckPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(BNeckPt.X)))
        LNeckPt.Y = BNeckPt.Y
        LShoulderPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(ShoulderPt.X)))
        LShoulderPt.Y = ShoulderPt.Y
        LUArmMid.X = LShoulderPt.X + 1.0# / 8.0#
        LUArmMid.Y = LShoulderPt.Y - 3.0# / 4.0#
        LArmscyeTop.X = LUArmMid.X + 0.25 - udtSetting.BChestWidth
        LArmscyeTop.Y = ArmscyeTop.Y

        dpP0.X = (LBArmDepth.X) + 1.0# / 4.0#
        dpP0.Y = LBArmDepth.Y

        AddArcBP(BNeckPt, dpP0, LBArmDepth)
        gdBNeckLength = LENGTHOFARC(BNeckPt, dpP0, LBArmDepth)

        AddLineBP(LBArmDepth, LBSideWaist)
        If giGarmentType <> 5 Then DrawSheathBackSkirt(LBSideWaist, BHip)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
            AddSeams(104, colUBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Tank back with a deep two-arc armhole.
    ''' </summary>
    Friend Sub SheathTankBack()
        'draws the back bodie block (torso) for the sheath skirt styles
        Dim BNeckPt As Point2d

        gActiveCAD.SetLayer(CInt(-1), 104)
        gActiveCAD.SetColor(CInt(-1), colUBack)
        giBBodySide = 0

        'Get the torso length, hem depth and waist depth
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb / 2.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'set the back armhole depth depending on the waist style
        If udtStyle.WaistFit = 3 Then
            BArmDepth.Y = gdpFArmDepth.Y
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        End If
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If
        DrawNecklineBack(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(CInt(-1), 104)
        gActiveCAD.SetColor(CInt(-1), colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2.0#)) + udtSetting.BChestLevel
        'need to establish new setting for the location of the front armhole, chest level, chest width
        'currently using the back settings
        dpP0.X = ShoulderPt.X
        dpP0.Y = BArmDepth.Y
        LocateMid(ShoulderPt, dpP0, P0)
        dpP0.X = -(gdBodyWidth)
        dpP0.Y = BArmDepth.Y
        LocateMid(dpP0, BArmDepth, P1)
        P0.X = P1.X
        dpP0.X = (ShoulderPt.X) - 1.0# / 2.0#
        dpP0.Y = (ShoulderPt.Y) - 1.0# / 2.0#
        AddArcBP(ShoulderPt, dpP0, P0)
        gdBArmTop = LENGTHOFARC(ShoulderPt, dpP0, P0)
        dpP0.X = (BArmDepth.X) - 1.0# / 4.0#
        dpP0.Y = BArmDepth.Y
        AddArcBP(P0, dpP0, BArmDepth)
        gdBArmBot = LENGTHOFARC(P0, dpP0, BArmDepth)
        ' Sum of the two arcs: 5 and 4 give 9.
        gdBArmLength = gdBArmTop + gdBArmBot 'back arm length set for garment width at ellipse
        AddLineBP(BArmDepth, BSideWaist)

        'WAIST DARTS STARTS HERE
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        ' WAIST DARTS ENDS HERE

        'draw the back 1/4 skirt for the sheath
        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
            AddSeams(104, colUBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Bandeau front with no shoulder or neckline. The top edge runs across at arm-depth height.
    ''' </summary>
    Friend Sub SheathBandeauFront()
        ' draws the front bodice bodying for the sheath skirt style
        Dim CfTopPt As Point2d

        Try

            gActiveCAD.SetLayer(CInt(-1), 100)
            gActiveCAD.SetColor(CInt(-1), colUFront)
            giFBodySide = 0

            GetExtensions(FExtension, BExtension) 'get the extensions for the bandeau & 1/2 top dress see stylin drawings
            'Calculate the values for rhe length of the bodice
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'calculate the front side waist point, the front armhole depth and get the front bust dart points
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            'set the side bust dart size and the dart angle 
            'Calculate the angle for the first waist and side waist darts
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' The arm depth moves a half toward center front and up by twice BustAdj plus a half,
            ' so a BustAdj of 0.25 lifts it 1.
            FArmDepth.X = (FArmDepth.X) + 1.0# / 2.0#
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2.0# + 1.0# / 2.0#

            'set the top of the center front depending on the collar style
            CfTopPt.X = 0.0#
            ' Collar styles 12, 22 and 23 end the top at arm-depth height. Every other style adds
            ' 1 above it.
            Select Case udtStyle.CollarStyle
                Case 12, 22, 23
                    CfTopPt.Y = FArmDepth.Y
                Case Else
                    CfTopPt.Y = FArmDepth.Y + 1.0#
            End Select
            DrawAlternateCenterFront(CfTopPt, FrontFinLength, FExtension, 100, colUFront)
            DrawBustPt() 'draw the bust point dot

            'draw the top edge of the bandeau
            Select Case udtStyle.CollarStyle
                Case 12, 22, 23
                    dpP0.X = 0.0#
                    dpP0.Y = FArmDepth.Y
                    AddLineBP(dpP0, FArmDepth)
                Case Else
                    dpP0.X = 0.0#
                    dpP0.Y = FArmDepth.Y + 1.0#
                    dpP1.X = FArmDepth.X
                    dpP1.Y = FArmDepth.Y + 1.0#
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = FArmDepth.X
                    dpP0.Y = FArmDepth.Y + 1.0#
                    AddLineBP(dpP0, FArmDepth)
                    dpP0.X = 0.0#
                    dpP0.Y = FArmDepth.Y
                    DrawMarkings(dpP0, FArmDepth)
            End Select

            ' dpP0 is (0, FArmDepth.Y) in both branches, so this is the flat width from center
            ' front to the arm depth.
            gdFNeckLength = LINELENGTH(dpP0, FArmDepth)

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)


            Select Case udtStyle.FDarts
                Case 1

                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X : FSideWaist.Y = SideBottom.Y
                    AddLineBP(FArmDepth, SideTop)

                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case 2
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X : FSideWaist.Y = SideBottom.Y
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case Else
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End Select


            'WAIST DARTS STARTS HERE
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            'WAIST DARTS ENDS HERE

            'draw the front 1/4 skirt for the sheath
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip)
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = FArmDepth.X + 4.0#
            dpP0.Y = FArmDepth.Y - 2.0#
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub
    Friend Sub SheathBandeauBack()
        'draws the back bodie block (torso) for the sheath skirt style
        Dim CbTopPt As Point2d

        gActiveCAD.SetLayer(CInt(-1), 104)
        gActiveCAD.SetColor(CInt(-1), colUBack)
        giBBodySide = 0

        'Get the torso length, hem depth and waist depth
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb / 2.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'set the back armhole depth depending on the waist style
        If udtStyle.WaistFit = 3 Then
            BArmDepth.Y = gdpFArmDepth.Y
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        End If
        ' Set after CalcBackArmDepth, so this X stands. It moves a half toward center back,
        ' matching the front: gdBodyWidth 20 and BChest 9 give -11.5.
        BArmDepth.X = -(gdBodyWidth - BChest + 1.0# / 2.0#)

        'set the top of the center back depending on the collar style
        CbTopPt.X = -gdBodyWidth
        Select Case udtStyle.CollarStyle
            Case 12, 22, 23
                CbTopPt.Y = BArmDepth.Y
            Case Else
                CbTopPt.Y = BArmDepth.Y + 1.0#
        End Select
        DrawAlternateCenterBack(CbTopPt, BackFinLength, BExtension, 104, colUBack)

        'draw the top edge of the bandeau
        Select Case udtStyle.CollarStyle
            Case 12, 22, 23
                dpP0.X = -gdBodyWidth
                dpP0.Y = BArmDepth.Y
                AddLineBP(dpP0, BArmDepth)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = BArmDepth.Y + 1.0#
                dpP1.X = BArmDepth.X
                dpP1.Y = BArmDepth.Y + 1.0#
                AddLineBP(dpP0, dpP1)
                dpP1.X = BArmDepth.X
                dpP1.Y = BArmDepth.Y + 1.0#
                AddLineBP(BArmDepth, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BArmDepth.Y
                DrawMarkings(dpP0, BArmDepth)
        End Select

        ' dpP0 is (-gdBodyWidth, BArmDepth.Y) in both branches, so the length is BChest - 0.5,
        ' which is 8.5 for a BChest of 9.
        gdBNeckLength = LINELENGTH(dpP0, BArmDepth)


        'returns part of the style dialog box and draws the waist shape
        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
        AddLineBP(BArmDepth, BSideWaist)

        'WAIST DARTS STARTS HERE
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        'WAIST DARTS ENDS HERE

        'draw the back 1/4 skirt for the sheath
        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
            AddSeams(104, colUBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' One-piece chemise. The front and back share the side point FArmDepth.
    ''' </summary>
    Friend Sub ChemiseReine()
        'draws the one piece front/back chemise, the shoulder strap, the back binding and the sleeve
        Dim BArmscyeTop, FNeckTop, FHemPt, BNeckTop, BHemPt, FWaistMark, BWaistMark As Point2d
        Dim dSpread As Double = 6.0#

        gActiveCAD.SetLayer(CInt(-1), 100)
        gActiveCAD.SetColor(CInt(-1), colUFront)

        GetChest(FChest, BChest)
        ' Two thirds of Cf, so 18 gives 12; the side point then sits Armdrop lower.
        Depth = udtMeas.Cf / 3.0# * 2.0#
        FrontFinLength = -udtSetting.FinLength

        FArmDepth.X = -FChest
        FArmDepth.Y = Depth - udtSetting.Armdrop

        'front neck & hem points
        FNeckTop.X = gdBodyWidth * 0.25 * dSpread
        FNeckTop.Y = udtMeas.Cf - udtSetting.FNeckDepth
        FHemPt.X = FNeckTop.X
        FHemPt.Y = FrontFinLength

        'back neck & hem points
        BNeckTop.X = FArmDepth.X - gdBodyWidth * 0.25 * dSpread
        BNeckTop.Y = udtMeas.Cb - udtSetting.BNeckDepth
        BHemPt.X = BNeckTop.X
        ' The back hem drops a further TrainLength below the front hem.
        BHemPt.Y = FrontFinLength - udtSetting.TrainLength

        FSideHem.X = FArmDepth.X
        FSideHem.Y = FHemPt.Y

        CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)
        CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, BArmscyeTop, LArmMid, BArmscyeTop)

        ' The back neck top goes level with the back armscye top. The front neck top goes 3 below
        ' the front armscye top.
        BArmscyeTop.Y = ArmscyeTop.Y
        BNeckTop.Y = BArmscyeTop.Y
        FNeckTop.Y = ArmscyeTop.Y - 3.0#

        'center front & center back
        AddLineBP(FNeckTop, FHemPt)
        DrawMarkings(BNeckTop, BHemPt)
        ' With a seam allowance, the center-back marking is extended by SeamAll at each end.
        If udtSetting.SeamAll > 0.0# Then
            dpP0.X = BNeckTop.X
            dpP0.Y = BNeckTop.Y + udtSetting.SeamAll
            DrawMarkings(BNeckTop, dpP0)
            dpP0.X = BHemPt.X
            dpP0.Y = BHemPt.Y - udtSetting.SeamAll
            DrawMarkings(BHemPt, dpP0)
        End If

        'front neckline & strap location
        dpP0.X = FNeckTop.X - 0.25
        dpP0.Y = FNeckTop.Y
        AddArcBP(FNeckTop, dpP0, ArmscyeTop)
        ' The front strap position is StrapWidth along the neckline from the armscye top, marked
        ' with a filled rectangle. The back one is StrapWidth straight in, marked with a filled
        ' circle.
        LocatePtArc(ArmscyeTop, dpP0, FNeckTop, udtSetting.StrapWidth, dpP0)
        FilledRectangleMarking(dpP0)

        'back neckline & strap location
        AddLineBP(BNeckTop, BArmscyeTop)
        dpP0.X = BArmscyeTop.X - udtSetting.StrapWidth
        dpP0.Y = BArmscyeTop.Y
        FilledCircleMarking(dpP0)

        'front & back armholes
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        RectangleMarking(ArmscyeTop)
        LArmMid.X = BArmscyeTop.X
        LArmMid.Y = BArmscyeTop.Y - 0.25
        ' Both armholes end at the shared side point FArmDepth.
        AddArcBP(BArmscyeTop, LArmMid, FArmDepth)
        CircleMarking(BArmscyeTop)

        'hemline
        AddLineBP(FHemPt, FSideHem)
        ' The hem curves from the front side hem to the lower back hem, and the two arcs meet at
        ' the midpoint.
        LocateMid(FSideHem, BHemPt, P0)
        dpP0.X = BHemPt.X + 0.25
        dpP0.Y = BHemPt.Y
        AddArcBP(BHemPt, dpP0, P0)
        dpP0.X = FSideHem.X - 0.25
        dpP0.Y = FSideHem.Y
        AddArcBP(FSideHem, dpP0, P0)

        'waist markings
        FWaistMark.X = FNeckTop.X
        FWaistMark.Y = 0.0#
        BWaistMark.X = BNeckTop.X
        BWaistMark.Y = 0.0#
        DrawMarkings(FWaistMark, BWaistMark)
        FWaistMark.X = FNeckTop.X
        FWaistMark.Y = udtSetting.RaiseWaist
        BWaistMark.X = BNeckTop.X
        BWaistMark.Y = udtSetting.RaiseWaist
        DrawMarkings(FWaistMark, BWaistMark)
        dpP0.X = FWaistMark.X
        dpP0.Y = -2.0#
        RectangleMarking(dpP0)

        dpP0.X = FArmDepth.X + 2.0#
        dpP0.Y = FArmDepth.Y
        gsPieceName = "Front/Back"
        DrawStyleText(dpP0, 100)

        'shoulder strap
        gActiveCAD.SetLayer(CInt(-1), 101)
        gActiveCAD.SetColor(CInt(-1), colUCFront)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        ' The strap length is gdFArmTop + gdBArmTop + 3: 4 and 5 give 12.
        dpP1.X = gdFArmTop + gdBArmTop + 3.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        FilledCircleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = udtSetting.StrapWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdFArmTop + gdBArmTop + 3.0#
        dpP0.Y = 0.0#
        dpP1.X = gdFArmTop + gdBArmTop + 3.0#
        dpP1.Y = udtSetting.StrapWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = udtSetting.StrapWidth
        dpP1.X = (gdFArmTop + gdBArmTop + 3.0#) / 2.0#
        ' The upper edge dips 3/8 at the middle. Its end marks use the same circle and rectangle
        ' shapes as the body.
        dpP1.Y = udtSetting.StrapWidth - 3.0# / 8.0#
        dpP2.X = gdFArmTop + gdBArmTop + 3.0#
        dpP2.Y = udtSetting.StrapWidth
        AddArcBP(dpP0, dpP1, dpP2)
        FilledRectangleMarking(dpP1)
        CircleMarking(dpP0)
        RectangleMarking(dpP2)

        dpP0.X = dpP1.X
        dpP0.Y = udtSetting.StrapWidth / 2.0#
        gsPieceName = "Shoulder Strap"
        DrawText(dpP0, 101)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
            AddSeams(100, colUFront, True)
        End If
        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then
            AddSeams(101, colUCFront, True)
        End If

        'back binding
        gdFacingWidth = BChest * 2.0#
        gdFacingLength = 1.0#
        gsPieceName = "Back Binding"
        GeneralFacing(True, False)

        ChemiseSleeve()

        dpP0.X = 0.0#
        dpP0.Y = 20.0#
        SeparatePieces(101, dpP0)
        dpP0.X = -(BChest * 2.5)
        dpP0.Y = 20.0#
        SeparatePieces(129, dpP0)
        dpP0.X = FNeckTop.X + 10.0#
        dpP0.Y = 0.0#
        SeparatePieces(119, dpP0)
    End Sub
    ''' <summary>
    ''' Mock-wrap front. The left half goes on layer 100 and an upper-front overlay on layer 131.
    ''' </summary>
    Friend Sub SheathMockWrapFront()
        ' This local P0 hides the module-level P0.
        Dim P0 As Point2d
        Dim FSlvCapdepth As Double
        Dim iReturnVal As Long

        Try

            gActiveCAD.SetLayer(CInt(-1), 100)
            gActiveCAD.SetColor(CInt(-1), colUFront)
            giFBodySide = 0

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist) 'This is needed for apparel cad patterns.
            ' Depth still holds whatever the last routine left in it. Only the next line uses
            ' FSlvCapdepth, and that line subtracts the old Depth back out.
            FSlvCapdepth = Depth + 1.0 - udtMeas.Cb / 2.0#
            ' The entry value of Depth cancels out here. FSlvCapdepth is Depth + 1 - Cb/2, so
            ' Depth ends up as Cb/2 - 5/8 whatever it held before. A Cb of 17 gives 8.5 - 0.625 =
            ' 7.875.
            Depth -= FSlvCapdepth - 3.0# / 8.0#  'back depth is 1 back from the apex of the bust
            SideDartAngle = 0.0#

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            ' The arm depth lies Armdrop along the line from the chest point toward the hip at hem
            ' level, then is raised a half.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 1.0# / 2.0#
            ' The waist level is forced to Y 0 after GetFrontSideWaist.
            FSideWaist.Y = 0.0

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Calculate the neckline curve & font upper shoulder point
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Keep a record of the starting neck point
            LNeckPt.X = NeckPt.X
            LNeckPt.Y = NeckPt.Y

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2.0#)) + udtSetting.FChestLevel

            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            'Calcultate the line to locate armhole on certain sizes.
            If udtMeas.ChestCir > 45.0# Then
                LArmMid.X = FArmDepth.X + 1.0# / 4.0#
                LArmMid.Y = FArmDepth.Y
            Else
                LArmMid.X = ArmscyeTop.X
                LArmMid.Y = ArmscyeTop.Y - 1.0# / 4.0#
            End If

            'draw the left bust point dot
            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            'draw the line from the armpit to the top of the waist dart
            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X : FSideWaist.Y = FArmDepth.Y Else AddLineBP(FArmDepth, FSideWaist)

            dpP0.X = -3.0
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'WAIST DARTS STARTS HERE
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            'WAIST DARTS ENDS HERE
            'draw the front 1/4 skirt for the sheath
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip)

            'START SIDEBACK AND LAYER 131
            giFBodySide = 1

            DrawBustPt() 'draw the bust point dot

            ArmscyeTop.X = -ArmscyeTop.X
            FArmDepth.X = -FArmDepth.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X

            ' P0 is halfway up the side. For WaistFit 3 it is on the vertical under the arm depth
            ' (an arm depth at 8 gives 4). Otherwise it is the midpoint of the side seam, and the
            ' seam's lower half is drawn.
            Select Case udtStyle.WaistFit
                Case 3
                    dpP0.X = FArmDepth.X
                    dpP0.Y = 0.0
                    LocateMid(dpP0, FArmDepth, P0)
                Case Else
                    LocateMid(FSideWaist, FArmDepth, P0)
                    AddLineBP(P0, FSideWaist)
            End Select


            ' establish fd's to actually lay out
            Locate(NeckPt, ShoulderPt, 1.0# / 4.0#, CfNeckPt)
            'need to locate new CfNeck point that equals LNeck

            LinePt(NeckPt, CfNeckPt, 1.0# / 4.0#, gdRAngle, CfNeckPt)

            'draw from the center front arc from neck to dart
            AddArcBP(NeckPt, CfNeckPt, P0)

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            ' With WaistFit 3 the skirt hangs from P0, because FSideWaist sits on the arm depth.
            If giGarmentType <> 5 Then
            Select Case udtStyle.WaistFit
                Case 3
                    DrawSheathFrontSkirt(P0, FHip)
                Case Else
                    DrawSheathFrontSkirt(FSideWaist, FHip)
            End Select
            End If
            ' Here seams are added for every garment type, including 5.
            If udtSetting.SeamAll > 0.0# Then
                AddSeams(100, colUFront, True)
            End If

            ' FILLING IN LAYER 131
            gActiveCAD.SetLayer(CInt(-1), 131)
            gActiveCAD.SetColor(CInt(-1), colYFront)

            NeckPt.X = -NeckPt.X
            ShoulderPt.X = -ShoulderPt.X
            LArmMid.X = -LArmMid.X
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)


            ' NOTE: NO Rotation on mock wrap
            dpP1.X = 0
            dpP1.Y = 20.0#
            dpP2.X = 0
            dpP2.Y = -20.0#

            ' Determine where the line intersects the front neck location.

            FindArcInt(dpP1, dpP2, LNeckPt, CfNeckPt, P0, Int1, dpP0, iReturnVal)
            LegLength = LENGTHOFARC(LNeckPt, CfNeckPt, Int1)
            LocatePtArc(LNeckPt, CfNeckPt, Int1, LegLength + 1.0# / 4.0#, dpP0)

            AddArcBP(Int1, dpP0, P0)

            gdpInt1.X = Int1.X
            gdpInt1.Y = Int1.Y
            CfNeckPt.X = -CfNeckPt.X
            AddArcBP(NeckPt, CfNeckPt, Int1)

            CircleMarking(Int1)

            AddLineBP(FArmDepth, P0)

            ' The Int1 circle goes on layer 100 as well, so the overlay and the front line up.
            ' Layer 131 is then made active again.
            gActiveCAD.SetLayer(CInt(-1), 100)
            gActiveCAD.SetColor(CInt(-1), colUFront)
            CircleMarking(Int1)

            gActiveCAD.SetLayer(CInt(-1), 131)
            gActiveCAD.SetColor(CInt(-1), colYFront)

            If udtSetting.SeamAll > 0.0# Then
                AddSeams(131, colYFront, True)
            End If


            dpP0.X = 3.0
            dpP0.Y = FArmDepth.Y + 3.0
            gsPieceName = "Upper Front"
            DrawStyleText(dpP0, 131)
            dpP0.X = 3.0
            dpP0.Y = 3.0
            SeparatePieces(131, dpP0)


        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub


End Module
