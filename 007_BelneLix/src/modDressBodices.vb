''' <summary>
''' Builds the dress bodice pattern pieces (plain, one-shoulder, cowl, criss-cross, tank, shoulder
''' cut-out and bandeau) as lines and arcs in the active CAD drawing, with fronts on layer 100,
''' front strap on 102, backs on 104 and back strap on 105. Each routine first fills the
''' module-level measurement fields through the Get calls, then places points, draws outlines, the
''' waistline, label, seams and optional belt. Fronts store gdFSideseamLength and gdpFSideWaist, and
''' some store gdFShLth; the back routines read these, so a front must run before its back.
''' Whole-body styles draw a second half by negating X, with giFBodySide or giBBodySide switched
''' from 0 to 1.
''' </summary>
Friend Module modDressBodices
    ''' <summary>
    ''' Shared working state for every routine here. Each routine reassigns the points it needs, but
    ''' any it reads without assigning carry over whatever an earlier routine left in them.
    ''' </summary>
    Private BLDartPoint As Point2d, BArmDepth As Point2d, BNeckPt As Point2d, BUDartPoint As Point2d
    Private FArmDepth As Point2d, ArmscyeTop As Point2d, ArmscyeBottom As Point2d, ShoulderLeft As Point2d, ShoulderRight As Point2d
    Private NeckPt As Point2d, ShoulderPt As Point2d, LArmMid As Point2d, UarmMid As Point2d, SideDartAngle As Double, SideDartCenter As Point2d, SideDartPt As Point2d, WaistDartPt As Point2d
    Private WaistDartCenter As Point2d, SideTop As Point2d, SideBottom As Point2d, WaistLeftDart As Point2d, WaistRightDart As Point2d
    Private BChest As Double, BSideWaist As Point2d
    Private dpP0 As Point2d, dpP1 As Point2d, FChest As Double
    Private Depth As Double, FWaist As Double, FSideWaist As Point2d, FUDartPoint As Point2d
    Private LegLength As Double, P0 As Point2d, P1 As Point2d, FrontFinLength As Double, BackFinLength As Double
    Private FHip As Double, BHip As Double, dAngle As Double, SideBottomLength As Double, SideTopLength As Double
    Private BustAdj As Double, BWaist As Double, FExtension As Double, BExtension As Double, FLDartPoint As Point2d
    Private RNeckPt As Point2d, RShoulderPt As Point2d, LNeckPt As Point2d, LShoulderPt As Point2d, RFArmDepth As Point2d, RFSideWaist As Point2d, LBArmDepth As Point2d, LBSideWaist As Point2d, RArmscyeTop As Point2d, LArmscyeTop As Point2d, RArmscyeBottom As Point2d
    Private RUArmMid As Point2d, LUArmMid As Point2d, RLArmMid As Point2d, LLArmMid As Point2d, RFUDartPoint As Point2d
    ''' <summary>
    ''' Receives the result of gActiveCAD.Last, so SetDoNotCopyXData is applied only when a
    ''' last-entity handle was actually returned.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' Draws the plain dress front in this order: measurements and side bust dart, empire darts and
    ''' finish lengths, neckline and shoulder, armhole and upper darts, side seam, waistline, label,
    ''' seams and optional belt. The side seam length and side waist it stores are what the back
    ''' routines match.
    ''' </summary>
    Friend Sub DressFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The fields passed to these Get and Calc calls are read further down without any
            ' other assignment in this routine, so these calls must come before any drawing.
            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The angle is measured at the upper dart point between the two side dart legs. It is
            ' handed to the neckline and upper-dart routines, so it must be set before them.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' Raises the arm depth by twice the bust cup adjustment. For example, BustAdj 0.25
            ' adds 0.5 to FArmDepth.Y.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            ' Blousing is subtracted from the side waist height. With Blousing 0.5, a side waist
            ' at Y 7 moves to Y 6.5.
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            ' The neckline routine is expected to leave its neck and shoulder points in gdpFNeckPt
            ' and gdpFShldPt, which are copied into the module points just below.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' A positive ShoulderLength setting first lifts the shoulder point by 0.25. Locate
            ' then repositions it using the line towards NeckPt and the negated setting.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' Upper armhole guide point, offset from the shoulder by +0.125 in X and -0.75 in Y.
            ' With ShoulderPt at (5, 16), UarmMid is (5.125, 15.25), and ArmscyeTop.X becomes
            ' 5.375 minus FChestWidth.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' The height is halfway between the shoulder and the arm depth, plus the chest-level
            ' setting. Shoulder Y 16 and arm depth Y 8 give 16 - 4 = 12 before FChestLevel is
            ' added.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            ' Only dart styles 4 to 7 compute upper darts, which supply ShoulderRight,
            ' ShoulderLeft and ArmscyeBottom. For every other style, ArmscyeBottom is made equal
            ' to ArmscyeTop, so the armhole receives one point twice.
            Select Case udtStyle.FDarts
                Case 4, 5, 6, 7
                    ' Draw upper darts
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select

            DrawBustPt()

            ' ShoulderRight and ShoulderLeft are assigned in this routine only by
            ' CalcUpperFrontDarts. For other dart styles these calls receive whatever values the
            ' fields already hold.
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, _
                ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)

            ' Dart styles 1 and 2 split the side seam at the side bust dart into an upper leg
            ' (FArmDepth to SideTop) and a lower leg (SideBottom to FSideWaist). The stored seam
            ' length is the sum of both legs, so the dart opening is not counted.
            Select Case udtStyle.FDarts
                Case 1, 2
                    ' WaistFit 3 gives the side waist the same X as the point above it, making
                    ' that seam segment vertical.
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case Else
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
                    ' Here the length is measured before the style 11 shift. The stored seam
                    ' length is therefore the unshifted distance, even though the drawn line ends
                    ' 3 units lower in X.
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                    If udtStyle.FDarts = 11 Then FSideWaist.X = FSideWaist.X - 3
                    AddLineBP(FArmDepth, FSideWaist)
            End Select

            ' Published so the back and waistline routines can read the final front side waist
            ' point.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            EmpireFrontWaistline()

            ' Half the Cb measurement sets the label height. For example, Cb 17 gives Depth 8.5
            ' and a label at Y 10.5.
            Depth = udtMeas.Cb / 2
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Seam allowances are added only when SeamAll is positive. A zero or negative setting
            ' leaves the bare outline.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' ULength 2 adds the belt piece after the bodice outline is complete.
            If udtStyle.ULength = 2 Then  ' 20080207
                BeltFront()
            End If  ' 20080207
        Catch ex As Exception
            Dim StrProcName As String
            ' Reflection supplies the current method name ("DressFront"), so GeneralError reports
            ' which routine failed without a hard-coded string.
            StrProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(StrProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the plain dress back on layer 104. It has no Try block, so exceptions reach the
    ''' caller. It reads gdFSideseamLength, which must already be set by a front routine.
    ''' </summary>
    Friend Sub DressBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' GetBackSideWaist uses the chest, waist and hip values just fetched, so it must follow
        ' the three Get calls.
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb / 2

        ' The back is laid out from a centre back at X = -gdBodyWidth, and arm depth lies BChest
        ' from it. For example, gdBodyWidth 10 and BChest 9 put BArmDepth.X at -1.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        ' This sets the side waist height outright rather than subtracting, so it sits at Y =
        ' -Blousing, which is 0 when there is no blousing.
        BSideWaist.Y = -udtSetting.Blousing
        ' For length styles 2 and 3, the side waist is relocated using BackFinLength towards the
        ' arm depth before the seam is sized.
        If udtStyle.ULength = 3 Or udtStyle.ULength = 2 Then  '201002
            Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        End If
        ' Arm depth is relocated from the side waist using the front's stored seam length, so the
        ' back side seam is sized from the front.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' Back waist style 1 overrides the side waist height with the back finish length.
        If udtStyle.BWaistStyle = 1 Then
            BSideWaist.Y = BackFinLength
        End If

        ' Layer and colour are set again right after the neckline call. This ensures the shoulder,
        ' armhole and side seam go to layer 104 in the back colour, whatever the call left active.
        DrawNecklineBack(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' This local hides the module field of the same name. It starts at the default point, and
        ' whatever DrawBackShoulderLine leaves in it is what DrawBackArmhole receives.
        Dim BNeckPt As Point2d
        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        ' These are the front's offsets with the signs reversed: -0.125 and -0.25 in X, and
        ' BChestWidth added rather than subtracted.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
        ' Dart style 11 moves the back side waist 3 units the opposite way from the front's -3
        ' shift.
        If udtStyle.FDarts = 11 Then BSideWaist.X = BSideWaist.X + 3

        ' Stored after the WaistFit and dart-style adjustments so later routines see the final
        ' side waist.
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        AddLineBP(BArmDepth, BSideWaist)

        EmpireBackWaistline()

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        If udtStyle.ULength = 2 Then  '20080207
            BeltBack()  ' 20080207
        End If  '20080207

        ' GetSeparatePiecesBackOffset fills dpP0 and SeparatePieces moves layer 104 by it. The X
        ' part is kept in gdSloperXOffset and gdBackXOffset for later use.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Draws a one-shoulder front. The first half is drawn normally with giFBodySide 0. Key points
    ''' are then negated in X to mirror them about centre front, and with giFBodySide 1 an arc from
    ''' the neck point down to the mirrored arm depth forms the bare-shoulder edge.
    ''' </summary>
    Friend Sub DressOneShoulderFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cb / 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Here the bust lift is applied before the empire darts are calculated, unlike
            ' DressFront.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            Depth = udtMeas.Cb / 2

            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' The neck and shoulder points come from these two calls instead of DrawNecklineFront,
            ' so no neckline is drawn. gdpFNeckPt and gdpFShldPt are still read right after.
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            ' Lower armhole guide point, 0.25 below the top armhole point at the same X. It is
            ' passed to CalcUpperFrontDarts and mirrored later.
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25   '20071219
            Select Case udtStyle.FDarts
                Case 4, 5, 6, 7
                    ' Draw upper darts
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select
            DrawBustPt()

            '20110629
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                SetDoNotCopyXData(glEHandle0)
            End If
            ' End of 20110629
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, _
                ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)

            Select Case udtStyle.FDarts
                Case 1, 2
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case Else
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
                    If udtStyle.FDarts = 11 Then FSideWaist.X = FSideWaist.X - 3
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                    AddLineBP(FArmDepth, FSideWaist)
            End Select
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            EmpireFrontWaistline()

            ' The second bust point is drawn with the body side switched to 1.
            giFBodySide = 1
            DrawBustPt()

            ' Negating X mirrors each point about centre front at X = 0. NeckPt and ShoulderPt are
            ' not negated, so the bare-shoulder arc starts from the unmirrored neck point.
            ArmscyeTop.X = -ArmscyeTop.X
            FArmDepth.X = -FArmDepth.X
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X
            ' The arc's middle point sits just beside the mirrored arm depth, offset -0.25 in X
            ' and +0.05 in Y, to shape the end of the curve.
            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05
            AddArcBP(NeckPt, dpP0, FArmDepth)
            ' The mirrored side seam repeats the first half's split. For dart styles 1 and 2, the
            ' stored seam length is again the sum of the two legs.
            Select Case udtStyle.FDarts
                Case 1, 2
                    DrawFrontUpperDarts(gdpFNeckPt, FUDartPoint, SideTop, SideBottom, _
                        ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, _
                            SideDartPt, FArmDepth)
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    gdFSideseamLength = LINELENGTH(SideBottom, FSideWaist) + LINELENGTH(FArmDepth, SideTop)
                Case Else
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End Select
            EmpireFrontWaistline()
            ' Label anchor is 3 units from centre front at arm depth height.
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtStyle.ULength = 2 Then  ' 20080207
                BeltFront()
            End If
            ' After both halves are drawn, the stored empire dart points have their X sign
            ' reversed, placing them on the other side of centre front.
            gdpEmpireFRDart.X = -gdpEmpireFRDart.X
            gdpEmpireFLDart.X = -gdpEmpireFLDart.X

        Catch ex As Exception
            Dim StrProcName As String
            StrProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(StrProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the one-shoulder back on layer 104. The first half has a full shoulder, and the other
    ''' half, mirrored about centre back, ends in an arc from the neck point to the mirrored arm
    ''' depth. It reads gdFSideseamLength and gdFShLth.
    ''' </summary>
    Friend Sub DressOneShoulderBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' The side waist is first relocated from the arm depth by the front side seam length,
        ' before the back darts are calculated.
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing  '20070419

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Arm depth is reset to its base position and then relocated from the already-lowered side
        ' waist by the front seam length, so the seam matches the front after blousing.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        ' The neck point is repositioned from the shoulder by the stored front shoulder length
        ' gdFShLth, then lowered 0.25.
        Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)  '20071219
        NeckPt.Y = NeckPt.Y - 0.25
        AddLineBP(NeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        AddLineBP(BSideWaist, BArmDepth)
        ' The side seam just drawn is the last entity, and it is flagged so its extended data is
        ' not copied.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If
        EmpireBackWaistline()
        giBBodySide = 1
        ' These points mirror the back side about centre back at X = -gdBodyWidth. For example,
        ' gdBodyWidth 10 and BChest 9 give BArmDepth.X -1 and LBArmDepth.X -19, each 9 from -10.
        LBArmDepth.X = -(gdBodyWidth + BChest)  '20081105
        LBArmDepth.Y = BArmDepth.Y
        ' This equals -(2·gdBodyWidth - |side waist X|). With width 10 and a side waist X of -1.5,
        ' it gives -18.5, which is 8.5 to the far side of -10. The result mirrors only while the
        ' stored X is negative.
        LBSideWaist.X = -((gdBodyWidth) - Math.Abs(gdpBSideWaist.X) + gdBodyWidth) '20081105
        LBSideWaist.Y = BSideWaist.Y
        dpP0.X = LBArmDepth.X + 0.25
        dpP0.Y = LBArmDepth.Y + 0.05
        ' The mirrored half has no shoulder. It runs as one arc from the neck point to the
        ' mirrored arm depth, with the middle point offset +0.25 in X and +0.05 in Y.
        AddArcBP(NeckPt, dpP0, LBArmDepth)
        AddLineBP(LBArmDepth, LBSideWaist)
        EmpireBackWaistline()
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        If udtStyle.ULength = 2 Then  ' 20080207
            BeltBack()
        End If
        ' As the final step, the back empire darts are recalculated from the stored global side
        ' waist. This happens after the pieces have been separated and the belt drawn.
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, _
            BHip, gdpBSideWaist)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Draws a cowl front. One half is drawn with cowl upper darts. The other half's shoulder and
    ''' armhole are built from X-negated copies, and the neck can be dropped by 3 for neckline code
    ''' 33. Shoulder-length facing lines and arcs to centre front, plus a 45-degree grainline,
    ''' complete the piece.
    ''' </summary>
    Friend Sub DressCowlFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cb / 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25  '20070419
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y
            ' Stored so the back routines can size their shoulder lines to match this front.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)  '20071219

            ' Draw upper darts
            CalcCowlUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, _
                FArmDepth, SideDartAngle, ArmscyeTop, ArmscyeBottom)
            Depth = udtMeas.Cb / 2

            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            ' Whatever the dart style, the cowl side seam is a single line, and its length is
            ' stored for the back.
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            EmpireFrontWaistline()
            dpP0.X = FArmDepth.X + 6
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' Body side 1 marks everything from here as the mirrored half.
            giFBodySide = 1

            DrawBustPt()

            Dim SCFNeckPt As Point2d
            Dim SCFShldPt As Point2d
            ' Only neckline codes 20 and 33 set the mirrored neck point (33 drops it by 3). For
            ' any other code, this local keeps its default zero coordinates.
            Select Case udtStyle.FNeckline
                Case 20
                    SCFNeckPt.X = -NeckPt.X
                    SCFNeckPt.Y = NeckPt.Y
                Case 33
                    SCFNeckPt.X = -NeckPt.X
                    SCFNeckPt.Y = NeckPt.Y - 3
            End Select
            SCFShldPt.X = -ShoulderPt.X
            SCFShldPt.Y = ShoulderPt.Y
            ArmscyeBottom.X = -ArmscyeBottom.X

            FArmDepth.X = -FArmDepth.X
            FSideWaist.X = -FSideWaist.X
            WaistRightDart.X = -WaistRightDart.X
            WaistLeftDart.X = -WaistLeftDart.X
            WaistDartPt.X = -WaistDartPt.X
            WaistDartCenter.X = -WaistDartCenter.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            ' The lower armhole guide takes the mirrored bottom X but keeps its Y, 0.25 below the
            ' unmirrored top armhole point.
            LArmMid.X = ArmscyeBottom.X

            DrawFrontShoulderLine(SCFNeckPt, SCFShldPt, ShoulderRight, ShoulderLeft)
            AddArcBP(SCFShldPt, UarmMid, ArmscyeBottom)
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            FilledRectangleMarking(ArmscyeBottom)
            AddLineBP(FArmDepth, FSideWaist)
            EmpireFrontWaistline()
            DrawMarkings(NeckPt, SCFNeckPt)

            ' Builds a facing leg from the neck point. dpP1 lies LegLength along the horizontal,
            ' and dAngle is the angle at NeckPt between that ray and the shoulder. LinePt then
            ' places P0 at LegLength from NeckPt, turned by -dAngle.
            LegLength = gdFShLth
            dpP1.X = NeckPt.X - LegLength
            dpP1.Y = NeckPt.Y
            dAngle = CalcAngle(NeckPt, dpP1, ShoulderPt)
            LinePt(NeckPt, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, NeckPt)
            dpP0.X = -0.25
            ' The arc closes to centre front at twice the facing width above the neck point. For
            ' example, FacingWidth 1.5 gives an end point 3 above NeckPt.Y, with the middle point
            ' 0.25 off centre.
            dpP0.Y = NeckPt.Y + udtSetting.FacingWidth * 2
            dpP1.X = 0
            dpP1.Y = NeckPt.Y + udtSetting.FacingWidth * 2
            AddArcBP(P0, dpP0, dpP1)

            ' The same construction for the mirrored neck point, with the leg on the opposite
            ' horizontal side and the arc's middle point +0.25 from centre.
            dpP1.X = SCFNeckPt.X + LegLength
            dpP1.Y = SCFNeckPt.Y
            dAngle = CalcAngle(SCFNeckPt, dpP1, SCFShldPt)
            LinePt(SCFNeckPt, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, SCFNeckPt)
            dpP0.X = 0.25
            dpP0.Y = SCFNeckPt.Y + udtSetting.FacingWidth * 2
            dpP1.X = 0
            dpP1.Y = SCFNeckPt.Y + udtSetting.FacingWidth * 2
            AddArcBP(P0, dpP0, dpP1)

            ' Grainline: dpP1 is recomputed by LinePt at length -(2·FChest) and an angle of +45
            ' degrees in radians from dpP0. Both ends are then shifted +1 in X.
            dpP0.X = -(FChest - 2)
            dpP0.Y = FSideWaist.Y + 1
            dpP1.X = FChest + 2
            dpP1.Y = FSideWaist.Y + 1
            LinePt(dpP0, dpP1, -(FChest * 2), -DEG2RAD(-45), dpP1)
            dpP0.X = dpP0.X + 1
            dpP1.X = dpP1.X + 1
            DrawGrainline(dpP0, dpP1)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            gdpEmpireFRDart.X = -gdpEmpireFRDart.X
            gdpEmpireFLDart.X = -gdpEmpireFLDart.X

        Catch ex As Exception
            Dim StrProcName As String
            StrProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(StrProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a criss-cross front. The first half closes the side bust dart by turning six outline
    ''' points about the upper dart point by SideDartAngle. The mirrored half turns its arm depth
    ''' and mid-seam point by twice that angle, with a notched arc joining the mid-seam points.
    ''' </summary>
    Friend Sub DressCrissCrossFront()
        Try
            gActiveCAD.SetLayer(-1, 100)

            '20081029
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0
            '20071228
            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            Depth = udtMeas.Cb / 2
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            ' This local hides the module-level FExtension. GetExtensions writes into the local,
            ' and BExtension goes to the module field.
            Dim FExtension As Double
            GetExtensions(FExtension, BExtension)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' The front neckline job is done. Continue on with...
            ' Next, create the underarm points.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' Each point is turned about FUDartPoint by SideDartAngle at its own distance from it.
            ' ArmscyeTop's turned position goes to ArmscyeBottom, so ArmscyeTop is still unturned
            ' when its own line is computed, and it is copied over afterwards.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, NeckPt)
            LinePt(FUDartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)

            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            'add second side line on other side of body. for rotated front bodice to create front waist
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)


            '20081029
            giFBodySide = 1
            DrawBustPt()

            ArmscyeTop.X = -ArmscyeTop.X
            FArmDepth.X = -FArmDepth.X
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            ' P0 is the midpoint of the mirrored side seam. Arm depth and that midpoint are then
            ' turned about the upper dart point by twice the dart angle, with the turned midpoint
            ' going to P1.
            LocateMid(FArmDepth, FSideWaist, P0)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, (SideDartAngle * 2), FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, P0)
            LinePt(FUDartPoint, P0, LegLength, (SideDartAngle * 2), P1)
            ' Top edge arc from the neck point to the turned arm depth, with its middle point 0.25
            ' less in X.
            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y
            AddArcBP(NeckPt, dpP0, FArmDepth)
            ' The upper seam runs to the turned midpoint P1, and the lower seam from the side
            ' waist to the unturned midpoint P0. A small arc joins P0 and P1, both marked with
            ' filled circles.
            AddLineBP(FArmDepth, P1)
            AddLineBP(FSideWaist, P0)
            dpP0.X = P0.X + 0.1
            dpP0.Y = P0.Y + 0.25
            AddArcBP(P0, dpP0, P1)
            FilledCircleMarking(P0)
            FilledCircleMarking(P1)
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim StrProcName As String
            StrProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(StrProcName, ex)
        End Try
    End Sub
    ' 20090217
    Friend Sub DressCrissCrossNoDarts()
        ' 20090304
        Try
            ' Draws the criss-cross front without turning points for the dart. The first half gets
            ' a plain armhole and optional torso darts. The mirrored half has an arc from the neck
            ' point to an arm depth placed halfway up the side seam.
            gActiveCAD.SetLayer(-1, 100)

            '20081029
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cb / 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, _
                                  SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            ' This local hides the module-level FExtension, the same as in DressCrissCrossFront.
            Dim FExtension As Double
            GetExtensions(FExtension, BExtension)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' The front neckline job is done. Continue on with...
            ' Next, create the underarm points.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' Bottom and top armhole points coincide, because this style computes no upper darts.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, _
                ArmscyeTop, ArmscyeBottom)

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            'add second side line on other side of body. for rotated front bodice to create front waist
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' 20090316
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            'back to rotated front
            giFBodySide = 1
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ArmscyeTop.X = -ArmscyeTop.X
            FArmDepth.X = -FArmDepth.X
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            ' The mirrored arm depth is relocated from the side waist by half the stored seam
            ' length. A seam of 8 gives a 4-unit upper edge.
            Locate(FSideWaist, FArmDepth, gdFSideseamLength / 2, FArmDepth)
            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05     '20071228
            AddArcBP(NeckPt, dpP0, FArmDepth)

            AddLineBP(FArmDepth, FSideWaist)
            'twice to offset frm other which has two sets of sidelines
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        Catch ex As Exception
            Dim StrProcName As String
            StrProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(StrProcName, ex)
        End Try
    End Sub

    '20090218
    Friend Sub DressTankBack()
        ' Draws a tank back on layer 104. The side seam is sized from the front's stored length.
        ' The armhole is two arcs from the shoulder through a point midway across and midway down
        ' to the arm depth, and their lengths are summed into gdBArmLength.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        BSideWaist.Y = -udtSetting.Blousing

        ' The side waist sits at -Blousing and is relocated by BackFinLength before being stored
        ' globally, ahead of the neckline call.
        Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        DrawNecklineBack(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Arm depth is relocated from the side waist by the front seam length, the same as in
        ' DressBack.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ' WaistFit 3 lines the side waist up under the arm depth. The global copy is updated too,
        ' because it was stored before this point.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        Dim BNeckPt As Point2d
        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        dpP0.X = ShoulderPt.X
        dpP0.Y = BArmDepth.Y
        ' P0 starts halfway between the shoulder and the point below it at arm depth height. P1 is
        ' halfway between centre back and arm depth, and P0 takes P1's X. For example, width 10
        ' and BChest 9 give P1.X -5.5.
        LocateMid(ShoulderPt, dpP0, P0)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        LocateMid(dpP0, BArmDepth, P1)
        P0.X = P1.X
        dpP0.X = ShoulderPt.X - 0.5
        dpP0.Y = ShoulderPt.Y - 0.5
        AddArcBP(ShoulderPt, dpP0, P0)
        ' The upper armhole arc runs from the shoulder to P0, with its middle point offset -0.5 in
        ' both X and Y. Its length and the lower arc's are kept separately and added into
        ' gdBArmLength.
        gdBArmTop = LENGTHOFARC(ShoulderPt, dpP0, P0)

        dpP0.X = BArmDepth.X - 0.25
        dpP0.Y = BArmDepth.Y
        AddArcBP(P0, dpP0, BArmDepth)
        gdBArmBot = LENGTHOFARC(P0, dpP0, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        AddLineBP(BArmDepth, BSideWaist)

        EmpireBackWaistline()
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        If udtStyle.ULength = 2 Then  '20080207
            BeltBack()  ' 20080207
        End If  ' 20080207

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Draws a shoulder cut-out front. The bodice half has a halved shoulder line. The mirrored
    ''' side is an armhole arc from the neck point. A separate strap on layer 102 is built from
    ''' mirrored shoulder, neck and armhole points, then moved off the bodice by (0, 3).
    ''' </summary>
    Friend Sub DressShoulderCutOutFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            '20081029
            giFBodySide = 0
            ' 20071228
            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            Depth = udtMeas.Cb / 2
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' The neck point is replaced by the LocateMid result between it and the shoulder
            ' point. The shoulder length stored for the backs is measured after this change.
            LocateMid(ShoulderPt, NeckPt, NeckPt) '20081228
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)  '20071219
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25   '20071219
            ' The R copies are mirrored about centre front before CalcUpperFrontDarts runs, so
            ' they keep the armhole and arm depth positions from before the darts.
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
            Select Case udtStyle.FDarts
                Case 4, 5, 6, 7
                    ' Draw upper darts
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select
            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, _
            ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)

            Select Case udtStyle.FDarts
                Case 1, 2
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case Else

                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            End Select
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            EmpireFrontWaistline()
            'back to rotated front
            giFBodySide = 1
            ' Neck and shoulder are mirrored for the strap. The side dart points are negated in
            ' place for the mirrored side seam.
            RNeckPt.X = -NeckPt.X
            RNeckPt.Y = NeckPt.Y

            RShoulderPt.X = -ShoulderPt.X
            RShoulderPt.Y = ShoulderPt.Y

            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X

            ' The mirrored bodice edge runs as an arc from the neck point to the mirrored armhole
            ' top, then continues as an arc to the mirrored arm depth.
            dpP0.X = RArmscyeTop.X - 0.25
            dpP0.Y = RArmscyeTop.Y
            AddArcBP(NeckPt, dpP0, RArmscyeTop)
            AddArcBP(RArmscyeTop, RLArmMid, RFArmDepth)
            DrawBustPt()
            Select Case udtStyle.FDarts
                Case 1, 2
                    DrawFrontUpperDarts(gdpFNeckPt, RFUDartPoint, SideTop, SideBottom, _
                        ShoulderLeft, ShoulderRight, RArmscyeTop, RArmscyeBottom, _
                            SideDartCenter, SideDartPt, FArmDepth)
                    AddLineBP(RFArmDepth, SideTop)
                    AddLineBP(SideBottom, RFSideWaist)
                Case Else
                    AddLineBP(RFArmDepth, RFSideWaist)
            End Select
            EmpireFrontWaistline()
            ' Strap outline on layer 102: a shoulder line, an armhole arc, and a lower arc ending
            ' at P0, which LocatePtArc finds from the armhole top using the stored shoulder
            ' length. P0 is then joined back to the mirrored neck point.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            AddArcBP(RShoulderPt, RUArmMid, RArmscyeTop)
            AddLineBP(RShoulderPt, RNeckPt)
            dpP0.X = RArmscyeTop.X - 0.25
            dpP0.Y = RArmscyeTop.Y
            LocatePtArc(RArmscyeTop, dpP0, NeckPt, gdFShLth, P0)  '20071219
            AddArcBP(P0, dpP0, RArmscyeTop)
            AddLineBP(P0, RNeckPt)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' 20090316
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            If udtStyle.ULength = 2 Then  ' 20080207
                BeltFront()
            End If  ' 20080207
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = RNeckPt.X + 0.25
            dpP0.Y = RNeckPt.Y - 1
            gsPieceName = "Front Strap"
            DrawText(dpP0, 102)
            ' Only the strap layer is moved, by 3 in Y, so it does not overlap the bodice.
            dpP0.X = 0
            dpP0.Y = 3
            SeparatePieces(102, dpP0)
        Catch ex As Exception
            Dim StrProcName As String
            StrProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(StrProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a shoulder cut-out back. The first half has a full shoulder. The mirrored half,
    ''' reflected about centre back, has an arc from the neck point to the armhole. A back strap on
    ''' layer 105 is built from the mirrored shoulder and neck and moved apart from the bodice.
    ''' </summary>
    Friend Sub DressShoulderCutOutBack()
        giBBodySide = 0
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' The early calculations run before any layer is set. The first drawing happens only after
        ' layer 104 is selected below.
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing   '20070419

        Dim BNeckPt As Point2d
        Dim dWidth As Double
        dWidth = udtMeas.Cb
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        ' The back neck point is repositioned from the shoulder by the front shoulder length, so
        ' the shoulder line matches the front.
        Locate(ShoulderPt, BNeckPt, gdFShLth, BNeckPt)
        AddLineBP(BNeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
        AddLineBP(BArmDepth, BSideWaist)
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        EmpireBackWaistline()
        giBBodySide = 1
        LBArmDepth.X = -(gdBodyWidth + BChest)  '20081105
        LBArmDepth.Y = BArmDepth.Y
        LBSideWaist.X = -((gdBodyWidth) - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)  '20081105
        LBSideWaist.Y = BSideWaist.Y
        ' Mirrors about centre back, giving -(2·gdBodyWidth - |X|). With width 10 and a neck X of
        ' -7, the result is -13.
        LNeckPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(BNeckPt.X)))
        LNeckPt.Y = BNeckPt.Y
        LShoulderPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(ShoulderPt.X)))
        LShoulderPt.Y = ShoulderPt.Y
        ' Offsets use the front signs (+0.125, +0.25, minus BChestWidth) because this half is
        ' reflected.
        LUArmMid.X = LShoulderPt.X + 0.125
        LUArmMid.Y = LShoulderPt.Y - 0.75
        LArmscyeTop.X = LUArmMid.X + 0.25 - udtSetting.BChestWidth
        LArmscyeTop.Y = ArmscyeTop.Y
        LLArmMid.X = LArmscyeTop.X
        LLArmMid.Y = LArmscyeTop.Y - 0.25
        dpP0.X = LArmscyeTop.X + 0.25
        dpP0.Y = LArmscyeTop.Y
        AddArcBP(BNeckPt, dpP0, LArmscyeTop)
        ' 20070907
        AddArcBP(LArmscyeTop, LLArmMid, LBArmDepth)

        AddLineBP(LBArmDepth, LBSideWaist)
        EmpireBackWaistline()
        '20071023
        gActiveCAD.SetLayer(-1, 105)
        ' Strap outline on layer 105 in the strap colour, kept separate from the bodice layer so
        ' it can be moved on its own.
        gActiveCAD.SetColor(-1, colUSBack)
        'next line added for acute fabric o showing fabric leaking
        AddLineBP(LNeckPt, LShoulderPt)
        AddArcBP(LShoulderPt, LUArmMid, LArmscyeTop)
        dpP0.X = LArmscyeTop.X + 0.25
        dpP0.Y = LArmscyeTop.Y
        ' P0 is found by LocatePtArc from the mirrored armhole top using the stored shoulder
        ' length. It closes the strap's lower arc and is joined to the mirrored neck point.
        LocatePtArc(LArmscyeTop, dpP0, BNeckPt, gdFShLth, P0)
        AddArcBP(LArmscyeTop, dpP0, P0)

        AddLineBP(P0, LNeckPt)
        '20071023end

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = LShoulderPt.X + 0.25
        dpP0.Y = LShoulderPt.Y - 1
        gsPieceName = "Back Strap"
        DrawText(dpP0, 105)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        If udtStyle.ULength = 2 Then  ' 20080207
            BeltBack()  ' 20080207
        End If  ' 20080207

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X
        ' Keeps the X offset just used for the back and changes only Y to 3 before moving the
        ' strap layer.
        dpP0.Y = 3
        SeparatePieces(105, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a strapless bandeau front. It has a straight top edge 1 above the raised arm depth,
    ''' running from centre front, instead of a neckline, shoulder or armhole. The side seam and
    ''' waistline follow the plain front rules.
    ''' </summary>
    Friend Sub DressBandeauFront()
        ' 20081031
        Try
            gActiveCAD.SetLayer(-1, 100)
            'Changed 20081029
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0
            GetExtensions(FExtension, BExtension)

            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' The bandeau arm depth is moved 0.5 in X, and raised by 0.5 plus twice the bust
            ' adjustment. With BustAdj 0.25, the Y gain is 1.0.
            FArmDepth.X = FArmDepth.X + 0.5
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2) + 0.5
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, _
                                FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            ' Centre front top is at X = 0, 1 above the arm depth, and is handed to the alternate
            ' centre front routine together with the extension.
            Dim dpCenterTop As Point2d
            dpCenterTop.X = 0
            dpCenterTop.Y = FArmDepth.Y + 1
            DrawAlternateCenterFront(dpCenterTop, FrontFinLength, FExtension, 100, _
                colUFront)
            DrawBustPt()
            ' The top edge runs level from centre front to the arm depth's X, then down 1 to the
            ' arm depth itself.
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
            ' 20081016
            DrawMarkings(dpP0, FArmDepth)
            ' NeckPt, ShoulderLeft, ShoulderRight, ArmscyeTop and ArmscyeBottom are not assigned
            ' in this routine. They carry whatever an earlier routine left in the module fields.
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, _
                ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, _
                SideDartCenter, SideDartPt, FArmDepth)
            Select Case udtStyle.FDarts
                Case 1, 2
                    AddLineBP(FArmDepth, SideTop)
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case Else
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
                    If udtStyle.FDarts = 11 Then FSideWaist.X = FSideWaist.X - 3
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                    AddLineBP(FArmDepth, FSideWaist)
            End Select
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            EmpireFrontWaistline()

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            If udtStyle.ULength = 2 Then  ' 20080207
                BeltFront()
            End If   ' 20080207
            dpP0.X = FArmDepth.X + 4

        Catch ex As Exception
            Dim StrProcName As String
            StrProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(StrProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a strapless bandeau back. The side seam is sized from the front's stored length. The
    ''' top edge runs 1 above arm depth from centre back at X = -gdBodyWidth, with markings along
    ''' arm depth.
    ''' </summary>
    Friend Sub DressBandeauBack()
        ' 20081016
        giBBodySide = 0
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        ' The side waist is set to -Blousing and relocated by BackFinLength. Arm depth is then
        ' relocated from it by the front seam length, so the two side seams match.
        BSideWaist.Y = -udtSetting.Blousing

        Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        Dim dpCenterTop As Point2d
        ' Centre back top is 1 above the arm depth, and the alternate centre back is drawn with a
        ' zero extension.
        dpCenterTop.X = -gdBodyWidth
        dpCenterTop.Y = BArmDepth.Y + 1
        DrawAlternateCenterBack(dpCenterTop, BackFinLength, 0, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The top edge goes from centre back top to the arm depth's X, and a 1-unit drop joins it
        ' to the arm depth.
        dpP1.X = BArmDepth.X
        dpP1.Y = BArmDepth.Y + 1
        AddLineBP(dpCenterTop, dpP1)
        dpP1.X = BArmDepth.X
        dpP1.Y = BArmDepth.Y + 1
        AddLineBP(BArmDepth, dpP1)
        ' Markings run along arm depth height from centre back to the arm depth point.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        DrawMarkings(dpP0, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)
        EmpireBackWaistline()
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtStyle.ULength = 2 Then  ' 20080207
            BeltBack()  ' 20080207
        End If  ' 20080207

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

End Module
