''' <summary>
''' Every field below is shared by all subs in this module. Each sub overwrites only the fields it
''' uses, so any field it reads without setting still holds what the previously run sub left there.
''' </summary>
Module modSheathStyles
    Private bReturnVal As Boolean

    Private CfNeckPt As Point2d
    Private CbNeckPt As Point2d
    Private SideTopLength As Double
    Private SideBottomLength As Double

    Private FUDartPoint As Point2d
    Private BArmDepth As Point2d
    Private BNeckPt As Point2d
    Private BUDartPoint As Point2d
    Private FArmDepth As Point2d
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private SideDartAngle As Double
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private BChest As Double
    Private BSideWaist As Point2d
    Private dpP0 As Point2d
    Private dpP1 As Point2d

    Private FChest As Double
    Private Depth As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private P0 As Point2d
    Private P1 As Point2d

    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private FHip As Double
    Private BHip As Double
    Private BustAdj As Double
    Private BWaist As Double
    Private HemAllowance As Double
    Private FExtension As Double
    Private BExtension As Double

    Private FLDartPoint As Point2d
    Private RFArmDepth As Point2d
    Private RFSideWaist As Point2d
    Private LBArmDepth As Point2d
    Private LBSideWaist As Point2d

    Friend Sub SheathFront()
        Try
            giFBodySide = 0

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            Depth = udtMeas.Cb / 2

            ' The side dart and SideDartAngle above were worked out from the unraised arm depth.
            ' Only the drawing from here on sees the bust raise. With BustAdj 0.25 the point moves
            ' up 0.5.
            FArmDepth.Y += BustAdj * 2

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ' The raise is applied before Locate, so the shoulder length is measured from the
                ' raised point.
                ShoulderPt.Y = gdpFShldPt.Y + 0.25 'allow 1/4" shift upward for longer shoulder
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' gdFShLth keeps the final front shoulder length. SheathBallerinaBack and
            ' SheathOneShoulderBack size the back shoulder from it.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'set 1/4" down on Ushaped dart point
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' This puts the armhole point halfway down from shoulder to arm depth, then shifts it
            ' by the chest level setting. Example: shoulder Y 16, arm depth Y 8 and FChestLevel 0
            ' give Y 12.
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            'set 1/4" down on Lshape dart point
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            Select Case udtStyle.FDarts  'check 4 - 1st dart point for front Ubust dart
                Case 8, 10 To 12     'Follow neckline(90), create 2 darts
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ' Without the two-dart styles no armhole dart opens, so both armhole dart
                    ' points are the same point.
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y

            End Select

            'gets gdYInt for bust pt
            DrawBustPt()

            If giGarmentType = 1 Then  'draw grid marks for body scan
                dpP0.X = 0
                dpP0.Y = FArmDepth.Y
                DrawMarkings(dpP0, FArmDepth)
                dpP0.X = 0
                dpP0.Y = 0
                DrawMarkings(dpP0, FSideWaist)
            End If

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)

            'Side Dart check
            Select Case udtStyle.FDarts
                Case 4, 7  'darts
                    AddLineBP(FArmDepth, SideTop)

                    If udtStyle.WaistFit = 3 Then  'if sheath?????
                        ' Giving the side waist the same X as SideBottom makes the lower side leg
                        ' vertical.
                        FSideWaist.X = SideBottom.X
                    End If

                    AddLineBP(SideBottom, FSideWaist)

                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    ' The side seam length adds the two legs and leaves out the dart opening, so
                    ' the value matches the sewn seam. The back subs read it through
                    ' gdFSideseamLength to place BArmDepth, so this front must be drawn before its
                    ' back.
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case Else
                    ' The length is taken before WaistFit 3 moves FSideWaist onto FArmDepth below.
                    ' Swapping the order would store zero.
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

                    If udtStyle.WaistFit = 3 Then  'if sheath?????
                        FSideWaist.X = FArmDepth.X
                        FSideWaist.Y = FArmDepth.Y
                    End If


                    Select Case udtStyle.HemlineSweep 'draw out to waist locate point
                        Case 2 'straightline
                            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then  'CONTOUR
                                AddLineBP(FArmDepth, FSideWaist)
                            End If
                        Case Else
                            ' With HemlineSweep 2 only fits 1 and 2 draw the side line. Otherwise
                            ' every fit but 3 draws it. For fit 3 the skirt starts from
                            ' FSideWaist, which now sits at the arm depth.
                            If udtStyle.WaistFit <> 3 Then 'if not sheath?????
                                AddLineBP(FArmDepth, FSideWaist)
                            End If
                    End Select
            End Select

            If udtStyle.Casing Then
                DrawFrontWaistCasing(FChest)
            End If

            If udtStyleText.UStyle <> "Bodysuit" Then

                ' 3/20/17  changed this sub to also draw double sheath style sheath
                DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' This sub has no Try, so an exception goes to the caller.
    ''' </summary>
    Friend Sub SheathBack()
        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        GetBackDartPoint(BUDartPoint, dpP0)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BSideWaist)

        Depth = udtMeas.Cb / 2

        ' Back pieces are laid out from center back at X = -gdBodyWidth. Example: gdBodyWidth 30
        ' and BChest 9 give X -21 before Locate.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' The back arm depth is moved to lie gdFSideseamLength from the back side waist, so the
        ' back side seam matches the front one.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Dim BackNeckPt As Point2d
        BackNeckPt.X = gdpBNeckPt.X
        BackNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        If giGarmentType = 1 Then 'draw grid marks for body scan
            dpP0.X = -gdBodyWidth
            dpP0.Y = BArmDepth.Y
            DrawMarkings(dpP0, BArmDepth)
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideWaist.Y
            DrawMarkings(dpP0, BSideWaist)
        End If

        Select Case udtStyle.BNeckline
            Case 7  'Flop over collar; no neckline, shoulder lines, or armholes
                DrawRacingBackArmhole(BackNeckPt, ShoulderPt, BArmDepth)
            Case Else
                DrawBackShoulderLine(BackNeckPt, ShoulderPt)
                DrawBackArmhole(BackNeckPt, ShoulderPt, BArmDepth)
        End Select

        DrawBackSideWaist(BSideWaist, BArmDepth, BackFinLength)

        ' 3/20/17  changed to call this sub so that double sheath option
        DrawSheathBackSkirt(BSideWaist, BHip)

        If udtStyle.Casing Then
            DrawBackWaistCasing(BChest)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' dpP0 is reused as the offset. Its X is kept in gdBackXOffset after the layer is moved.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X  ' set module variables
    End Sub
    Friend Sub SheathTankBack()
        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BSideWaist)

        Depth = udtMeas.Cb / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Dim BackNeckPt As Point2d
        BackNeckPt.X = gdpBNeckPt.X
        BackNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' ShoulderPt is loaded from gdpBShldPt above, so the shoulder line ends at the back
        ' shoulder point.
        DrawBackShoulderLine(BackNeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        dpP0.X = ShoulderPt.X
        dpP0.Y = BArmDepth.Y
        LocateMid(ShoulderPt, dpP0, P0)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        LocateMid(dpP0, BArmDepth, P1)

        ' P0 ends at half the shoulder height and halfway across from center back to arm depth.
        ' Example: shoulder (-25,16), BArmDepth (-21,8), gdBodyWidth 30 give P0 (-25.5,12).
        P0.X = P1.X

        dpP0.X = ShoulderPt.X - 0.5
        dpP0.Y = ShoulderPt.Y - 0.5
        AddArcBP(ShoulderPt, dpP0, P0)
        gdBArmTop = (LENGTHOFARC(ShoulderPt, dpP0, P0))

        dpP0.X = BArmDepth.X - 0.25
        dpP0.Y = BArmDepth.Y
        AddArcBP(P0, dpP0, BArmDepth)
        gdBArmBot = (LENGTHOFARC(P0, dpP0, BArmDepth))

        ' The back armhole length is the sum of the upper and lower arcs.
        gdBArmLength = gdBArmTop + gdBArmBot

        DrawBackSideWaist(BSideWaist, BArmDepth, BackFinLength)

        DrawSheathBackSkirt(BSideWaist, BHip)

        If udtStyle.Casing Then
            DrawBackWaistCasing(BChest)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X  ' set module variables
    End Sub
    Friend Sub SheathBandeauFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetExtensions(FExtension, BExtension)

            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, dpP0)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FSideWaist)


            FArmDepth.X = -(FChest - 0.5)
            ' Example: Cb 16 and BustAdj 0.25 give Y = 8 + 0.5 + 0.5 = 9.
            FArmDepth.Y = (udtMeas.Cb / 2) + (BustAdj * 2) + 0.5

            CfNeckPt.X = 0

            Select Case udtStyle.CollarStyle
                Case 12, 22, 38 'Draw collar around distorted neck, just do shoulder line to neckpoint (STRAIGHT LINE)
                    ' For these collar styles the top edge is flush with the arm depth. Other
                    ' styles raise the center front 1" and step down at the side.
                    ' DrawAlternateCenterFront below needs CfNeckPt set first.
                    CfNeckPt.Y = FArmDepth.Y

                Case Else

                    CfNeckPt.Y = FArmDepth.Y + 1

            End Select

            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            Select Case udtStyle.CollarStyle
                Case 12, 22, 38 'Draw collar around distorted neck, just do shoulder line to neckpoint (STRAIGHT LINE)
                    dpP0.X = 0
                    dpP0.Y = FArmDepth.Y


                    'add line from dpP0 to ShoulderPt (dpP1)
                    AddLineBP(dpP0, FArmDepth)

                Case Else
                    'add neckpt line from here to ShoulderPt
                    dpP0.X = 0
                    dpP0.Y = FArmDepth.Y + 1

                    dpP1.X = FArmDepth.X
                    dpP1.Y = FArmDepth.Y + 1
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FArmDepth.X
                    dpP0.Y = FArmDepth.Y + 1
                    AddLineBP(dpP0, FArmDepth)

                    dpP0.X = 0
                    dpP0.Y = FArmDepth.Y
                    DrawMarkings(dpP0, FArmDepth)
            End Select

            ' Both branches leave dpP0 at (0, FArmDepth.Y). This is the straight distance across,
            ' not the stepped edge, so it equals FChest - 0.5. Example: FChest 10 gives 9.5.
            gdFNeckLength = LINELENGTH(dpP0, FArmDepth)

            DrawFrontSideWaist(FSideWaist, FArmDepth, FrontFinLength)

            'changed this sub handles both options of single or double sheath. 3/20/17
            DrawSheathFrontSkirt(FSideWaist, FHip)

            If udtStyle.Casing Then
                DrawFrontWaistCasing(FChest)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)


            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 2

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub SheathBandeauBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        GetBackDartPoint(BUDartPoint, dpP0)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BSideWaist)

        Depth = udtMeas.Cb / 2

        ' The 0.5 reduction matches the front bandeau's FChest - 0.5.
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        CbNeckPt.X = -gdBodyWidth

        Select Case udtStyle.CollarStyle
            Case 12, 22, 38 'Draw collar around distorted neck, just do shoulder line to neckpoint (STRAIGHT LINE)
                CbNeckPt.Y = BArmDepth.Y

            Case Else

                CbNeckPt.Y = BArmDepth.Y + 1

        End Select

        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, 104, colUBack)

        ' Both branches leave dpP0 at (-gdBodyWidth, BArmDepth.Y). gdBNeckLength below is
        ' therefore the horizontal distance from center back to BArmDepth after Locate.
        Select Case udtStyle.CollarStyle
            Case 12, 22, 38 'Draw collar around distorted neck, just do shoulder line to neckpoint (STRAIGHT LINE)
                'add line from BArmDepth to dpP0
                dpP0.X = -gdBodyWidth
                dpP0.Y = BArmDepth.Y
                AddLineBP(dpP0, BArmDepth)
            Case Else
                'add neckpt line from here to ShoulderPt
                dpP0.X = -gdBodyWidth
                dpP0.Y = BArmDepth.Y + 1

                dpP1.X = BArmDepth.X
                dpP1.Y = BArmDepth.Y + 1
                AddLineBP(dpP0, dpP1)

                dpP1.X = BArmDepth.X
                dpP1.Y = BArmDepth.Y + 1
                AddLineBP(BArmDepth, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BArmDepth.Y
                DrawMarkings(dpP0, BArmDepth)

        End Select


        'draw out to waist locate point
        gdBNeckLength = LINELENGTH(dpP0, BArmDepth)
        DrawBackSideWaist(BSideWaist, BArmDepth, BackFinLength)

        'change to call this sub for single or double sheath 3/20/17
        DrawSheathBackSkirt(BSideWaist, BHip)

        If udtStyle.Casing Then
            DrawBackWaistCasing(BChest)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y - 2

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X  ' set module variables
    End Sub
    Friend Sub SheathBallerinaFront()
        Try
            ' ballerina sheath back piece is drawn in sub followed by > call = SheathBallerinaBack() from  this sub under RIGHT SIDE of front
            ' version 11 - add double faced versus single faced for single darted, sheaths with double waist shaping
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, dpP0)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FSideWaist)

            Depth = udtMeas.Cb / 2

            FArmDepth.X = -FChest
            FArmDepth.Y = (Depth - udtSetting.Armdrop) + (BustAdj * 2)

            CalcNeckline()

            ' CalcNeckShoulderPoints subroutine calculates 
            ' Current Neck Point in relation to Shoulder Point
            CalcNeckShoulderPoints(BustAdj)


            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25 'allow 1/4" shift upward for longer shoulder
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            DrawFrontSideWaist(FSideWaist, FArmDepth, FrontFinLength)

            ' 3/20/17 changed to call this sub
            DrawSheathFrontSkirt(FSideWaist, FHip)

            If udtStyle.Casing Then
                DrawFrontWaistCasing(FChest)
            End If

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'RIGHT SIDE of front
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 1

            ' The right half is the left half mirrored across center front at X = 0. giFBodySide =
            ' 1 marks what follows as the right side.
            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y

            Select Case udtStyle.WaistFit
                Case 3
                    ' For fit 3 the right arm depth height is set directly to a third of the side
                    ' seam. Other fits reach the same third through Locate. Example: a 9" side
                    ' seam gives 3. gdFSideseamLength is read as it stands when this runs.
                    RFArmDepth.Y = gdFSideseamLength / 3
                Case Else
                    Locate(RFSideWaist, RFArmDepth, gdFSideseamLength / 3, RFArmDepth)
            End Select

            'set 1/4" down on Ushaped dart point for neckline measure, PLUS, 1/8" down on degenerate arc
            dpP0.X = RFArmDepth.X - 0.25
            dpP0.Y = RFArmDepth.Y + 0.05
            AddArcBP(NeckPt, dpP0, RFArmDepth)
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, RFArmDepth)

            DrawFrontSideWaist(RFSideWaist, RFArmDepth, FrontFinLength)

            DrawSheathFrontSkirt(RFSideWaist, FHip)

            If udtStyle.Casing Then
                DrawFrontWaistCasing(FChest)
            End If

            ' Seams are added after both front halves. The back is then drawn from inside this
            ' Try, so an exception in SheathBallerinaBack is caught and reported here under this
            ' method's name.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' 3/20/17 changed to separate ballerina part of sheath into its own sub- this may need to be separated into st/right side option also.... modified 4/6/17
            SheathBallerinaBack()

            giFBodySide = 0
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub SheathBallerinaBack()

        '' 3/20/17 changed to separate ballerina part of sheath into its own sub- this may need to be separated into st/right side option also.... modified 4/6/17

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        GetBackDartPoint(BUDartPoint, dpP0)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BSideWaist)

        Depth = udtMeas.Cb / 2  'set other variables with Dialog box

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ' shoulder length
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Uses the front shoulder length, so the back shoulder matches the front. Here the
        ' shoulder point moves and the neck point stays.
        Locate(gdpBNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        ' This changes the shared gdpBNeckPt itself. The line and arc below, and every later
        ' reader, use the lowered point.
        gdpBNeckPt.Y = gdpBNeckPt.Y - 0.25      'allow 1/4" down from ncklne center
        AddLineBP(gdpBNeckPt, ShoulderPt)


        'set 1/8" up on Ushaped dart point and 1/4 up on Lshape dart point
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        DrawBackArmhole(gdpBNeckPt, ShoulderPt, BArmDepth)
        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X  '  if sheath?????

        AddLineBP(BArmDepth, BSideWaist)

        'change to allow for single or double sheath 3/20/17
        DrawSheathBackSkirt(BSideWaist, BHip)

        If udtStyle.Casing Then
            DrawBackWaistCasing(BChest)
        End If

        'now do alternate back  - the neckline piece will always be from the 3rd neckline
        'and will be left side original alternate piece   Jan 11 2015
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)


        giBBodySide = 1

        'set up dart center for separate back piece
        LBArmDepth.X = -(gdBodyWidth + BChest)
        ' Mirrors the back across center back. Example: gdBodyWidth 30 and BChest 9 put the right
        ' arm depth at -21 and this one at -39.
        LBArmDepth.Y = BArmDepth.Y

        'change 1-20/1-5 when creating sheath with waist shaping
        If udtStyle.WaistFit = 3 Then
            ' A WaistFit other than 1, 2 or 3 sets no X, so LBSideWaist.X keeps the value from an
            ' earlier call.
            LBSideWaist.X = LBArmDepth.X ' if sheath?????
        Else

            Select Case udtStyle.WaistFit
                Case 1  'fitted
                    LBSideWaist.X = -(gdBodyWidth + BWaist)
                Case 2  'relaxed
                    LBSideWaist.X = -(gdBodyWidth + (BHip - 1.5))
            End Select

        End If

        LBSideWaist.Y = BSideWaist.Y
        If udtStyle.WaistFit = 3 Then
            LBArmDepth.Y = gdFSideseamLength / 3  ' if we want to click once to start
        Else
            Locate(LBSideWaist, LBArmDepth, gdFSideseamLength / 3, LBArmDepth)
        End If

        'set 1/4" down on Ushaped dart point for neckline measure, PLUS, 1/8" down on degenerate arc
        dpP0.X = LBArmDepth.X + 0.25
        ' The arc runs from the lowered center back neck to the mirrored arm depth. Its length
        ' becomes gdBNeckLength.
        dpP0.Y = LBArmDepth.Y + 0.05
        AddArcBP(gdpBNeckPt, dpP0, LBArmDepth)
        gdBNeckLength = LENGTHOFARC(gdpBNeckPt, dpP0, LBArmDepth)

        AddLineBP(LBArmDepth, LBSideWaist)

        ' changed 3/20/17 to call this sub
        DrawSheathBackSkirt(LBSideWaist, BHip)

        If udtStyle.Casing Then
            DrawBackWaistCasing(BChest)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y

        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X  ' set module variables

        giBBodySide = 0
    End Sub
    Friend Sub SheathOffShoulderFront()
        'there is no back piece for off shoulder sheath top
        Try

            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, dpP0)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FSideWaist)

            Depth = udtMeas.Cb / 2

            FArmDepth.X = -FChest
            FArmDepth.Y = (Depth - udtSetting.Armdrop) + (BustAdj * 2)

            CalcNeckline()

            CalcNeckShoulderPoints(BustAdj)

            ' 0.375 is the same 0.125 + 0.25 offset the other fronts reach through UarmMid.
            ' Example for Y: shoulder 16, arm depth 8, FChestLevel 0, BustAdj 0.25 give 16 - 4 +
            ' 0.5 = 12.5.
            ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
            'set midpoint up from FChest to FShldr
            ArmscyeTop.Y = gdpFShldPt.Y - ((gdpFShldPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel + (BustAdj * 2)

            ' The neckline starts StrapWidth toward center front from ArmscyeTop. The top edge
            ' line below joins the same two points.
            dpP0.X = ArmscyeTop.X + udtSetting.StrapWidth
            dpP0.Y = ArmscyeTop.Y
            OffShoulderFrontNeckline(dpP0, FrontFinLength, 100, colUFront)

            ' Set after the neckline call, so the lines below go on layer 100 whatever that call
            ' left active.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            dpP0.X = ArmscyeTop.X + udtSetting.StrapWidth
            dpP0.Y = ArmscyeTop.Y

            AddLineBP(dpP0, ArmscyeTop)

            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)

            DrawFrontSideWaist(FSideWaist, FArmDepth, FrontFinLength)

            ' 3/20/17 changed into new sub
            DrawSheathFrontSkirt(FSideWaist, FHip)

            If udtStyle.Casing Then
                DrawFrontWaistCasing(FChest)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            dpP0.X = -4
            dpP0.Y = 6

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub SheathOneShoulderFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, dpP0)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FSideWaist)

            Depth = udtMeas.Cb / 2

            FArmDepth.X = -FChest
            FArmDepth.Y = (Depth - udtSetting.Armdrop) + (BustAdj * 2)

            CalcNeckline()

            CalcNeckShoulderPoints(BustAdj)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            'set 1/8" up on Ushaped dart point and 1/4 up on Lshape dart point
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            'set 1/4" down on Lshape dart point
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            DrawFrontSideWaist(FSideWaist, FArmDepth, FrontFinLength)

            ' 3/20/17 changed to call this sub
            DrawSheathFrontSkirt(FSideWaist, FHip)

            If udtStyle.Casing Then
                DrawFrontWaistCasing(FChest)
            End If

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 1

            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            'set 1/4" down on Ushaped dart point for neckline measure, PLUS, 1/8" down on degenerate arc
            dpP0.X = RFArmDepth.X - 0.25
            dpP0.Y = RFArmDepth.Y + 0.05
            AddArcBP(NeckPt, dpP0, RFArmDepth)
            ' Last must run right after AddArcBP, before any other entity is added, or it returns
            ' a different entity. The flag is set only when Last succeeds.
            bReturnVal = gActiveCAD.Last(glEHandle0)  'get last entity(we added it w/code)
            If bReturnVal = True Then
                SetDoNotCopyXData(glEHandle0)    'prevent Copy Drawing from copying bust point text
            End If
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, RFArmDepth)

            DrawFrontSideWaist(RFSideWaist, RFArmDepth, FrontFinLength)

            ' 3/20/17 changed to call this sub
            DrawSheathFrontSkirt(RFSideWaist, FHip)

            If udtStyle.Casing Then
                DrawFrontWaistCasing(FChest)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            giFBodySide = 0

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub SheathOneShoulderBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BSideWaist)

        Depth = udtMeas.Cb / 2  'set other variables with Dialog box

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ' shoulder length
        Locate(gdpBShldPt, gdpBNeckPt, gdFShLth, gdpBNeckPt)
        ' Here the neck point is moved to sit gdFShLth from the fixed shoulder point, unlike the
        ' ballerina back where the shoulder moves.
        gdpBNeckPt.Y = gdpBNeckPt.Y - 0.25      'allow 1/4" down from ncklne center
        AddLineBP(gdpBNeckPt, gdpBShldPt)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackArmhole(gdpBNeckPt, ShoulderPt, BArmDepth)

        DrawBackSideWaist(BSideWaist, BArmDepth, BackFinLength)

        ' 3/20/17 changed to call this sub
        DrawSheathBackSkirt(BSideWaist, BHip)

        If udtStyle.Casing Then
            DrawBackWaistCasing(BChest)
        End If

        'now do alternate back  - the neckline piece will always be from the 3rd neckline
        'and will be left side original alternate piece   Jan 11 2015
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)


        giBBodySide = 1

        'set up dart center for separate back piece
        LBArmDepth.X = -(gdBodyWidth + BChest)
        LBArmDepth.Y = BArmDepth.Y

        'set 1/4" down on Ushaped dart point for neckline measure, PLUS, 1/8" down on degenerate arc
        dpP0.X = LBArmDepth.X + 0.25
        ' The arc goes from the back neck across to the mirrored arm depth. Only this one arc gets
        ' the do-not-copy flag below.
        dpP0.Y = LBArmDepth.Y + 0.05
        AddArcBP(gdpBNeckPt, dpP0, LBArmDepth)
        bReturnVal = gActiveCAD.Last(glEHandle0)  'get last entity(we added it w/code)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)    'prevent Copy Drawing from copying bust point text
        End If
        gdBNeckLength = LENGTHOFARC(gdpBNeckPt, dpP0, LBArmDepth)


        ' No case for fit 3 or others, so LBSideWaist.X keeps whatever an earlier call left.
        ' LBArmDepth is not shortened to a third here.
        Select Case udtStyle.WaistFit
            Case 1  'fitted
                LBSideWaist.X = -(gdBodyWidth + BWaist)
            Case 2  'relaxed
                LBSideWaist.X = -(gdBodyWidth + (BHip - 1.5))
        End Select

        LBSideWaist.Y = BSideWaist.Y

        DrawBackSideWaist(LBSideWaist, LBArmDepth, BackFinLength)

        ' 3/20/17 changed to call this sub
        DrawSheathBackSkirt(LBSideWaist, BHip)

        If udtStyle.Casing Then
            DrawBackWaistCasing(BChest)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y

        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X  ' set module variables

        giBBodySide = 0
    End Sub
    Friend Sub HalterSheathFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)


            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, dpP0)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FSideWaist)


            Depth = udtMeas.Cb / 2

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth + (BustAdj * 2)


            DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y 'set for CalcArmhole
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            'set 1/8" up on Ushaped dart point and 1/4 up on Lshape dart point
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            'set 1/4" down on Lshape dart point
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            'Straight line to shoulder point
            Locate(gdpFNeckPt, gdpFShldPt, 1.5, ShoulderPt)
            ' The Locate above replaced ShoulderPt with a point 1.5 from the neck point. UarmMid
            ' and ArmscyeTop still hold values from the original shoulder point.
            AddLineBP(gdpFNeckPt, ShoulderPt)

            'arc to arm depth point for armsyce with locate
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            ' Arm depth first moves 0.5 by Locate toward the side waist, then 0.5 toward center
            ' front. The side seam and the armhole arc both start from the moved point.
            FArmDepth.X = FArmDepth.X + 0.5
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.1
            AddArcBP(FArmDepth, dpP1, ShoulderPt)
            gdFArmLength = LENGTHOFARC(FArmDepth, dpP1, ShoulderPt)

            DrawFrontSideWaist(FSideWaist, FArmDepth, FrontFinLength)

            ' 3/20/17 changed to call this sub
            DrawSheathFrontSkirt(FSideWaist, FHip)

            If udtStyle.Casing Then
                DrawFrontWaistCasing(FChest)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub HalterSheathBack()
        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        ' This local hides the module's FExtension, so GetExtensions fills the local and the
        ' module field is left unchanged.
        Dim FExtension As Double = 0

        GetExtensions(FExtension, BExtension)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BSideWaist)

        Depth = udtMeas.Cb / 2

        dpP0.X = -(gdBodyWidth - (BChest - 0.5))
        dpP0.Y = Depth + 1
        Locate(BSideWaist, dpP0, gdFSideseamLength, BArmDepth)

        CbNeckPt.X = -gdBodyWidth
        ' The center back neck sits 2" below the arm depth, so this back is open above the waist.
        CbNeckPt.Y = BArmDepth.Y - 2

        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, 104, colUBack)


        gActiveCAD.SetLayer(-1, 104)

        gActiveCAD.SetColor(-1, colUBack)

        'scoop armsyce to side point just under arm
        dpP0.X = -gdBodyWidth
        ' The arc runs from center back at neck height, through a point 0.25 inside it, to the arm
        ' depth. Its length is stored as gdBNeckLength.
        dpP0.Y = CbNeckPt.Y
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = CbNeckPt.Y
        AddArcBP(dpP0, dpP1, BArmDepth)
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, BArmDepth)

        DrawBackSideWaist(BSideWaist, BArmDepth, BackFinLength)

        'change to call this sub 3/20/17
        DrawSheathBackSkirt(BSideWaist, BHip)

        If udtStyle.Casing Then
            DrawBackWaistCasing(BChest)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbNeckPt.Y - 2

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X  ' set module variables
    End Sub
    Friend Sub HalterTie()
        'set up 3" wide for tie
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Last returns the base line just added, so the copy count is attached to that line only.
        ' Keep this right after that AddLineBP.
        bReturnVal = gActiveCAD.Last(glEHandle0)  'get last entity(we added it w/code)
        If bReturnVal = True Then

            SetNumCopiesXData(glEHandle0, 3)

        End If
        ' The tie is a triangle: a 1.5 base and a point 20 up over the base's middle.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0.75
        dpP1.Y = 20
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0.75
        dpP0.Y = 20
        dpP1.X = 1.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, True)

        dpP0.X = 0.25
        dpP0.Y = 7

        gsPieceName = "Tie"
        DrawText(dpP0, 143)

        dpP0.X = 5
        dpP0.Y = 0
        ' The tie layer is moved 5 along X away from the origin.
        SeparatePieces(143, dpP0)
    End Sub
End Module
