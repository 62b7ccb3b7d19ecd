''' <summary>
''' Drafts the front, side front, back and side back bodice pieces for four princess-seam variants:
''' armhole, shoulder, off-shoulder and halter. Each front routine gathers measurements, computes
''' the side bust dart and empire waist darts, and turns the side-piece points about the bust point
''' by the side dart angle. It then draws the center piece with layer 100 and the side piece on
''' layer 102, adds seams and moves the side piece apart. The back routines follow the same pattern
''' on layers 104 and 105 around the back dart point. All routines share the module-level fields,
''' and every back routine passes gdFSideseamLength, which the front routines set, into
''' CalcBackArmDepth, so a back depends on a front having been drafted first.
''' </summary>
Module modSariPrincess
    ''' <summary>
    ''' Working points and lengths shared by every routine in this module; they keep their values
    ''' between calls, so a routine reads whatever an earlier call left in any field it uses before
    ''' assigning it.
    ''' </summary>
    Private BLDartPoint As Point2d
    Private FLDartPoint As Point2d
    Private FUDartPoint As Point2d
    Private BArmDepth As Point2d
    Private CbNeckPt As Point2d
    ''' <summary>
    ''' Receives the status code that FindArcInt returns in the halter front.
    ''' </summary>
    Private lReturnVal As Long
    Private BackFinLength As Double
    Private BUDartPoint As Point2d
    Private UarmMid As Point2d
    Private ArmscyeTop As Point2d
    Private BNeckPt As Point2d
    Private SideDartAngle As Double
    Private FArmDepth As Point2d
    Private LArmMid As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private WaistRightDart As Point2d
    Private WaistLeftDart As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private BSideWaist As Point2d
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private FHip As Double
    Private BHip As Double
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private FChest As Double
    ''' <summary>
    ''' Arm depth level, set in each routine to two thirds of udtMeas.Cf; for a Cf of 15 it is 10.
    ''' </summary>
    Private Depth As Double
    Private BChest As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private LegLength As Double
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private FrontFinLength As Double
    ''' <summary>
    ''' Filled by BustCupAdjustment; the front routines add twice this value to the Y of the front
    ''' arm depth, so 0.25 moves it by 0.5.
    ''' </summary>
    Private BustAdj As Double
    Private BWaist As Double

#Region "Front & Back Princess Style Modules"

#Region "Armscye Princess Front"
    ''' <summary>
    ''' Front and side front with the princess seam running from the armhole through the bust point
    ''' to the right and left empire waist darts; the side bust dart is closed by turning the lower
    ''' armhole points about the bust point.
    ''' </summary>
    Friend Sub SariArmscyePrincessFront()

        Try
            ' The length style is set to 3 before any helper below reads it.
            udtStyle.ULength = 3
            ' Both finished lengths are filled even though only the front one is used here; they
            ' are also adjusted and passed to the neckline, grainline and waistline calls below.
            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Depth = (udtMeas.Cf / 3) * 2
            ' Side dart points, FArmDepth and FSideWaist are computed first because
            ' CalcEmpireFrontDarts needs SideBottom and FSideWaist.
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' Publishes the empire dart positions in gdpEmpireFRDart and gdpEmpireFLDart, which
            ' are copied into the locals below.
            Call CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' Opening angle of the side bust dart measured at the bust point; every LinePt call
            ' below uses it to swing a point around FUDartPoint.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Shifts the arm depth by twice the bust adjustment after the dart angle is taken, so
            ' the angle is unaffected.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            ' Waist style 2 lengthens the finished front by 1, which carries into the neckline,
            ' grainline end and waistline.
            If udtStyle.FWaistStyle = 2 Then
                FrontFinLength = FrontFinLength + 1
            End If

            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y

            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            ' Draws the center front outline; it receives layer 100 and the front colour, and the
            ' seam lines drawn before the next layer change go to the center piece.
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Each LinePt keeps the point's distance from FUDartPoint and turns it by
            ' SideDartAngle; ArmscyeTop stays unturned for the center piece, while its turned copy
            ' replaces the ArmscyeBottom from CalcFrontArmhole as the side piece's seam end.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            ' LArmMid and FArmDepth are turned in place, so the lower armhole and side seam drawn
            ' later already sit in closed-dart position.
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            ' The center piece's princess seam: armhole to bust point, then straight down to the
            ' right waist dart.
            Call AddLineBP(ArmscyeTop, FUDartPoint)
            Call AddLineBP(FUDartPoint, WaistRightDart)

            ' Notches 2 units from the bust point along each leg of the seam.
            Call Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            Call DrawBustPt()

            ' From here the drawing goes to the side front piece.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            ' The side front seam is not pointed at the bust: it runs straight to P0, arcs through
            ' P2 (1.75 along the waist leg) to P1 (2 along it), then continues straight to the
            ' left waist dart.
            Call Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            Call AddLineBP(ArmscyeBottom, P0)
            Call AddArcBP(P0, P2, P1)
            Call AddLineBP(P1, WaistLeftDart)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' Grainline 3 units toward the side from the arm depth, running from arm depth level
            ' to one unit past the finished length.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 1
            Call DrawGrainline(dpP0, dpP1)

            ' Waist fit 2 makes the side seam vertical by giving the side waist the arm depth's X;
            ' the global copy is updated for later routines.
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
                gdpFSideWaist.X = FSideWaist.X
            End If

            Call AddLineBP(FArmDepth, FSideWaist)
            ' Recorded for the back routines, which hand it to CalcBackArmDepth to match the back
            ' side seam to this one.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            Call EmpireSariPrincessFrontWaistline(FrontFinLength)
            ' gsPieceName is read by the text calls, so it is set before each label.
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            ' Seam allowances are added only when SeamAll is positive, and before the pieces are
            ' separated.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            ' Only the side front (layer 102) is moved by the offset; the center front stays where
            ' it was drafted.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

            If udtStyle.BeltedFront Then
                Call SariBeltFront(FrontFinLength)
            End If

        Catch ex As Exception
            ' The error report is tagged with this method's name found through reflection.
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try
    End Sub

#End Region

#Region "Armscye Princess Back"
    ''' <summary>
    ''' Back and side back with the princess seam running from the armhole to the back dart point;
    ''' the seam ends on the armhole are moved along their arcs so both edges of the seam have the
    ''' same length.
    ''' </summary>
    Friend Sub SariArmscyePrincessBack()

        Call GetDressWaistLength(FrontFinLength, BackFinLength)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Depth = (udtMeas.Cf / 3) * 2

        ' The back is drafted in negative X with center back at -gdBodyWidth; with gdBodyWidth 20
        ' and BChest 9 the arm depth lands at X -11, 9 units from center back.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' Side waist comes from the back hip less 0.75; a BHip of 9.5 with gdBodyWidth 20 gives X
        ' -11.25.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#

        Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        ' Adjusts the back arm depth using the front side seam length left in gdFSideseamLength by
        ' a front routine.
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        ' Back waist style 2 lengthens the finished back by 1.
        If udtStyle.BWaistStyle = 2 Then
            BackFinLength = BackFinLength + 1
        End If

        Call DrawNecklineBack(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Copies the back shoulder and neck points held in the globals into the shared fields used
        ' below.
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        Call CalcBackArmscyePrincessDarts(ArmscyeTop)

        Call DrawBackShoulderLine(NeckPt, ShoulderPt)

        ' And binds tighter than Or, so this reads (FDartShape 2 and FDarts 4) or garment type 4;
        ' garment type 4 alone adds the ease markings.
        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
            ' Ease circles half a unit in from each end of the shoulder line.
            Call Locate(NeckPt, ShoulderPt, 0.5, P1)
            Call FilledEaseCircleMarking(P1)

            Call Locate(ShoulderPt, NeckPt, 0.5, P1)
            Call FilledEaseCircleMarking(P1)
        End If

        ' Middle point for the seam arcs, offset 0.1 across and 0.25 along from the dart point.
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        ' Both arc lengths to the dart point are measured and each end is moved along its arc to
        ' their average; arcs of 5 and 4 give 5 - (5 - 4)/2 = 4.5 for both.
        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)
        Dim LegLength1 As Double = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)
        Call LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, LegLength - ((LegLength - LegLength1) / 2), ArmscyeTop)
        Call LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, LegLength - ((LegLength - LegLength1) / 2), ArmscyeBottom)
        ' Drawn after the move, so the upper armhole ends at the adjusted top point.
        Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        Call AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)

        ' From here the drawing goes to the side back piece.
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        Call DrawLowerBackArmhole(ArmscyeBottom, BArmDepth, LArmMid)

        ' The back arm depth after CalcBackArmDepth is published for other routines.
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y
        ' The same middle point is rebuilt so the side back seam arc matches the back one.
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        Call AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)

        ' Waist fit 2 makes the back side seam vertical.
        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        Call AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 1
        Call DrawGrainline(dpP0, dpP1)

        Call EmpireSariPrincessBackWaistline(BackFinLength)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        ' Side back is moved first; its resulting offset is saved, then the back piece goes a
        ' further 3 units left and that offset is saved too.
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)

        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        Call SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

        If udtStyle.BeltedFront Then
            Call SariBeltBack(BackFinLength)
        End If

    End Sub
#End Region

#Region "Shoulder Princess Front and Back"
    ''' <summary>
    ''' Front and side front with the princess seam running from a point on the shoulder through the
    ''' bust point to the waist darts; the whole armhole goes to the side front after the side dart
    ''' is closed by rotation.
    ''' </summary>
    Friend Sub SariShoulderPrincessFront()
        Try
            udtStyle.ULength = 3
            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Depth = (udtMeas.Cf / 3) * 2
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            Call CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            If udtStyle.FWaistStyle = 2 Then
                FrontFinLength = FrontFinLength + 1
            End If

            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y

            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The seam meets the shoulder at half its length plus ShoulderDartPos from the neck; a
            ' shoulder of 5 with a setting of 0.25 gives 2.75.
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' The armhole's top takes the turned point too, so the upper and lower armhole meet at
            ' one point on the side front.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            Call LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            ' The shoulder end is turned in place, and the seam point on the shoulder is turned
            ' into ShoulderLeft, the side front's copy of that point.
            Call LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            Call LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' The center front keeps the unturned shoulder from the neck to the seam point.
            Call AddLineBP(NeckPt, ShoulderRight)
            Call DrawBustPt()
            Call AddLineBP(ShoulderRight, FUDartPoint)
            Call AddLineBP(FUDartPoint, WaistRightDart)

            Call Locate(FUDartPoint, ShoulderRight, 2, P0)
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' The side front's shoulder runs from the turned seam point to the turned shoulder
            ' end.
            Call AddLineBP(ShoulderLeft, ShoulderPt)

            ' Armhole type 3 draws the armhole in one call; other types draw the upper and lower
            ' parts separately.
            Select Case udtStyle.ArmholeType
                Case 3
                    Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
                Case Else
                    Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                    Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            End Select

            ' Same rounded bust curve as the armhole princess, starting from the side front's
            ' shoulder seam point.
            Call Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            Call AddLineBP(ShoulderLeft, P0)
            Call AddArcBP(P0, P2, P1)
            Call AddLineBP(P1, WaistLeftDart)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' Recorded for the back routines' CalcBackArmDepth.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            Call AddLineBP(FArmDepth, FSideWaist)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 1
            Call DrawGrainline(dpP0, dpP1)

            Call EmpireSariPrincessFrontWaistline(FrontFinLength)

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

            If udtStyle.BeltedFront Then
                Call SariBeltFront(FrontFinLength)
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back and side back with the princess seam running from the back shoulder dart down to the
    ''' back dart point; CalcBackShoulderDarts supplies the dart's legs and point through globals.
    ''' </summary>
    Friend Sub SariShoulderPrincessBack()

        Call GetDressWaistLength(FrontFinLength, BackFinLength)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Depth = (udtMeas.Cf / 3) * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#

        Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        If udtStyle.BWaistStyle = 2 Then
            BackFinLength = BackFinLength + 1
        End If

        Call DrawNecklineBack(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Called before the shoulder and neck points are copied, and provides gdpLeftBackDt,
        ' gdpRightBackDt and gdpBShoulderDtPt used below.
        Call CalcBackShoulderDarts()
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        ' The back piece's shoulder runs from the neck to the dart's left leg, which then runs to
        ' the dart point.
        Call AddLineBP(gdpBNeckPt, gdpLeftBackDt)
        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
            Call Locate(NeckPt, gdpLeftBackDt, 0.5, P1)
            Call FilledEaseCircleMarking(P1)
        End If
        Call AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        ' The seam arc from the shoulder dart point to the back dart point; the identical arc is
        ' drawn again on the side back layer.
        Call AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The side back's shoulder runs from the dart's right leg to the shoulder end.
        Call AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        Call AddLineBP(ShoulderPt, gdpRightBackDt)
        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or giGarmentType = 4 Then
            Call Locate(ShoulderPt, gdpRightBackDt, 0.5, P0)
            Call FilledEaseCircleMarking(P0)
        End If

        Select Case udtStyle.ArmholeType
            Case 3
                Call DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
            Case Else
                Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                ' The lower armhole starts at ArmscyeTop in this variant.
                Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        End Select

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        Call AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)

        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        Call AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 1
        Call DrawGrainline(dpP0, dpP1)

        Call EmpireSariPrincessBackWaistline(BackFinLength)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        ' Same separation order as the armhole princess back: side back first, then the back 3
        ' units further left.
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)

        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        If udtStyle.BeltedFront Then
            Call SariBeltBack(BackFinLength)
        End If

    End Sub
#End Region

#Region "Off Shoulder Armscye Princess Front and Back"
    ''' <summary>
    ''' Off-shoulder version of the armhole princess front: the neckline and shoulder come from the
    ''' off-shoulder helpers, and the armhole top and its control points are computed here instead
    ''' of by CalcFrontArmhole.
    ''' </summary>
    Friend Sub SariOffShoulderArmscyePrincessFront()

        Try
            udtStyle.ULength = 3
            ' The front body side selector is reset to 0 before drafting.
            giFBodySide = 0
            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Depth = (udtMeas.Cf / 3) * 2
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            Call CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            If udtStyle.FWaistStyle = 2 Then
                FrontFinLength = FrontFinLength + 1
            End If

            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y

            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            Call CalcNeckline()
            Call CalcNeckShoulderPoints(BustAdj)

            ' Fills NeckPt and ShoulderPt for the lowered neckline, drawn with layer 100.
            Call FrontOffShoulderNeckline(NeckPt, ShoulderPt, FrontFinLength, 100, colUFront)

            ' The armhole top sits midway between the arm depth level and Cf, plus the chest level
            ' setting and twice the bust adjustment; Cf 15 gives (15 - 10)/2 + 10 = 12.5 before
            ' those additions.
            ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel + (BustAdj * 2)
            ' Upper armhole control point a quarter unit from the shoulder toward the armhole top,
            ' with Y reduced by 0.05.
            Call Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
            UarmMid.Y = UarmMid.Y - 0.05
            ' Lower armhole control point 0.25 across from the arm depth at the same level.
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            ' The front shoulder length is published for routines that read gdFShLth, including
            ' the halter front.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            Call AddLineBP(NeckPt, ShoulderPt)
            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            Call AddLineBP(ArmscyeTop, FUDartPoint)
            Call AddLineBP(FUDartPoint, WaistRightDart)

            Call Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            ' Side waist level is taken from the finished length, which already includes the waist
            ' style extension.
            FSideWaist.Y = FrontFinLength
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
                gdpFSideWaist.X = FSideWaist.X
            End If
            Call AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            Call Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            Call AddLineBP(ArmscyeBottom, P0)
            Call AddArcBP(P0, P2, P1)
            Call AddLineBP(P1, WaistLeftDart)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 1
            Call DrawGrainline(dpP0, dpP1)

            Call EmpireSariPrincessFrontWaistline(FrontFinLength)

            ' Front waist measurement is published for later routines.
            gdFWaistLength = FWaist

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtStyle.ULength = 2 Then
                Call BeltFront()
            End If

            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

            If udtStyle.BeltedFront Then
                Call SariBeltFront(FrontFinLength)
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Off-shoulder back: the back neckline and shoulder come from BackOffShoulderNeckline, the
    ''' armhole top is placed from the back shoulder point, and both princess seam arcs start
    ''' directly at that top point.
    ''' </summary>
    Friend Sub SariOffShoulderArmscyePrincessBack()

        ' The back body side selector is reset to 0 before drafting.
        giBBodySide = 0
        Call GetDressWaistLength(FrontFinLength, BackFinLength)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Depth = (udtMeas.Cf / 3) * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        ' With no back torso darts, the side waist is placed from the waist measurement instead of
        ' the value from CalcEmpireBackDarts.
        If udtStyle.NumBTorsoDarts = 0 Then
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If
        If udtStyle.BWaistStyle = 2 Then
            BackFinLength = BackFinLength + 1
        End If
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        Call BackOffShoulderNeckline(NeckPt, ShoulderPt, BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' UarmMid is recomputed below; this first value only places ArmscyeTop.X 0.01 from it.
        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UarmMid.X - 0.01
        ' ArmscyeTop.Y is halfway between shoulder and arm depth plus the chest level setting;
        ' shoulder Y 16 and arm depth Y 10 give 13 before the setting.
        ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        ' Neckline arc from the neck to the shoulder through a point a quarter unit toward the
        ' global shoulder point, with Y raised by 0.05.
        Call Locate(ShoulderPt, gdpBShldPt, 0.25, P2)
        P2.Y = P2.Y + 0.05
        Call AddArcBP(NeckPt, P2, ShoulderPt)

        Call Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
        UarmMid.Y = UarmMid.Y - 0.05
        Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        ' Seam arc from the armhole top through a point 0.25 across and 0.1 down to the back dart
        ' point.
        dpP1.X = ArmscyeTop.X - 0.25
        dpP1.Y = ArmscyeTop.Y - 0.1
        Call AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Lower armhole control point 0.25 below the armhole top.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)

        ' Marks the point where the back and side back armholes meet.
        Call FilledCircleMarking(ArmscyeTop)

        dpP1.X = ArmscyeTop.X - 0.25
        dpP1.Y = ArmscyeTop.Y - 0.1
        Call AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

        Call FilledCircleMarking(BUDartPoint)

        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
        End If
        ' Here the global side waist is updated whatever the waist fit.
        gdpBSideWaist.X = BSideWaist.X
        Call AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 1
        Call DrawGrainline(dpP0, dpP1)

        Call EmpireSariPrincessBackWaistline(BackFinLength)

        ' Back waist measurement is published for later routines.
        gdBWaistLength = BWaist

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        If udtStyle.ULength = 2 Then
            Call BeltBack()
        End If
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)

        gdSideBackXOffset = dpP0.X

        ' The back piece is moved 4 units left of the side back offset and its vertical offset
        ' reset to 0.
        dpP0.X = dpP0.X - 4
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

        If udtStyle.BeltedFront Then
            Call SariBeltBack(BackFinLength)
        End If

    End Sub
#End Region

#Region "Halter Neckline Armscye Princess Front and Back"
    ''' <summary>
    ''' Halter version of the armhole princess front: the shoulder is cut to a narrow strap and the
    ''' armhole is redrawn as arcs from the strap to the seam and from the seam to the side.
    ''' </summary>
    Friend Sub SariHalterArmscyePrincessFront()

        Try

            ' Layer 100 is set explicitly since lines are drawn before the neckline call.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Call GetDressWaistLength(FrontFinLength, BackFinLength)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Depth = (udtMeas.Cf / 3) * 2
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Uses the shoulder length left in gdFShLth by an earlier routine rather than
            ' measuring this one.
            LegLength = (gdFShLth / 2) + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' Here the empire darts are computed after the points are turned about the bust.
            Call CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            If udtStyle.FWaistStyle = 2 Then
                FrontFinLength = FrontFinLength + 1
            End If

            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y

            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            ' The shoulder is cut to a strap 1.5 units wide from the neck point.
            Call Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            Call AddLineBP(NeckPt, ShoulderPt)

            ' Arm depth moves half a unit toward the side waist and then 0.5 across, lowering the
            ' side front's armhole.
            Call Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.15

            ' FindArcInt receives the bust-point line to ArmscyeTop and the points FArmDepth, dpP1
            ' and ShoulderPt, with ArmscyeTop and P0 as outputs and the status in lReturnVal.
            Call FindArcInt(FUDartPoint, ArmscyeTop, FArmDepth, dpP1, ShoulderPt, ArmscyeTop, P0, lReturnVal)
            ' A distance of -1 places the point one unit beyond ArmscyeTop on the side away from
            ' the bust point.
            Call Locate(ArmscyeTop, FUDartPoint, -1, ArmscyeTop)

            ' ArmscyeBottom is put on its own turned line at the same distance from the bust
            ' point, so both seam edges start equally far from it.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call Locate(FUDartPoint, ArmscyeBottom, LegLength, ArmscyeBottom)

            Call AddLineBP(ArmscyeTop, FUDartPoint)
            Call AddLineBP(FUDartPoint, WaistRightDart)

            ' Armhole curve on the center front from the strap end through a point 0.125 across
            ' and 0.75 down.
            dpP1.X = ShoulderPt.X - 0.125
            dpP1.Y = ShoulderPt.Y - 0.75
            Call AddArcBP(ShoulderPt, dpP1, ArmscyeTop)

            Call Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' The control point is rebuilt because dpP1 was reused for the upper armhole.
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.15
            Call AddArcBP(FArmDepth, dpP1, ArmscyeBottom)
            Call AddLineBP(FArmDepth, FSideWaist)
            Call Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            Call AddLineBP(ArmscyeBottom, P0)
            Call AddArcBP(P0, P2, P1)
            Call AddLineBP(P1, WaistLeftDart)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Grainline ends one unit past the side waist level instead of the finished length.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FSideWaist.Y + 1
            Call DrawGrainline(dpP0, dpP1)

            Call EmpireSariPrincessFrontWaistline(FrontFinLength)

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            If udtStyle.ULength = 2 Then
                Call BeltFront()
            End If

            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

            If udtStyle.BeltedFront Then
                Call SariBeltFront(FrontFinLength)
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Halter back: no armhole is drawn; both pieces are cut straight across at arm depth level,
    ''' and the princess seam drops vertically from that level to the back dart point.
    ''' </summary>
    Friend Sub SariHalterArmscyePrincessBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Call GetDressWaistLength(FrontFinLength, BackFinLength)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Depth = (udtMeas.Cf / 3) * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        If udtStyle.BWaistStyle = 2 Then
            BackFinLength = BackFinLength + 1
        End If
        ' Center back point at arm depth height, used as the top of the alternate center back
        ' line.
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = BArmDepth.Y

        Call DrawAlternateCenterBack(CbNeckPt, BackFinLength, 0, 104, colUBack)
        ' Top edge of the back piece from the dart's X to center back at arm depth level.
        dpP0.X = BUDartPoint.X
        dpP0.Y = BArmDepth.Y
        dpP1.X = -gdBodyWidth
        dpP1.Y = BArmDepth.Y
        Call AddLineBP(dpP0, dpP1)
        ' Vertical princess seam from arm depth level down to the back dart point.
        dpP0.X = BUDartPoint.X
        dpP0.Y = BArmDepth.Y
        Call AddLineBP(dpP0, BUDartPoint)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BArmDepth.Y
        ' The side back gets its top edge from the arm depth to the dart's X and the same vertical
        ' seam.
        Call AddLineBP(BArmDepth, dpP0)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BArmDepth.Y
        Call AddLineBP(dpP0, BUDartPoint)

        Call AddLineBP(BArmDepth, BSideWaist)

        ' Grainline inset half a unit from both the arm depth and the side waist level.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 0.5
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BSideWaist.Y + 0.5
        Call DrawGrainline(dpP0, dpP1)

        Call EmpireSariPrincessBackWaistline(BackFinLength)

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 0.5
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        ' Same separation order as the other backs: side back first, then the back 3 units further
        ' left.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)

        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        Call SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

        If udtStyle.BeltedFront Then
            Call SariBeltBack(BackFinLength)
        End If
    End Sub
#End Region

#End Region


End Module
