' Drafts the pattern pieces for several sundress styles: a plain sheath, a sheath with a waist
' seam, a sheath with gathers, a gathered bodice with a separate skirt, and a princess sheath.
' Each routine builds points from udtMeas and udtSetting and then draws lines and arcs with
' AddLineBP and AddArcBP onto numbered pieces: 100 for the front, 104 for the back, and 102 and
' 105 for the skirts. Most front routines end by calling their back routine. The back reads state
' the front left in module fields and globals, such as gdFSideseamLength, so that both side seams
' come out the same length. The dpP points are scratch values that every step overwrites.
Option Strict Off
Option Explicit On
Module modSheathSundress

    ' ------ Declarations to build and draw the Simplest sundress Pattern ----- '
    Dim BArmDepth As Point2d

    ''' <summary>
    ''' These module-level points and lengths are shared by all the routines and keep their values
    ''' between calls. The Get and Calc helpers receive them as arguments, and later statements read
    ''' them as the results.
    ''' </summary>
    Dim FLDartPoint As Point2d, BUDartPoint As Point2d
    Dim ArmscyeTop As Point2d, ArmscyeBottom As Point2d, ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d, NeckPt As Point2d, CbNeckPt As Point2d
    Dim SideDartAngle As Double, BackFinLength As Double, SideFrontFinLength As Double
    Dim SideBackFinLength As Double, BWDart As Double
    Dim SideDartCenter As Point2d, SideDartPt As Point2d
    Dim WaistDartPt As Point2d, WaistDartCenter As Point2d, SideTop As Point2d
    Dim SideBottom As Point2d, WaistLeftDart As Point2d, WaistRightDart As Point2d, BSideWaist As Point2d
    ''' <summary>
    ''' Scratch points reused for nearly every line, arc and label position. Their values only
    ''' matter until the next drawing call.
    ''' </summary>
    Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Dim FChest As Double, BChest As Double, Depth As Double, FWaist As Double, FSideWaist As Point2d
    Dim FUDartPoint As Point2d, LegLength As Double, P0 As Point2d, FrontFinLength As Double
    Dim FHip As Double, BHip As Double, dAngle As Double, FArmDepth As Point2d
    Dim BustAdj As Double, BWaist As Double, FExtension As Double, BExtension As Double
    Dim CfNeckPt As Point2d
    ''' <summary>
    ''' Filled by GetLayer and passed to the skirt drawing helpers so a skirt lands on the same
    ''' layer as its bodice.
    ''' </summary>
    Dim iLayerNum As Integer
    Dim colLayerColor As System.Drawing.Color

    ''' <summary>
    ''' Draws the sheath front, then the back, and only then the front label. The label call
    ''' therefore comes after the back routine has finished.
    ''' </summary>
    Friend Sub SundressSheathFront()

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        BustCupAdjustment(BustAdj)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

        ' Any neckline other than 3 or 22 is reset to 3. The Select below therefore only handles 3
        ' and, through Case Else, 22.
        If udtStyle.FNeckline <> 3 And udtStyle.FNeckline <> 22 Then udtStyle.FNeckline = 3
        CfNeckPt.X = 0
        ' Neck height is two thirds of the center front length plus 0.5 plus the setting. For
        ' example, Cf 15 and FNeckDepth 1 give 10 + 0.5 + 1 = 11.5.
        CfNeckPt.Y = udtMeas.Cf / 3 * 2 + 0.5 + udtSetting.FNeckDepth
        ' Replaces the Y that CalcSheathSideBustDart produced and keeps its X. For example, Cf 15
        ' and Armdrop 1 put the armhole at height 9.
        FArmDepth.Y = udtMeas.Cf / 3 * 2 - udtSetting.Armdrop
        Call GetExtensions(FExtension, BExtension)
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

        GetLayer(iLayerNum, colLayerColor, 1)

        'Dart

        DrawBustPt()

        Select Case udtStyle.FNeckline
            Case 3
                ' The strap top sits 2 above the neck point and is centered 1 unit outward from
                ' the dart point's X, StrapWidth wide. For example, FUDartPoint.X -3.5 and
                ' StrapWidth 1 give strap edges at -4 and -5.
                dpP0.X = FUDartPoint.X - 1 + udtSetting.StrapWidth / 2
                dpP0.Y = CfNeckPt.Y + 2

                dpP1.X = FUDartPoint.X - 1 - udtSetting.StrapWidth / 2
                dpP1.Y = CfNeckPt.Y + 2

                ' Strap top first, then the neckline edge from center front to the inner strap
                ' edge, then the armhole edge from the outer strap edge down to the arm depth.
                AddLineBP(dpP0, dpP1)
                AddLineBP(CfNeckPt, dpP0)
                AddLineBP(dpP1, FArmDepth)
            Case Else
                ' A scoop from the center front neck to the arm depth, with the arc guided by a
                ' point 0.25 to the left at neck height.
                dpP1.X = CfNeckPt.X - 0.25
                dpP1.Y = CfNeckPt.Y

                Call AddArcBP(CfNeckPt, dpP1, FArmDepth)
        End Select

        ' The side seam uses the side dart points computed earlier, so those must be calculated
        ' before this call.
        DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

        DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
        If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

        ' No skirt is drawn when giGarmentType is 5; the seam allowance below is skipped for that
        ' type as well.
        If giGarmentType <> 5 Then
            DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
        End If

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

        SundressSheathBack()
        dpP0.X = -4
        dpP0.Y = FArmDepth.Y
        gsPieceName = "Front"
        DrawStyleText(dpP0, 100)

    End Sub
    ''' <summary>
    ''' Drafts the sheath back, making its side seam as long as gdFSideseamLength, then moves the
    ''' piece aside with SeparatePieces.
    ''' </summary>
    Friend Sub SundressSheathBack()
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        Depth = udtMeas.Cf / 3 * 2

        ' The chest point sits BChest minus 0.5 in from the center back line at -gdBodyWidth. For
        ' example, gdBodyWidth 20 and BChest 9 give X = -11.5.
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth

        ' The side waist sits BHip minus 0.75 in from center back at waist height 0. For example,
        ' gdBodyWidth 20 and BHip 10 give X = -10.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        'LOCATE point BArmDepth on right vertical at distance gdFSideseamLength
        'from the left corner of the front waist.  This locates BArmDepth on the
        'diagonal from FArmDepth.  This is for same back sideseam length as front.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ''Back Piece
        ''---------------------------------'

        Dim CbNeck As Point2d
        ' The center back neck point sits on the center back line at the height of the relocated
        ' arm depth.
        CbNeck.X = -gdBodyWidth
        CbNeck.Y = BArmDepth.Y
        Call GetExtensions(FExtension, BExtension)

        Call DrawAlternateCenterBack(CbNeck, BackFinLength, BExtension, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        ' Straight top edge from the arm depth across to center back.
        dpP1.X = -gdBodyWidth
        dpP1.Y = BArmDepth.Y
        AddLineBP(BArmDepth, dpP1)
        ' Published in a global so the arm depth point can be read after this routine ends.
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y
        Call DrawSheathBackSideseam(BArmDepth, BSideWaist)

        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        ' For type 3, only ULength 4 gets a back skirt; otherwise a straight waist line closes the
        ' bodice. For type 5, that waist line is drawn only when ULength is 1. Every other type
        ' gets the skirt.
        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength

                    Case 4

                        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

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
                DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End Select


        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        ' The offset comes from GetSeparatePiecesBackOffset. Its X is kept in gdBackXOffset after
        ' the piece is moved.
        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X


    End Sub


    ''' <summary>
    ''' Waist-seam sheath. The front side seam runs straight from arm depth to waist, and the skirt
    ''' is drawn by the ForWaist helpers. Any exception is reported through GeneralError with this
    ''' method's name.
    ''' </summary>
    Friend Sub SundressSheathWaistFront()
        Try

            GetLayer(iLayerNum, colLayerColor, 1)
            BustCupAdjustment(BustAdj)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            'Front
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            If udtStyle.FNeckline <> 3 And udtStyle.FNeckline <> 22 Then udtStyle.FNeckline = 3
            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf / 3 * 2 + 0.5 + udtSetting.FNeckDepth
            FArmDepth.Y = udtMeas.Cf / 3 * 2 - udtSetting.Armdrop
            Call GetExtensions(FExtension, BExtension)
            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

            DrawBustPt()

            'LOCATING TEMPORARY SIDESEAM POINT PLACED BY HEMLINE FLARE
            dpP1.X = -(FHip - 0.75)
            ' A temporary hip point at the side, FHip minus 0.75 from center front, at waist
            ' height.
            dpP1.Y = 0

            ' The distance from the dart point to that hip point is kept so the swung point stays
            ' the same distance away.
            LegLength = LINELENGTH(dpP1, FUDartPoint)

            ' Places FSideWaist LegLength from FUDartPoint, turned by the negative side dart angle
            ' from the line to the hip point, which carries the side dart's opening into the
            ' waist.
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)

            Select Case udtStyle.FNeckline
                Case 3
                    dpP0.X = FUDartPoint.X - 1 + udtSetting.StrapWidth / 2
                    dpP0.Y = CfNeckPt.Y + 2

                    dpP1.X = FUDartPoint.X - 1 - udtSetting.StrapWidth / 2
                    dpP1.Y = CfNeckPt.Y + 2

                    AddLineBP(dpP0, dpP1)
                    AddLineBP(CfNeckPt, dpP0)
                    AddLineBP(dpP1, FArmDepth)
                Case Else
                    dpP1.X = CfNeckPt.X - 0.25
                    dpP1.Y = CfNeckPt.Y

                    Call AddArcBP(CfNeckPt, dpP1, FArmDepth)
            End Select

            ' This straight side seam's length goes into gdFSideseamLength, which
            ' SundressSheathBack uses to give the back the same side seam length.
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0
            ' HemlineSweep 2 always takes the flared skirt. Otherwise the garment type and ULength
            ' decide whether a straight skirt is drawn or only the darts.
            If udtStyle.HemlineSweep = 2 Then

                If udtStyle.NumFTorsoDarts > 0 Then SheathFrontDartsForWaist(SideDartAngle)
                SheathFlaredSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist, FHip)
            Else
                Select Case giGarmentType
                    Case 3

                        Select Case udtStyle.ULength
                            Case 4
                                If udtStyle.NumFTorsoDarts > 0 Then SheathFrontDartsForWaist(SideDartAngle)
                                SheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist)
                            Case Else
                                ' For type 3 with a ULength other than 4, only the waist darts are
                                ' drawn and no skirt follows.
                                If udtStyle.NumFTorsoDarts > 0 Then SheathFrontDartsForWaistDresses(SideDartAngle, FSideWaist)

                        End Select
                    Case 5

                        If udtStyle.ULength = 1 Then
                            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontDartsForWaistDresses(SideDartAngle, FSideWaist)
                        End If
                    Case Else

                        If udtStyle.NumFTorsoDarts > 0 Then SheathFrontDartsForWaist(SideDartAngle)
                        SheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist)
                End Select
            End If
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)


            dpP0.X = -4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)


            'Back
            SundressSheathBack()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    Friend Sub SheathSundressGathersFront()
        ' The end point of the side seam, placed at a fixed seam length from the arm depth.
        Dim FSideLength As Point2d
        Try

            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2

            ' Overrides the dart point from GetFrontDartPoint. For example, DartPtHorz 3.5, Cf 15,
            ' DartPtVert 3 and BustAdj 0.25 give (-3.5, 15.0).
            FUDartPoint.X = -udtSetting.DartPtHorz
            FUDartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            ' Lowers all three waist dart points by the blousing amount.
            WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
            WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing
            WaistDartCenter.Y = WaistDartCenter.Y - udtSetting.Blousing

            ' Waist length is the span from the left empire dart to the side waist, plus the right
            ' empire dart's distance from the center front line at X 0.
            gdFWaistLength = LINELENGTH(gdpEmpireFLDart, FSideWaist) + Math.Abs(gdpEmpireFRDart.X)

            CfNeckPt.X = 0
            CfNeckPt.Y = (udtMeas.Cf / 3) * 2 + 0.5 + udtSetting.FNeckDepth
            FArmDepth.Y = (udtMeas.Cf / 3) * 2 - udtSetting.Armdrop

            Call GetExtensions(FExtension, BExtension)

            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

            Select Case udtStyle.FNeckline

                Case 3

                    dpP0.X = FUDartPoint.X - 1 + udtSetting.StrapWidth / 2
                    dpP0.Y = CfNeckPt.Y + 2

                    dpP1.X = FUDartPoint.X - 1 - udtSetting.StrapWidth / 2
                    dpP1.Y = CfNeckPt.Y + 2

                    AddLineBP(dpP0, dpP1)
                    AddLineBP(CfNeckPt, dpP0)
                    AddLineBP(dpP1, FArmDepth)

                Case Else

                    dpP1.X = CfNeckPt.X - 0.25
                    dpP1.Y = CfNeckPt.Y
                    Call AddArcBP(CfNeckPt, dpP1, FArmDepth)
            End Select


            'Dart
            DrawBustPt()

            ' A type 3 garment swings the side by the side dart angle, so FSideWaist matches P0.
            ' Other types use the angle for 1.3 times HemFlare across a vertical span of Cf.
            Select Case giGarmentType ' Can either be Dress or UnderDress

                Case 3

                    dAngle = SideDartAngle

                Case Else

                    dpP0.X = 0
                    dpP0.Y = 0
                    dpP1.X = 0
                    dpP1.Y = udtMeas.Cf
                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare * 1.3)

            End Select

            'BY REMOVING THE FIRST FLARE INCREMENT THE FRONT UPPER PATTERN
            ' FITS BETTER WITH THE BACK UPPER PATTERN UP TO THE EMPIRE WAIST.
            dpP1.X = FArmDepth.X
            ' The side reference point is directly below the arm depth, at the front skirt length.
            dpP1.Y = FrontFinLength


            LegLength = LINELENGTH(dpP1, FUDartPoint)
            'TEMPORARY SIDESEAM POINT
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
            'THIS MAY BE TEMPORARY
            gdFSideseamLength = LINELENGTH(FArmDepth, P0)

            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)
            ' Cuts the swung side line at the measured seam length. The side seam then keeps the
            ' same length even when dAngle differs from SideDartAngle.
            Locate(FArmDepth, FSideWaist, gdFSideseamLength, FSideLength)

            AddLineBP(FArmDepth, FSideLength)

            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = -0.25
            dpP1.Y = FrontFinLength

            ' The hem runs as an arc from the center front at the skirt length to the bottom of
            ' the side seam.
            AddArcBP(dpP0, dpP1, FSideLength)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FUDartPoint.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)


            'Back
            SheathSundressGathersBack()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Must run after SheathSundressGathersFront. It depends on that routine's gdFSideseamLength
    ''' and on the FSideWaist it computed.
    ''' </summary>
    Friend Sub SheathSundressGathersBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetBackDartPoint(BUDartPoint, dpP0)
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        Depth = udtMeas.Cf / 3 * 2
        ' BHip is set by GetHip in SheathSundressGathersFront, the only caller of this routine.
        BWDart = GetBackDartWidth(BWaist, BHip)

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' The chest point is moved along the line toward the side waist by Armdrop, which lowers
        ' the armhole.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        Locate(BArmDepth, BSideWaist, udtSetting.Armdrop, BArmDepth)

        ' Dart legs are centered on the back dart point's X, BWDart apart, at the back skirt
        ' length. For example, BUDartPoint.X -16 and BWDart 1 give -16.5 and -15.5.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = BackFinLength
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = BackFinLength

        ' The back waist length is the dart position setting plus the span from the right dart leg
        ' to the side waist.
        gdBWaistLength = udtSetting.BTorsoDartPosition + LINELENGTH(WaistRightDart, BSideWaist)
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = BArmDepth.Y

        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        AddLineBP(dpP0, BArmDepth)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf
        ' Turns 5 units across a vertical span of Cf into an angle, which swings the side waist
        ' outward about the arm depth.
        dAngle = INCHtoRAD(dpP0, dpP1, 5)
        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        LinePt(BArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)
        ' After the swing, the side seam is cut to the front side seam length so the two seams
        ' match.
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)
        AddLineBP(BArmDepth, BSideWaist)

        ' Closes the bottom edge: an arc from the side waist to the left dart leg, then a straight
        ' line to center back.
        dpP1.X = WaistLeftDart.X + 0.25
        dpP1.Y = WaistLeftDart.Y
        AddArcBP(BSideWaist, dpP1, WaistLeftDart)
        dpP1.X = -gdBodyWidth
        dpP1.Y = WaistLeftDart.Y
        AddLineBP(WaistLeftDart, dpP1)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)


        ' Moves the back left by three times HemFlare. For example, HemFlare 2 shifts it by -6.
        dpP0.X = -(udtSetting.HemFlare * 3)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

    End Sub


    ''' <summary>
    ''' Draws a gathered bodice front (piece 100) and a separate skirt front on layer 7 (piece 102).
    ''' The skirt is as wide as the bodice waist curve is long.
    ''' </summary>
    Friend Sub GatheredSundressFront()
        Try

            GetLayer(iLayerNum, colLayerColor, 1)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, dpP0)
            ' Quarter measurements with ease. For example, ChestCir 36 gives FChest 9.5 and BChest
            ' 9, and WaistCir 28 gives FWaist 7.375 and BWaist 6.625.
            FChest = udtMeas.ChestCir / 4 + 0.5
            BChest = udtMeas.ChestCir / 4
            FWaist = udtMeas.WaistCir / 4 + 0.375
            BWaist = udtMeas.WaistCir / 4 - 0.375
            Depth = udtMeas.Cf / 3 * 2
            CalcBodiceSideBustDart(WaistLeftDart, WaistRightDart, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt, WaistDartCenter, WaistDartPt)

            ' Swings the left dart leg and the side waist about the dart point by the side dart
            ' angle, which closes the side bust dart.
            dAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
            LegLength = LINELENGTH(FSideWaist, FUDartPoint)
            LinePt(FUDartPoint, FSideWaist, LegLength, -dAngle, FSideWaist)
            ' Both dart legs are cut back to BustRadius from the dart point.
            Locate(FUDartPoint, WaistRightDart, udtMeas.BustRadius, WaistRightDart)
            Locate(FUDartPoint, WaistLeftDart, udtMeas.BustRadius, WaistLeftDart)
            ' Builds a short line at a right angle to the left dart leg. FindInt then intersects
            ' it with the side seam line to give the final side waist.
            Locate(WaistLeftDart, FUDartPoint, 1, P0)
            LinePt(WaistLeftDart, P0, 1, gdRAngle, P0)
            FindInt(WaistLeftDart, P0, FArmDepth, FSideWaist, FSideWaist)
            ' The skirt length is measured downward from the waist level of the right dart leg, so
            ' it is a negative Y.
            FrontFinLength = -(udtSetting.FinLength + WaistRightDart.Y)


            ' Moves the armhole and side waist 4 further from center front. GatheredSundressBack
            ' adds the same 4 to its points.
            FArmDepth.X = FArmDepth.X - 4
            FSideWaist.X = FSideWaist.X - 4

            dpP0.X = 0
            dpP0.Y = Depth + 1.5
            dpP1.X = 0
            dpP1.Y = WaistRightDart.Y

            DrawCF(dpP0, dpP1)

            dpP0.X = -0.125
            dpP0.Y = Depth
            DrawPlaceOnFoldText(dpP0, gdRAngle)

            ' The neckline is an arc from center front, 1.5 above Depth, to half the front chest
            ' width, 1 above Depth.
            dpP0.X = 0
            dpP0.Y = Depth + 1.5
            dpP1.X = -0.25
            dpP1.Y = Depth + 1.5
            dpP2.X = -FChest / 2
            dpP2.Y = Depth + 1
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -FChest / 2
            dpP0.Y = Depth + 1
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y
            AddArcBP(dpP0, dpP1, FArmDepth)
            AddLineBP(FArmDepth, FSideWaist)

            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y - 0.05

            AddArcBP(FSideWaist, dpP1, WaistLeftDart)
            ' The side portion of the waist curve is measured first. LegLength holds that length
            ' until the second arc is added.
            LegLength = LENGTHOFARC(FSideWaist, dpP1, WaistLeftDart)

            dpP0.X = WaistRightDart.X - 0.25
            dpP0.Y = WaistRightDart.Y
            dpP1.X = 0
            dpP1.Y = WaistRightDart.Y
            AddArcBP(dpP1, dpP0, WaistLeftDart)
            ' The sum of both waist arcs becomes the width of the skirt front.
            gdFWaistLength = LegLength + LENGTHOFARC(dpP1, dpP0, WaistLeftDart)

            GetLayer(iLayerNum, colLayerColor, 7)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = FrontFinLength

            DrawCF(dpP0, dpP1)

            dpP0.X = -0.125
            dpP0.Y = -3
            DrawPlaceOnFoldText(dpP0, gdRAngle)
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -gdFWaistLength
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            ' HemlineSweep 2 swings the skirt side outward by the HemFlare angle and draws the hem
            ' as an arc. Otherwise the skirt is a plain rectangle. Either way, the hem length goes
            ' into gdFHemline.
            Select Case udtStyle.HemlineSweep

                Case 2

                    dpP0.X = -gdFWaistLength
                    dpP0.Y = 0
                    dpP1.X = -gdFWaistLength
                    dpP1.Y = FrontFinLength
                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
                    LinePt(dpP0, dpP1, FrontFinLength, -dAngle, P0)
                    AddLineBP(dpP0, P0)
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = -0.25
                    dpP1.Y = FrontFinLength

                    AddArcBP(dpP0, dpP1, P0)

                    gdFHemline = LENGTHOFARC(dpP0, dpP1, P0)

                Case Else

                    dpP0.X = -gdFWaistLength
                    dpP0.Y = 0
                    dpP1.X = -gdFWaistLength
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = -gdFWaistLength
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1)

            End Select ' Hemline flair

            dpP0.X = -4
            dpP0.Y = FArmDepth.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = -4
            dpP0.Y = -3
            gsPieceName = "Skirt Front"
            DrawText(dpP0, 102)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The FArmDepth here is the parameter, not the module field, and its X is replaced below.
    ''' FSideLength gives the back side seam length.
    ''' </summary>
    Friend Sub GatheredSundressBack(FArmDepth As Point2d, FSideLength As Double)
        GetLayer(iLayerNum, colLayerColor, 2)

        FChest = udtMeas.ChestCir / 4 + 0.5
        BChest = udtMeas.ChestCir / 4
        FWaist = udtMeas.WaistCir / 4 + 0.375
        BWaist = udtMeas.WaistCir / 4 - 0.375
        Depth = udtMeas.Cf / 3 * 2

        ' Both points start at the same height. Locate then places the side waist FSideLength from
        ' the arm depth along the line between them.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = Depth
        FArmDepth.X = -(gdBodyWidth - BChest)
        Locate(FArmDepth, BSideWaist, FSideLength, BSideWaist)

        ' Shifts the side seam 4 toward center back, matching the 4 the front subtracts.
        FArmDepth.X = FArmDepth.X + 4
        BSideWaist.X = BSideWaist.X + 4

        AddLineBP(FArmDepth, BSideWaist)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        dpP1.X = -gdBodyWidth
        dpP1.Y = FArmDepth.Y + 1
        DrawCB(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 0.125)
        dpP0.Y = FArmDepth.Y - 2
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        dpP0.X = -gdBodyWidth
        dpP0.Y = FArmDepth.Y + 1
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = FArmDepth.Y + 1

        AddArcBP(dpP0, dpP1, FArmDepth)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        AddLineBP(dpP0, BSideWaist)

        ' The back waist width, measured from center back, which sets the width of the skirt back.
        gdBWaistLength = LINELENGTH(dpP0, BSideWaist)

        ' Layer 8 holds the skirt back, which reuses the front's FrontFinLength as its length.
        GetLayer(iLayerNum, colLayerColor, 8)

        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        dpP1.X = -gdBodyWidth
        dpP1.Y = FrontFinLength
        DrawCB(dpP0, dpP1)


        dpP0.X = -(gdBodyWidth - 0.125)
        dpP0.Y = -2
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        dpP1.X = -(gdBodyWidth - gdBWaistLength)
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        Select Case udtStyle.HemlineSweep

            Case 2

                dpP0.X = -(gdBodyWidth - gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - gdBWaistLength)
                dpP1.Y = FrontFinLength
                dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
                ' Uses a positive angle where the front uses a negative one, so the flare mirrors
                ' toward the opposite side.
                LinePt(dpP0, dpP1, FrontFinLength, dAngle, P0)
                AddLineBP(dpP0, P0)
                dpP0.X = -gdBodyWidth
                dpP0.Y = FrontFinLength
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = FrontFinLength

                AddArcBP(dpP0, dpP1, P0)

                gdBHemline = LENGTHOFARC(dpP0, dpP1, P0)

            Case Else

                dpP0.X = -(gdBodyWidth - gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - gdBWaistLength)
                dpP1.Y = FrontFinLength

                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = FrontFinLength
                dpP1.X = -(gdBodyWidth - gdBWaistLength)
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)

                gdBHemline = LINELENGTH(dpP0, dpP1)

        End Select ' Hemline flair

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = FArmDepth.Y - 3
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -3
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 105)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)

        ' Both back pieces are moved by the same offset. For example, HemFlare 2 moves each by
        ' -17.
        dpP0.X = -(15 + udtSetting.HemFlare)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = -(15 + udtSetting.HemFlare)
        dpP0.Y = 0
        SeparatePieces(105, dpP0)
        ' Forces the strap style to 1 before drawing the straps.
        udtStyle.StrapStyle = 1

        StraightStraps()

    End Sub

    'princess model
    Friend Sub SundressSheathPrincessFront()

        ' Princess-model front. It follows the sheath front steps, and at the end BDarts chooses
        ' between the princess back and the plain sheath back.
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        BustCupAdjustment(BustAdj)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2

        FChest = FChest - 0.5

        CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
        'Front

        If udtStyle.FNeckline <> 3 And udtStyle.FNeckline <> 22 Then udtStyle.FNeckline = 3
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf / 3 * 2 + 0.5 + udtSetting.FNeckDepth
        FArmDepth.Y = udtMeas.Cf / 3 * 2 - udtSetting.Armdrop
        Call GetExtensions(FExtension, BExtension)
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

        GetLayer(iLayerNum, colLayerColor, 1)

        'Dart
        DrawBustPt()

        Select Case udtStyle.FNeckline
            Case 3
                dpP0.X = FUDartPoint.X - 1 + udtSetting.StrapWidth / 2
                dpP0.Y = CfNeckPt.Y + 2

                dpP1.X = FUDartPoint.X - 1 - udtSetting.StrapWidth / 2
                dpP1.Y = CfNeckPt.Y + 2

                AddLineBP(dpP0, dpP1)
                AddLineBP(CfNeckPt, dpP0)
                AddLineBP(dpP1, FArmDepth)
            Case Else
                dpP1.X = CfNeckPt.X - 0.25
                dpP1.Y = CfNeckPt.Y

                Call AddArcBP(CfNeckPt, dpP1, FArmDepth)
        End Select


        DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

        DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
        If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

        If giGarmentType <> 5 Then
            DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
        End If

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)


        If udtStyle.BDarts = 6 Then
            SundressSheathPrincessBack()
        Else
            SundressSheathBack()
        End If

        dpP0.X = -4
        dpP0.Y = FArmDepth.Y

        gsPieceName = "Front"
        DrawStyleText(dpP0, 100)

    End Sub

    ''' <summary>
    ''' Princess-model back. It places the arm depth at the front side seam length from the hip side
    ''' point, then lowers it by Armdrop.
    ''' </summary>
    Friend Sub SundressSheathPrincessBack()

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        Depth = udtMeas.Cf / 3 * 2

        dpP0.X = -(gdBodyWidth - (BChest - 0.5))
        dpP0.Y = Depth
        dpP1.X = -(gdBodyWidth - (BHip - 0.75))
        dpP1.Y = 0
        ' Places BArmDepth gdFSideseamLength from the hip side point, along the line toward the
        ' chest point.
        Locate(dpP1, dpP0, gdFSideseamLength, BArmDepth)

        BArmDepth.Y = BArmDepth.Y - udtSetting.Armdrop

        'Back
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = BArmDepth.Y
        Call GetExtensions(FExtension, BExtension)
        Call DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        dpP1.X = -gdBodyWidth
        dpP1.Y = BArmDepth.Y
        AddLineBP(BArmDepth, dpP1)
        ' BSideWaist is not assigned in this routine, so the side seam uses the value the module
        ' field already holds.
        Call DrawSheathBackSideseam(BArmDepth, BSideWaist)

        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength
                    Case 4

                        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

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

                DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End Select

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)


        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        ' As in SundressSheathBack, the offset X is stored in gdBackXOffset after the piece has
        ' been moved.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
