''' <summary>
''' Drafts the front and back bodice-and-skirt pieces for several strapped sheath styles: plain,
''' bust-darted, waist-seamed, armscye princess and gathered. Each routine first fills the shared
''' module fields from the Get* measurement calls. It then derives the arm depth and side waist
''' points from them. Next it draws the neckline, armhole, strap extension, side seam and skirt or
''' hem, in that order. Last it labels the pieces, adds seams and, for back pieces, moves layers
''' apart. Module fields and globals such as gdFSideseamLength carry values between routines, so the
''' back routines that read gdFSideseamLength rely on a front routine having set it first.
''' </summary>
Module modStrappedSheaths

    ''' <summary>
    ''' Dart points filled by GetFrontDartPoint and GetBackDartPoint; FUDartPoint is the pivot for
    ''' the front rotations and the meeting point of the princess seams.
    ''' </summary>
    Dim FUDartPoint, FLDartPoint, BLDartPoint, BUDartPoint As Point2d
    Dim BackFinLength As Double
    Dim BNeckPt, FSideHem, BSideHem As Point2d
    Dim BArmDepth, DartPt, ArmscyeTop, ArmscyeBottom As Point2d
    Dim ShoulderLeft, ShoulderRight, NeckPt, ShoulderPt, FArmDepth As Point2d
    Dim LArmMid, UarmMid As Point2d
    Dim SideDartAngle As Double
    Dim SideDartCenter, SideDartPt As Point2d
    Dim SideTop, SideBottom, WaistLeftDart, WaistRightDart As Point2d
    ''' <summary>
    ''' Scratch points reused for text anchors, strap ends, notch directions and waist line ends;
    ''' dpP0 also receives the separation offsets for the back pieces.
    ''' </summary>
    Dim dpP0, dpP1 As Point2d
    Dim FChest As Double
    Dim BChest As Double   'Back chest measurement
    Dim BSideWaist As Point2d
    Dim Depth As Double     'Depth of Chest Point 
    Dim FWaist As Double   'Front Waist length
    Dim FSideWaist As Point2d
    Dim LegLength As Double    'Length between darts and side points
    ''' <summary>
    ''' Scratch points that receive Locate results for the princess seam markings and the gathered
    ''' front's first side point.
    ''' </summary>
    Dim P0, P1, P2 As Point2d
    Dim FrontFinLength As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim dAngle As Double     '  Ending angle of a line being rotated
    ''' <summary>
    ''' Filled by BustCupAdjustment and doubled when raising FArmDepth.y, so 0.25 lifts the arm
    ''' depth by 0.5.
    ''' </summary>
    Dim BustAdj As Double
    Dim BWaist As Double
    Dim FWDart, BWDart As Double          ' Width of Waist Dart  
    Dim SideFrontFinLength, SideBackFinLength As Double
    Dim iLayerNum As Integer
    Dim colLayerColor As System.Drawing.Color

    ''' <summary>
    ''' Plain strapped front with a side bust dart. The dart comes from CalcSheathSideBustDart; the
    ''' routine then adds a strap-adjusted upper armhole, upper darts, side seam, optional torso
    ''' darts, and a skirt or waist line chosen by garment type. Any exception is reported through
    ''' GeneralError under this method's name.
    ''' </summary>
    Friend Sub StrappedSheathFront()
        Try

            ' The measurement calls must run before any geometry, because the calculations below
            ' read the fields they fill.
            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' The angle at FUDartPoint between SideTop and SideBottom is the side dart's opening;
            ' it is passed on to the neckline routine.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' FArmdepth.y is adjusted for bust cup size, and forces the angle off center of the nipple.
            FArmDepth.y = FArmDepth.y + (BustAdj * 2)      'Bust adjustment for larger D and E cups

            ' Two thirds of udtMeas.Cf, so Cf 15 gives 10. The bust raise above happens before
            ' CalcFrontArmhole reads FArmDepth, so the armhole is computed from the raised point.
            Depth = (udtMeas.Cf / 3) * 2     'Depth of Chest Point

            ' With a formed waist, the side waist takes SideBottom's x and so lies directly below
            ' the dart's lower leg.
            If udtStyle.WaistFit = 2 Then FSideWaist.x = SideBottom.x    'Formed waist

            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            ' Layer 1 is requested again after the neckline call, so the armhole lines that follow
            ' go to layer 1 whatever the neckline routine selected.
            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            DrawBustPt()

            'Draw Upper Armhole
            UarmMid.x = gdpFShldPt.x + 0.125                  'Move to allow for strap
            ' UarmMid is overwritten after CalcFrontArmhole set it, so gdFArmTop measures the arc
            ' through this strap-adjusted point: 0.125 in x and -0.75 in y from gdpFShldPt.
            UarmMid.y = gdpFShldPt.y - 0.75                   'Move to allow for strap
            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)

            ' The strap extension runs StrapWidth in +x from the armscye intersection, toward
            ' center front at x = 0; the back pieces extend the other way.
            dpP0.x = gdpFArmscyeInt.x + udtSetting.StrapWidth      'Strap extension width
            dpP0.y = gdpFArmscyeInt.y
            AddLineBP(gdpFArmscyeInt, dpP0)

            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth, LArmMid)

            FilledRectangleMarking(ArmscyeTop)

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' Torso darts are added only when the style asks for at least one.
            If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()

            'draw front skirt
            Select Case giGarmentType
                ' Type 3 gets a skirt only when ULength is 4; otherwise a straight waist line runs
                ' from center front (x = 0) to FSideWaist. Type 5 draws that line only when
                ' ULength is 1 and nothing otherwise. Every other type gets the skirt.
                Case 3
                    Select Case udtStyle.ULength
                        Case 4
                            DrawSheathFrontSkirt(FSideWaist, FHip, 100, colUFront)
                        Case Else
                            dpP0.x = 0
                            dpP0.y = FSideWaist.y
                            AddLineBP(dpP0, FSideWaist)
                    End Select
                Case 5
                    If udtStyle.ULength = 1 Then
                        dpP0.x = 0
                        dpP0.y = FSideWaist.y
                        AddLineBP(dpP0, FSideWaist)
                    End If
                Case Else
                    DrawSheathFrontSkirt(FSideWaist, FHip, 100, colUFront)
            End Select

            ' Seam allowances are added only when SeamAll is positive and the garment is not type
            ' 5.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If


            'Finally add a style name
            dpP0.x = FArmDepth.x + 2
            ' The label sits 2 in x from the arm depth point at the dart point's height. The name
            ' reaches DrawStyleText only through gsPieceName, so it is assigned just before the
            ' call.
            dpP0.y = FUDartPoint.y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            ' The method name is read by reflection so GeneralError can report which drafting
            ' routine failed.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Front that turns the side bust dart into an armhole dart. ArmscyeBottom, LArmMid and
    ''' FArmDepth are turned about FUDartPoint by SideDartAngle, and the dart legs run from
    ''' ArmscyeTop and ArmscyeBottom to a trued end point.
    ''' </summary>
    Friend Sub StrappedSheathFrontDarts()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' FArmdepth.y is adjusted for bust cup size and angle.
            FArmDepth.y = FArmDepth.y + (BustAdj * 2)      'Bust adjustment for larger D and E cups


            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' Each LegLength is the point's current distance from FUDartPoint and is passed with
            ' SideDartAngle to LinePt. ArmscyeBottom is the turned copy of ArmscyeTop and becomes
            ' the dart's second leg.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            ' LArmMid and FArmDepth are passed as both source and result, so they are turned in
            ' place; the lower armhole and side seam below use the turned points.
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            DrawBustPt()

            'Draw Upper Armhole
            UarmMid.x = gdpFShldPt.x + 0.125                  'Move to allow for strap
            UarmMid.y = gdpFShldPt.y - 0.75                   'Move to allow for strap
            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)

            dpP0.x = gdpFArmscyeInt.x + udtSetting.StrapWidth      'Strap extension width
            dpP0.y = gdpFArmscyeInt.y
            AddLineBP(gdpFArmscyeInt, dpP0)

            ' The lower armhole starts from ArmscyeBottom rather than ArmscyeTop, because here it
            ' lies on the turned side of the dart.
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            'Create the true dart end, and draw dart
            TrueDartEnd(ArmscyeTop, ArmscyeBottom, FArmDepth, FUDartPoint, DartPt)

            ' TrueDartEnd fills DartPt, which both legs share, so it has to run before either leg
            ' is drawn.
            DrawDartLeg(ArmscyeTop, DartPt)
            DrawDartLeg(ArmscyeBottom, DartPt)

            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)


            If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()

            'draw front skirt
            Select Case giGarmentType
                Case 3
                    Select Case udtStyle.ULength
                        Case 4
                            DrawSheathFrontSkirt(FSideWaist, FHip, 100, colUFront)
                        Case Else
                            dpP0.x = 0
                            dpP0.y = FSideWaist.y
                            AddLineBP(dpP0, FSideWaist)
                    End Select
                Case 5
                    If udtStyle.ULength = 1 Then
                        dpP0.x = 0
                        dpP0.y = FSideWaist.y
                        AddLineBP(dpP0, FSideWaist)
                    End If
                Case Else
                    DrawSheathFrontSkirt(FSideWaist, FHip, 100, colUFront)
            End Select

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'Finally add a style name
            dpP0.x = FArmDepth.x + 2
            dpP0.y = FUDartPoint.y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back for the plain and darted fronts. Arm depth and side waist come from chest and hip, then
    ''' CalcBackArmDepth works from the front's gdFSideseamLength, so the matching front must be
    ''' drafted first. There is no Try block here, so exceptions reach the caller.
    ''' </summary>
    Friend Sub StrappedSheathBack()

        GetLayer(iLayerNum, colLayerColor, 1)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = (udtMeas.Cf / 3) * 2    'Depth of Chest Point

        ' Center back is at x = -gdBodyWidth and the side lies toward x = 0, so gdBodyWidth 10 and
        ' BChest 9 put the arm depth at x = -1.
        BArmDepth.x = -(gdBodyWidth - BChest)
        BArmDepth.y = Depth

        ' The side waist uses the hip less 0.75: BHip 10 with gdBodyWidth 10 gives x = -(10 -
        ' 9.25) = -0.75, on the waist line y = 0.
        BSideWaist.x = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.y = 0

        StrappedBackNecklines(BackFinLength, 104, colUBack)

        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' ShoulderPt is copied from gdpBShldPt after the neckline call, so CalcBackArmhole starts
        ' from the current back shoulder.
        ShoulderPt.x = gdpBShldPt.x
        ShoulderPt.y = gdpBShldPt.y
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        AddLineBP(gdpBArmscyeInt, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(gdpBShldPt, UarmMid, ArmscyeTop)

        ' The back strap extension goes in -x, toward center back, mirroring the front's +x.
        dpP0.x = gdpBArmscyeInt.x - udtSetting.StrapWidth      'Strap extension width
        dpP0.y = gdpBArmscyeInt.y
        AddLineBP(gdpBArmscyeInt, dpP0)

        ' x is reset to the chest-based value after the armhole calculation, keeping whatever y
        ' the earlier calls produced, so the lower armhole and side seam start at this x.
        BArmDepth.x = -(gdBodyWidth - BChest)

        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)

        DrawSheathBackSideseam(BArmDepth, BSideWaist)

        If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()

        'draw back skirt
        Select Case giGarmentType
            ' Same branching as the front, but the waist line starts at center back, x =
            ' -gdBodyWidth.
            Case 3
                Select Case udtStyle.ULength
                    Case 4
                        DrawSheathBackSkirt(BSideWaist, BHip, 104, colUBack)
                    Case Else
                        dpP0.x = -gdBodyWidth
                        dpP0.y = BSideWaist.y
                        AddLineBP(dpP0, BSideWaist)
                End Select
            Case 5
                If udtStyle.ULength = 1 Then
                    dpP0.x = -gdBodyWidth
                    dpP0.y = BSideWaist.y
                    AddLineBP(dpP0, BSideWaist)
                End If
            Case Else
                DrawSheathBackSkirt(BSideWaist, BHip, 104, colUBack)
        End Select


        ' The label goes 3 in from center back, at arm depth height.
        dpP0.x = -(gdBodyWidth - 3)
        dpP0.y = BArmDepth.y
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' Layer 104 is moved by the fetched back offset, and dpP0.x, read after SeparatePieces, is
        ' kept in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.x

    End Sub
    ''' <summary>
    ''' Waist-seamed front with no side dart drawn. The side waist is found by turning a chosen
    ''' waist point about FUDartPoint by -SideDartAngle, and the skirt is drafted afterwards as
    ''' flared or straight.
    ''' </summary>
    Friend Sub StrappedSheathWaistFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = (udtMeas.Cf / 3) * 2 'Depth of Chest Point

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            GetLayer(iLayerNum, colLayerColor, 1)

            Depth = (udtMeas.Cf / 3) * 2     'Depth of Chest Point
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            DrawBustPt()

            'Draw Upper Armhole
            UarmMid.x = gdpFShldPt.x + 0.125                  'Move to allow for strap
            UarmMid.y = gdpFShldPt.y - 0.75                   'Move to allow for strap
            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)

            dpP0.x = gdpFArmscyeInt.x + udtSetting.StrapWidth      'Strap extension width
            dpP0.y = gdpFArmscyeInt.y
            AddLineBP(gdpFArmscyeInt, dpP0)

            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            ' A formed waist (2) starts the side waist straight below FArmDepth; otherwise it
            ' starts at the hip less 0.75, so FHip 9 gives x = -8.25.
            Select Case udtStyle.WaistFit
                Case 2
                    dpP1.x = FArmDepth.x
                    dpP1.y = 0
                Case Else
                    dpP1.x = -(FHip - 0.75)
                    dpP1.y = 0
            End Select

            LegLength = LINELENGTH(dpP1, FUDartPoint)
            ' The point is turned by -SideDartAngle, the opposite way to the darted front, keeping
            ' its distance from FUDartPoint. The resulting seam length is stored in
            ' gdFSideseamLength for the back routines.
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontDartsForWaist(SideDartAngle)

            ' HemlineSweep 2 selects the flared skirt; any other value gives the straight one.
            If udtStyle.HemlineSweep = 2 Then
                SheathFlaredSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist, FHip)
            Else
                SheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist)
            End If

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If


            'Finally add a style name
            dpP0.x = FArmDepth.x + 2
            dpP0.y = FUDartPoint.y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Armscye princess front. The seam runs from ArmscyeTop through FUDartPoint to the waist,
    ''' splitting a center front panel from a side front panel whose armhole edge is the turned
    ''' ArmscyeBottom. FWDart sets the two waist points on either side of FUDartPoint.
    ''' </summary>
    Friend Sub StrappedSheathArmscyePrincessFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            FWDart = GetFrontDartWidth(FWaist, FHip)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' FArmdepth.y is adjusted for bust cup size and angle.
            FArmDepth.y = FArmDepth.y + (BustAdj * 2)      'Bust adjustment for larger D and E cups

            Depth = (udtMeas.Cf / 3) * 2    'Depth of Chest Point

            ' The waist dart is centred on FUDartPoint.x: FWDart 1 with FUDartPoint.x = -3 puts
            ' WaistRightDart at -2.5 and WaistLeftDart at -3.5.
            WaistRightDart.x = FUDartPoint.x + (FWDart / 2)     'Front 
            WaistRightDart.y = 0
            WaistLeftDart.x = FUDartPoint.x - (FWDart / 2)
            WaistLeftDart.y = 0

            ' A formed waist takes FArmDepth.x before the rotation below, so the side waist sits
            ' under the unturned arm depth point.
            If udtStyle.WaistFit = 2 Then FSideWaist.x = FArmDepth.x     'Formed waist

            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            'Draw Upper Armhole
            UarmMid.x = gdpFShldPt.x + 0.125                  'Move to allow for strap
            UarmMid.y = gdpFShldPt.y - 0.75                   'Move to allow for strap
            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)

            dpP0.x = gdpFArmscyeInt.x + udtSetting.StrapWidth      'Strap extension width
            dpP0.y = gdpFArmscyeInt.y
            AddLineBP(gdpFArmscyeInt, dpP0)

            DrawBustPt()
            FilledRectangleMarking(ArmscyeTop)

            ' Center panel edge: ArmscyeTop to FUDartPoint to WaistRightDart, with a notch
            ' pointing 0.25 in +x at the waist.
            AddLineBP(ArmscyeTop, FUDartPoint)      ' draw line from armscye to front right dart

            AddLineBP(WaistRightDart, FUDartPoint)
            dpP1.x = WaistRightDart.x + 0.25
            dpP1.y = WaistRightDart.y
            DrawNotch(WaistRightDart, dpP1)

            ' P0 and P1 lie 2 along each seam line from FUDartPoint and are marked; they are
            ' recomputed for the side panel below.
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' From here the side front lines are drawn on layer 7; the panel's label and seams use
            ' 102.
            GetLayer(iLayerNum, colLayerColor, 7)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' The side panel edge stops 2 short of FUDartPoint on each leg. The arc through P2,
            ' which sits only 1.75 along the waist leg, bends the joint toward the bust point
            ' instead of leaving a corner.
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            AddLineBP(ArmscyeBottom, P0)
            AddLineBP(WaistLeftDart, P1)
            dpP1.x = WaistLeftDart.x - 0.25
            dpP1.y = WaistLeftDart.y
            DrawNotch(WaistLeftDart, dpP1)

            AddArcBP(P0, P2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' The grainline is 3 in from the arm depth toward center front and runs from arm depth
            ' height to FrontFinLength + 3.
            dpP0.x = FArmDepth.x + 3
            dpP0.y = FArmDepth.y
            dpP1.x = FArmDepth.x + 3
            dpP1.y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()

            ' Type 5 gets no princess skirt here and, below, no seams.
            If giGarmentType <> 5 Then
                DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If

            'Finally add a style name
            dpP0.x = FUDartPoint.x + 0.5
            dpP0.y = FUDartPoint.y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.x = FArmDepth.x + 4
            dpP0.y = FArmDepth.y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If

            ' Only the side front, 102, is moved apart; the center front stays where it was
            ' drafted.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Armscye princess back. Both panels share the curved seam from ArmscyeTop to BUDartPoint,
    ''' drawn once on layer 2 and again on layer 8, and each panel runs straight from there to its
    ''' own waist dart point.
    ''' </summary>
    Friend Sub StrappedSheathArmscyePrincessBack()

        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = (udtMeas.Cf / 3) * 2    'Depth of Chest Point
        BWDart = GetBackDartWidth(BWaist, BHip)

        BArmDepth.x = -(gdBodyWidth - BChest)
        BArmDepth.y = Depth

        BSideWaist.x = -(gdBodyWidth - (BHip - 0.75))     ' adjusted for gather at side    .75" gathers for heavier fabrics and .25 for lighter fabrics
        BSideWaist.y = 0

        ' The waist dart is centred on BUDartPoint.x, as on the front.
        WaistLeftDart.x = BUDartPoint.x - (BWDart / 2)
        WaistLeftDart.y = 0
        WaistRightDart.x = BUDartPoint.x + (BWDart / 2)
        WaistRightDart.y = 0

        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' BarmDepth.x is adjusted for bust cup size, and can be moved in a little.
        BArmDepth.x = -(gdBodyWidth - (BChest + 0.25))   ' bust adjustment

        StrappedBackNecklines(BackFinLength, 104, colUBack)

        ShoulderPt.x = gdpBShldPt.x
        ShoulderPt.y = gdpBShldPt.y
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        AddLineBP(gdpBArmscyeInt, ArmscyeTop)

        gdBArmTop = LENGTHOFARC(gdpBShldPt, UarmMid, ArmscyeTop)

        dpP0.x = gdpBArmscyeInt.x - udtSetting.StrapWidth      'Strap extension width
        dpP0.y = gdpBArmscyeInt.y
        AddLineBP(gdpBArmscyeInt, dpP0)

        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP1.x = BUDartPoint.x + 0.1
        dpP1.y = BUDartPoint.y + 0.25
        ' The arc reaches BUDartPoint through a point offset 0.1 in x and 0.25 in y, giving a
        ' slight curve. The same arc is repeated on the side back layer so both seam edges match.
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

        FilledCircleMarking(BUDartPoint)
        dpP0.x = WaistLeftDart.x - 0.25
        dpP0.y = WaistLeftDart.y
        DrawNotch(WaistLeftDart, dpP0)

        GetLayer(iLayerNum, colLayerColor, 8)
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)

        AddLineBP(BUDartPoint, WaistRightDart)
        dpP1.x = BUDartPoint.x + 0.1
        dpP1.y = BUDartPoint.y + 0.25
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        dpP0.x = WaistRightDart.x + 0.25
        dpP0.y = WaistRightDart.y
        DrawNotch(WaistRightDart, dpP0)

        DrawSheathBackSideseam(BArmDepth, BSideWaist)

        ' The grainline sits 3 toward center back; its far end uses FrontFinLength + 3.
        dpP0.x = BArmDepth.x - 3
        dpP0.y = BArmDepth.y
        dpP1.x = BArmDepth.x - 3
        dpP1.y = FrontFinLength + 3
        DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()

        If giGarmentType <> 5 Then
            DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End If

        'Finally add a style name
        dpP0.x = -gdBodyWidth + 1
        dpP0.y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.x = BUDartPoint.x + 2
        dpP0.y = BUDartPoint.y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)


        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If

        ' Side back 105 is placed at the fetched offset, and that x is kept in gdSideBackXOffset.
        ' The back 104 then goes 6 further in -x, so an offset of -20 places it at -26; dpP0.x is
        ' read into gdBackXOffset afterwards.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.x
        dpP0.x = dpP0.x - 6
        dpP0.y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.x

    End Sub


    ''' <summary>
    ''' Gathered front with no darts or separate skirt. The side seam is one line from FArmDepth to
    ''' a flared hem point, and a hem curve at FrontFinLength closes the piece.
    ''' </summary>
    Friend Sub StrappedSheathGathersFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            GetLayer(iLayerNum, colLayerColor, 1)

            Depth = (udtMeas.Cf / 3) * 2     'Depth of Chest Point

            ' FArmdepth.y is adjusted for bust cup size and angle.
            FArmDepth.y = FArmDepth.y + (BustAdj * 2)      'Bust adjustment for larger D and E cups

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            DrawBustPt()

            'Draw Upper Armhole
            UarmMid.x = gdpFShldPt.x + 0.125                  'Move to allow for strap
            UarmMid.y = gdpFShldPt.y - 0.75                   'Move to allow for strap
            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)

            dpP0.x = gdpFArmscyeInt.x + udtSetting.StrapWidth      'Strap extension width
            dpP0.y = gdpFArmscyeInt.y
            AddLineBP(gdpFArmscyeInt, dpP0)

            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            FilledRectangleMarking(ArmscyeTop)

            Select Case giGarmentType
                Case 3
                    ' Type 3 reuses the dart angle, so FSideWaist lands on P0. Other types take a
                    ' flare angle from a vertical of length Cf and HemFlare × 1.3, so HemFlare 2
                    ' gives 2.6.
                    dAngle = SideDartAngle
                Case Else
                    ' The Vertical Line Has To Be The Total Finlength Not the FrontFin Length at this Point
                    dpP0.x = 0
                    dpP0.y = 0
                    dpP1.x = 0
                    dpP1.y = udtMeas.Cf
                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare * 1.3)
            End Select

            dpP1.x = FArmDepth.x
            dpP1.y = 0
            ' P0, the dart-angle turn of the point below FArmDepth, only sets a first
            ' gdFSideseamLength; FSideWaist is the same point turned by dAngle.
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
            gdFSideseamLength = LINELENGTH(FArmDepth, P0)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)
            ' FSideHem lies on the flared line at gdFSideseamLength minus FrontFinLength from
            ' FArmDepth. gdFSideseamLength is then replaced by the full armhole-to-hem length that
            ' the gathered back reads.
            Locate(FArmDepth, FSideWaist, gdFSideseamLength - FrontFinLength, FSideHem)
            AddLineBP(FArmDepth, FSideHem)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            dpP0.x = 0
            dpP0.y = FrontFinLength
            dpP1.x = -0.25
            dpP1.y = FrontFinLength
            ' The hem curve starts at center front, heads 0.25 toward the side, then bends to
            ' FSideHem; gdFHemline adds gdFHemlineExt to the curve's arc length.
            DrawHemlineCurve(dpP0, dpP1, FSideHem)
            gdFHemline = LENGTHOFARC(dpP0, dpP1, FSideHem) + gdFHemlineExt

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            ' Unlike the seams above, the flared hem allowance is drawn for type 5 as well.
            If udtSetting.SeamAll > 0 Then
                DrawSheathFlaredFrontHemline(FArmDepth, FSideHem, FrontFinLength)
            End If

            'Finally add a style name
            dpP0.x = FArmDepth.x + 2
            dpP0.y = FUDartPoint.y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Gathered back. Its side seam is flared about the arm depth point by HemFlare × 1.3 and cut
    ''' to the front's gdFSideseamLength, so the gathered front must run first for the side seams to
    ''' match.
    ''' </summary>
    Friend Sub StrappedSheathGathersBack()

        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = (udtMeas.Cf / 3) * 2    'Depth of Chest Point

        BArmDepth.x = -(gdBodyWidth - BChest)
        ' Armdrop is subtracted from the chest depth, so Depth 10 and Armdrop 0.5 give 9.5.
        BArmDepth.y = Depth - udtSetting.Armdrop          'depth

        BSideWaist.x = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.y = 0

        ' BSideHem starts at BArmDepth's x on the hem line, then LinePt turns it about BArmDepth
        ' by dAngle, keeping its distance.
        BSideHem.x = BArmDepth.x
        BSideHem.y = BackFinLength

        dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare * 1.3)
        LegLength = LINELENGTH(BArmDepth, BSideHem)
        LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)

        ' BArmDepth is moved 1.5 along the flared line, and BSideHem is then placed
        ' gdFSideseamLength from the moved point.
        Locate(BArmDepth, BSideHem, 1.5, BArmDepth)
        Locate(BArmDepth, BSideHem, gdFSideseamLength, BSideHem)

        StrappedBackNecklines(BackFinLength, 104, colUBack)

        BNeckPt.x = gdpBNeckPt.x
        BNeckPt.y = gdpBNeckPt.y

        ShoulderPt.x = gdpBShldPt.x
        ShoulderPt.y = gdpBShldPt.y
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        AddLineBP(gdpBArmscyeInt, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(gdpBShldPt, UarmMid, ArmscyeTop)

        dpP0.x = gdpBArmscyeInt.x - udtSetting.StrapWidth      'Strap extension width
        dpP0.y = gdpBArmscyeInt.y
        AddLineBP(gdpBArmscyeInt, dpP0)

        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)

        AddLineBP(BArmDepth, BSideHem)

        dpP0.x = -gdBodyWidth
        dpP0.y = BackFinLength
        dpP1.x = -gdBodyWidth + 0.25
        dpP1.y = BackFinLength
        ' The hem curve mirrors the front's: it starts at center back and heads 0.25 in +x toward
        ' the side.
        DrawHemlineCurve(dpP0, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(dpP0, dpP1, BSideHem) + gdBHemlineExt

        'Finally add a style name
        dpP0.x = -(gdBodyWidth - 3)
        dpP0.y = BArmDepth.y
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' As on the front, the hem allowance is drawn whenever SeamAll is positive, including for
        ' type 5.
        If udtSetting.SeamAll > 0 Then
            DrawSheathFlaredBackHemline(BArmDepth, BSideHem, BackFinLength)
        End If

        ' The back layer is moved apart, and dpP0.x, read after the call, is kept in
        ' gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.x
    End Sub
End Module
