' Builds the facing and lining pattern pieces for several jacket, cape and capelet styles on a CAD
' canvas where the waistline is y = 0, the front centre is x = 0 and the back centre is x =
' -gdBodyWidth. Each front routine reads measurements and settings into the shared module fields,
' draws the front pieces on layers 129 and 177, adds seam allowances and labels, and separates
' layer 177. It then either calls a matching back routine or, for the capelet and cape, draws the
' back itself on layers 178 and 139. The panel styles go on to a side panel on layer 103 or 101.
' The back and panel routines read fields and globals left by the front (gdFShLth,
' gdFSideseamLength, FArmDepth, MidFStyleline, arm and hem lengths), so they give matching seams
' only when run in the order the front routine calls them.
Option Strict On
Option Explicit On

Imports System.Math
''' <summary>
''' All geometry lives in module-level Private fields rather than locals, so each routine overwrites
''' values that a later routine in the same chain reads. Nothing here resets them between runs, so a
''' field a routine does not assign keeps whatever the previous chain left.
''' </summary>
Module modJacketLinings
    Private FCenterHem As Point2d
    Private BCenterHem As Point2d
    ''' <summary>
    ''' Width of the facing at the shoulder. Most routines cap it at half the front shoulder length
    ''' minus 0.25; some styles force a fixed value instead.
    ''' </summary>
    Private dFacingWidth As Double
    Private FSideHem As Point2d
    Private FExtension As Double
    Private BExtension As Double
    Private BSideHem As Point2d
    Private BArmscyeTop As Point2d
    ''' <summary>
    ''' Hem level measured from the waistline. The Box, Cape and Panel routines set it to -FinLength
    ''' so the hem lies below y = 0, the capelet sets it to Depth, and the other routines take it
    ''' from GetSkirtFinLength.
    ''' </summary>
    Private FrontFinLength As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private BLDartPoint As Point2d
    Private FUDartPoint As Point2d
    Private BArmDepth As Point2d
    Private BackFinLength As Double
    Private BUDartPoint As Point2d
    Private UarmMid As Point2d
    Private ArmscyeTop As Point2d
    Private FSideHip As Point2d
    ''' <summary>
    ''' Set by LiningPanelStyleFront as the horizontal distance between MidSideTop and
    ''' MidSideBottom. LiningUnderarmPanel reads it and later reuses it for the front-to-back shift
    ''' of the back points.
    ''' </summary>
    Private XOffset As Double
    Private YOffset As Double
    Private BNeckPt As Point2d
    ''' <summary>
    ''' Top of the front style line. LiningPanelStyleFront may move its X to where the lower dart
    ''' meets the hem, and LiningUnderarmPanel starts its own dart from that moved value.
    ''' </summary>
    Private MidFStyleline As Point2d
    Private MidBStyleline As Point2d
    Private MidSideTop As Point2d
    Private MidSideBottom As Point2d
    ''' <summary>
    ''' Angle LiningUnderarmPanel uses to turn the underarm points about MidSideBottom after they
    ''' have been shifted by XOffset and YOffset.
    ''' </summary>
    Private dPanelAngle As Double
    Private SideDartAngle As Double
    Private FArmDepth As Point2d
    Private FLDartPoint As Point2d
    Private BWDart As Double
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private WaistRightDart As Point2d
    Private WaistLeftDart As Point2d
    Private LArmMid As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private BSideWaist As Point2d
    Private SideTopLength As Double
    Private SideBottomLength As Double
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private FWDart As Double
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are scratch points reused for lines, text anchors and separation
    ''' offsets, so each value holds only until the next assignment.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private FChest As Double
    Private HemAllowance As Double
    ''' <summary>
    ''' Height of the armhole level above the waist. It is derived from udtMeas.Cf, two thirds of it
    ''' in most routines, and is also reused for label positions.
    ''' </summary>
    Private Depth As Double
    Private BChest As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private LegLength As Double
    ''' <summary>
    ''' P0, P1 and P2 are scratch points as well. In LiningPanelStyleFront, P0 carries the turned
    ''' style-line point across several steps before it is reused for the hem intersection.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private FacingTopPt As Point2d
    Private FacingMidPt As Point2d
    Private FacingBotPt As Point2d
    Private Int1 As Point2d
    ''' <summary>
    ''' Filled by BustCupAdjustment. The dart styles raise FArmDepth.Y by twice this value.
    ''' </summary>
    Private BustAdj As Double
    Private BWaist As Double
    Private dAngle As Double

    ''' <summary>
    ''' Draws the front facing and the two-piece front lining for the darted jacket, then draws the
    ''' back through JacketLiningBack. Because that call is inside the Try, exceptions from the back
    ''' are reported by this routine's handler.
    ''' </summary>
    Friend Sub JacketLiningFront() 'drawn from JacketFront()
        Try
            giFBodySide = 0
            giComponentFlag = 2
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call BustCupAdjustment(BustAdj)

            ' The measurement getters run before any drawing because every later point is built
            ' from FChest, FWaist, FHip and the hem lengths they fill.
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call CalcLiningSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The dart angle is taken from SideTop and SideBottom before FArmDepth is raised, so
            ' the bust adjustment moves the armhole depth but not the dart. For example, BustAdj =
            ' 0.25 lifts the armhole point by 0.5.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y += BustAdj * 2
            ' Example: udtMeas.Cf = 15 gives Depth = 10, which here is used only for later text
            ' and back calculations.
            Depth = udtMeas.Cf / 3 * 2
            HemAllowance = udtSetting.SeamAll

            'drawing Necklines
            Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj) 'draws necklines from ShortFrontNecklines (actual bust pt adjustment passed through)

            'draw Facing Front outline
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)
            ' The neck and shoulder are copied field by field into module points. The
            ' eased-shoulder lift and the Locate call below then change only the copies, not
            ' gdpFNeckPt or gdpFShldPt.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y += 0.25 'Adjust for eased shoulders
            End If
            ' Locate is given the negated ShoulderLength and writes its result back into
            ' ShoulderPt. When ShoulderLength is 0, the 0.25 lift above is skipped and the
            ' shoulder is passed through with a zero length.
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' gdFShLth is a global. The back routines compare the back shoulder against it to
            ' decide on ease marks, and they size the back facing from it.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Calc Underarm Points
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            ' ArmscyeBottom starts as an exact copy of ArmscyeTop, so the upper and lower armhole
            ' curves passed to DrawLiningFrontArmhole share one junction point.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            'Calc Facing Width 
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' HemShape 6 fixes the facing at 3. Otherwise the facing is the smaller of FacingWidth
            ' and half the shoulder minus 0.25. Example: gdFShLth = 5 and FacingWidth = 3 give
            ' min(2.25, 3) = 2.25.
            Select Case udtStyle.HemShape 'Set broad end of facing according to style
                Case 6 'Round
                    dFacingWidth = 3
                Case Else
                    If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
                        dFacingWidth = gdFShLth / 2 - 0.25
                    Else
                        dFacingWidth = udtSetting.FacingWidth
                    End If
            End Select

            'Facing pieces
            Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt) 'FacingWidth, Facingtop
            AddLineBP(NeckPt, FacingTopPt)
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y
            AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            AddLineBP(FacingMidPt, FacingBotPt)


            'draw lining Front
            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)
            ' The same facing edges are added again on layer 177, so the lining holds its own copy
            ' of the seam it shares with the facing. AddSeams and SeparatePieces are each given a
            ' layer number, so each piece needs its full outline on its own layer.
            AddLineBP(FacingTopPt, FacingMidPt)
            AddLineBP(FacingMidPt, FacingBotPt)
            AddLineBP(FacingTopPt, ShoulderPt)

            'draw lining Front Armhole
            Call DrawLiningFrontArmhole(NeckPt, ShoulderPt, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            ' TrueSideDartEnd runs before the legs are drawn, so both DrawDartLeg calls use the
            ' SideDartPt and leg ends it leaves.
            Call TrueSideDartEnd(SideDartCenter, SideDartPt, SideTop, SideBottom)
            Call DrawDartLeg(SideDartPt, SideTop) 'SideDartCenter, Side Top
            Call DrawDartLeg(SideDartPt, SideBottom) 'SideDartCenter, Side Bottom 
            ' JacketLiningBack later passes gdFSideseamLength to CalcBackArmDepth, so the front
            ' sideseam must be drawn and measured before the back routine starts.
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist) 'draw front side seam top and bottom portions and set sideseam length
            ' Torso darts are optional here: with NumFTorsoDarts = 0, the waistline and dart
            ' routine is skipped entirely.
            If udtStyle.NumFTorsoDarts > 0 Then
                Call SheathFrontLiningWaistDarts() 'waistline and darts
            End If
            Call DrawLiningFrontSkirt(FacingBotPt, FSideWaist, FHip)
            ' Allowances are added only for a positive SeamAll. With SeamAll = 0 the pieces keep
            ' bare cutting lines, and HemAllowance is 0 as well.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(129, colFacingFront, True)
                Call AddSeams(177, colFacingSideFront, True)
            End If

            ' Add text to front pattern pieces 
            dpP0.X = -2 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, 129)
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Lining Front"
            Call DrawText(dpP0, 177)

            'Separate (and create plots) for 2-piece Front
            dpP0.X = -3 : dpP0.Y = 0
            Call SeparatePieces(177, dpP0) 'Separate and Create - Lining Sheath Front

            'Go to Back
            Call JacketLiningBack()

        Catch ex As Exception
            ' GetCurrentMethod inside the handler names the method that owns the Catch, so
            ' failures raised in JacketLiningBack are reported under this front routine's name.
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shoulder-princess front. The front is split along a seam from the shoulder through
    ''' FUDartPoint to the waist, and the side panel's armhole and shoulder points are turned about
    ''' FUDartPoint by the side dart angle, which closes that dart. The routine then draws the back
    ''' through JacketLiningBack. It has no Try, so exceptions pass to its caller.
    ''' </summary>
    Friend Sub JacketLiningShoulderPrincessFront() 'drawn from JacketShoulderSeamPrincessFront()
        'Note change in measuring function for eased shoulders from CfMid to ShldPt
        giComponentFlag = 2
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        Call BustCupAdjustment(BustAdj)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        ' FWDart is half of the hip-to-waist excess after 0.75 of ease. Example: FHip = 10 and
        ' FWaist = 7 give (10 - 0.75 - 7) / 2 = 1.125, so the waist dart legs sit 0.5625 either
        ' side of FUDartPoint.X.
        FWDart = (FHip - 0.75 - FWaist) / 2
        Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
        SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
        FArmDepth.Y += BustAdj * 2

        Depth = udtMeas.Cf / 3 * 2
        WaistRightDart.X = FUDartPoint.X + FWDart / 2
        WaistRightDart.Y = 0
        WaistLeftDart.X = FUDartPoint.X - FWDart / 2
        WaistLeftDart.Y = 0
        ' For WaistFit 2, FSideWaist.X is copied before FArmDepth is turned below, so it takes the
        ' unturned armhole-depth X.
        If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X

        Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj) 'draws necklines from ShortFrontNecklines (actual bust pt adjustment passed through)

        'draw Facing Front outline
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y
        If udtSetting.ShoulderLength > 0 Then
            ShoulderPt.Y = gdpFShldPt.Y + 0.25 'Adjust for eased shoulders
        End If
        Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

        'Calc Underarm Points
        UarmMid.X = ShoulderPt.X + 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
        LArmMid.X = FArmDepth.X + 0.25
        LArmMid.Y = FArmDepth.Y

        'Draw front pattern Necklines and Princess Dart
        LegLength = LINELENGTH(NeckPt, ShoulderPt)
        ' The shoulder dart point sits half the shoulder length plus ShoulderDartPos from the
        ' neck. Example: a shoulder of 5 and a setting of 0.25 put ShoulderRight 2.75 from NeckPt.
        LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
        Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight) 'Shoulder dart
        ' Each side-panel point is passed to LinePt with its own distance from FUDartPoint and the
        ' shared SideDartAngle, so all of them move by one angle about the same pivot.
        ' ArmscyeTop's result lands in ArmscyeBottom. LArmMid is turned before FArmDepth because
        ' LArmMid was built from the unturned FArmDepth.
        LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
        LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
        LegLength = LINELENGTH(FUDartPoint, LArmMid)
        LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
        LegLength = LINELENGTH(FUDartPoint, FArmDepth)
        LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

        ' ArmscyeTop now takes the turned position as well, so both armhole branches below use the
        ' closed-dart junction.
        ArmscyeTop.X = ArmscyeBottom.X
        ArmscyeTop.Y = ArmscyeBottom.Y

        LegLength = LINELENGTH(FUDartPoint, UarmMid)
        LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
        LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
        LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
        LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
        ' ShoulderRight's turned copy becomes ShoulderLeft, the matching dart leg on the side
        ' panel. ShoulderRight itself stays on the centre panel as the end of its shoulder line.
        LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

        'Draw Upper Panel
        AddLineBP(NeckPt, ShoulderRight)
        AddLineBP(ShoulderRight, FUDartPoint)
        AddLineBP(FUDartPoint, WaistRightDart)
        ' The waist notch is a 0.25 tick outward from the right dart leg at y = 0.
        dpP1.X = WaistRightDart.X + 0.25
        dpP1.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP1)

        'Upper Dart Marks
        Call Locate(FUDartPoint, ShoulderRight, 2, P0)
        Call Locate(FUDartPoint, WaistRightDart, 2, P1)
        Call FilledRectangleMarking(P0)
        Call FilledRectangleMarking(P1)

        gActiveCAD.SetLayer(-1, 177)
        gActiveCAD.SetColor(-1, colFacingSideFront)
        AddLineBP(ShoulderLeft, ShoulderPt)
        ' ArmholeType 3 draws the whole armhole in one call using FChest. Every other type draws
        ' the upper and lower curves separately, meeting at the turned ArmscyeTop/ArmscyeBottom
        ' point.
        Select Case udtStyle.ArmholeType
            Case 3 'Flat
                DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            Case Else 'Sleeveless, Drape, Standard
                Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
        End Select

        'Lower Dart Marks
        Call Locate(FUDartPoint, ShoulderLeft, 2, P0)
        Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
        ' P2 lies 1.75 along the lower leg and is passed as the middle point of the arc from P0 to
        ' P1, giving the curved side-panel dart leg.
        Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
        Call FilledRectangleMarking(P0)
        Call FilledRectangleMarking(P1)

        'Draw Lower Panel
        AddLineBP(ShoulderLeft, P0) 'Center Princess seam
        AddLineBP(WaistLeftDart, P1)
        dpP1.X = WaistLeftDart.X - 0.25
        dpP1.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP1)
        AddArcBP(P0, P2, P1) ' Dart leg

        Call FilledRectangleMarking(P0)
        Call FilledRectangleMarking(P1)

        'Draw sideseam
        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
            AddLineBP(FArmDepth, FSideWaist)
        ElseIf udtStyle.WaistFit = 2 Then
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y
        End If

        'draw grainline marker 
        dpP0.X = FArmDepth.X + 3 : dpP0.Y = FArmDepth.Y 'FArmDepth, Front Normal Waist
        dpP1.X = FArmDepth.X + 3 : dpP1.Y = FrontFinLength + 3 'Front Fin Length
        Call DrawGrainline(dpP0, dpP1)

        'DrawSkirt
        Call SheathFrontLiningWaistDarts()
        DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
            AddSeams(177, colFacingSideFront, True)
        End If
        'Add Text
        dpP0.X = ShoulderRight.X + 2
        dpP0.Y = FArmDepth.Y - 1
        gsPieceName = "Lining Front"
        Call DrawStyleText(dpP0, 129)
        dpP0.X = FArmDepth.X + 4
        dpP0.Y = FArmDepth.Y - 1
        gsPieceName = "Lining Side Front"
        Call DrawText(dpP0, 177)

        ' The separation offset depends on the sweep: -4 for values 1 and 3, and -(5 + HemFlare)
        ' when flared. Example: HemFlare = 2 gives -7. For other values dpP0 still holds the
        ' lining label position set just above.
        Select Case udtStyle.HemlineSweep ' separate pieces
            Case 1, 3
                dpP0.X = -4
                dpP0.Y = 0
            Case 2 'Flared
                dpP0.X = -(5 + udtSetting.HemFlare)
                dpP0.Y = 0
        End Select
        SeparatePieces(177, dpP0)


        'Go to Back
        JacketLiningBack()
    End Sub

    ''' <summary>
    ''' Draws the back facing and back lining for the jacket styles. It reads gdFShLth and
    ''' gdFSideseamLength left by the front routine, so the shoulder ease and sideseam length match
    ''' the front only when a front routine has run first.
    ''' </summary>
    Friend Sub JacketLiningBack() 'drawn from JacketFront()
        giBBodySide = 0
        giComponentFlag = 2
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2
        ' Back points are measured from the centre back at x = -gdBodyWidth: the armhole depth
        ' lies BChest in from it and the waist BHip - 0.75 in. Example: gdBodyWidth = 20 and
        ' BChest = 9 give BArmDepth.X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        ' The front sideseam length is handed to CalcBackArmDepth so the back armhole depth is set
        ' from it.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        ' Both branches reassign BSideWaist after the call, so the waist point never depends on
        ' what CalcBackArmDepth did with it. WaistFit 2 puts it straight below the armhole depth.
        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0
        End If
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'draw lining back
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        CalcBackShoulderDarts()

        'draw Turnback for necks
        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)
        ' FDarts 8, 9, 12 and 13 take exactly half the front shoulder, without the 0.25 reduction.
        ' Other values take the smaller of FacingWidth and half the shoulder minus 0.25.
        Select Case udtStyle.FDarts
            Case 8, 9, 12, 13
                dFacingWidth = gdFShLth / 2
            Case Else
                If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
                    dFacingWidth = gdFShLth / 2 - 0.25
                Else
                    dFacingWidth = udtSetting.FacingWidth
                End If
        End Select
        Locate(BNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        AddLineBP(BNeckPt, FacingTopPt)
        ' Necklines 10 and 11 ignore BNeckDepth when placing the facing end on the centre back.
        ' Example: Cb = 16 and FacingWidth = 3 give 13 for those styles, and 12 for the others
        ' when BNeckDepth = 1.
        Select Case udtStyle.BNeckline 'Facingbottom/ Mid arc
            Case 10, 11
                FacingBotPt.X = -gdBodyWidth
                FacingBotPt.Y = udtMeas.Cb - udtSetting.FacingWidth
            Case Else
                FacingBotPt.X = -gdBodyWidth
                FacingBotPt.Y = udtMeas.Cb - udtSetting.FacingWidth - udtSetting.BNeckDepth
        End Select
        ' FacingMidPt sits 0.25 off the centre back at the same height and shapes the arc from the
        ' shoulder to the centre back. The same arc is added on both back layers.
        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        'Draw Back facing
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        ' The back shoulder is measured through FacingTopPt. When it is longer than the front
        ' shoulder, the excess is marked as ease starting at FacingTopPt. Example: 5.3 against
        ' gdFShLth = 5 puts the second ease mark 0.3 from FacingTopPt toward the shoulder.
        LegLength = LINELENGTH(BNeckPt, FacingTopPt) + LINELENGTH(FacingTopPt, ShoulderPt)
        If LegLength > gdFShLth Then
            Call Locate(FacingTopPt, ShoulderPt, (LegLength - gdFShLth), dpP0)
            Call EaseCircleMarking(dpP0)
            Call EaseCircleMarking(FacingTopPt)
        End If
        AddLineBP(FacingTopPt, ShoulderPt)
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        'Sideseam
        Select Case udtStyle.WaistFit
            Case 2 'Semi-fitted
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BArmDepth.Y
            Case Else
                AddLineBP(BArmDepth, BSideWaist)
                ' For FDartShape 2, a point gdFLowerSideLength up from the waist along the
                ' sideseam is marked with a circle, together with the armhole depth.
                If udtStyle.FDartShape = 2 Then
                    Locate(BSideWaist, BArmDepth, gdFLowerSideLength, SideBottom) 'section from blouse back side armhole calcs for Sheath
                    FilledCircleMarking(BArmDepth)
                    FilledCircleMarking(SideBottom)
                End If
        End Select

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackLiningWaistDarts()
        End If

        'Draw lining back skirt
        DrawLiningBackSkirt(BSideWaist, BHip)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
            AddSeams(178, colFacingSideBack, True)
        End If

        'add texts
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = FacingBotPt.Y + 2
        gsPieceName = "Facing Back"
        Call DrawText(dpP0, 178)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Lining Back"
        Call DrawText(dpP0, 139)

        ' GetSeparatePiecesBackOffset fills dpP0 for layer 139. Layer 178 reuses that X with Y set
        ' to 3.
        Call GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(139, dpP0)
        'Separate and Create - Lining Side Back
        dpP0.Y = 3
        SeparatePieces(178, dpP0)
    End Sub

    ''' <summary>
    ''' Front facing and lining for dartless jackets. There is no side bust dart: the armhole depth
    ''' is placed on the line from chest to hip, the sideseam length is set here for the back, and
    ''' the routine ends by calling JacketLiningBack.
    ''' </summary>
    Friend Sub JacketLiningNoDartsFront()
        Try
            giComponentFlag = 2
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)
            Depth = udtMeas.Cf / 3 * 2

            Dim NvBustDiff As Double
            ' The bust difference lowers Depth. Example: Cf = 15 and Cb = 16 give Depth = 10,
            ' NvBustDiff = 10 + 1 - 8 = 3, and a final Depth of 10 - 3 + 0.375 = 7.375.
            NvBustDiff = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - NvBustDiff + 0.375

            'Calc Front Armdepth
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            ' WaistFit 2 keeps the waist straight below the armhole depth. Otherwise the waist
            ' sits at FHip less 0.75 from the centre.
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
            Else
                FSideWaist.X = -(FHip - 0.75)
            End If
            FArmDepth.Y += 0.5
            FSideWaist.Y = 0
            ' This sideseam length is the value JacketLiningBack later hands to CalcBackArmDepth.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            'drawing Necklines
            LiningNoDartNecklines(FrontFinLength, BackFinLength)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25 'Adjust for eased shoulders
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Calc Underarm Points
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y
            ' LArmMid sits 0.25 below ArmscyeTop here, rather than beside FArmDepth as in the
            ' darted styles.
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            'Calc Facing Facing Width
            Select Case udtStyle.HemShape 'Set broad end of facing according to style
                Case 6 'Round
                    dFacingWidth = 3
                Case Else
                    If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
                        dFacingWidth = gdFShLth / 2 - 0.25
                    Else
                        dFacingWidth = udtSetting.FacingWidth
                    End If
            End Select

            'Facing pieces
            Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt) 'FacingWidth, Facingtop
            AddLineBP(NeckPt, FacingTopPt)
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y
            AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            AddLineBP(FacingMidPt, FacingBotPt)

            'draw lining Front
            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)
            AddLineBP(FacingTopPt, FacingMidPt)
            AddLineBP(FacingMidPt, FacingBotPt)
            AddLineBP(FacingTopPt, ShoulderPt)

            'draw lining Front Armhole
            Call DrawLiningFrontArmhole(NeckPt, ShoulderPt, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            ' HemlineSweep 1 draws the sideseam here. Sweep 2 with WaistFit 2 moves FSideWaist
            ' onto FArmDepth. Any other sweep draws no separate sideseam in this routine.
            Select Case udtStyle.HemlineSweep
                Case 1 'Ruffles
                    AddLineBP(FArmDepth, FSideWaist)
                Case 2 'Flared
                    If udtStyle.WaistFit = 2 Then
                        FSideWaist.X = FArmDepth.X
                        FSideWaist.Y = FArmDepth.Y
                    End If
            End Select
            If udtStyle.NumFTorsoDarts > 0 Then
                ' This dartless routine calls SheathFrontWaistDarts, not the lining variant used
                ' by JacketLiningFront.
                Call SheathFrontWaistDarts() 'waistline and darts
            End If
            Call DrawLiningFrontSkirt(FacingBotPt, FSideWaist, FHip)
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(129, colFacingFront, True)
                Call AddSeams(177, colFacingSideFront, True)
            End If

            ' Add text to front pattern pieces 
            dpP0.X = -2 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, 129)
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Lining Front"
            Call DrawText(dpP0, 177)

            'Separate (and create plots) for 2-piece Front
            dpP0.X = -3 : dpP0.Y = 0
            Call SeparatePieces(177, dpP0) 'Separate and Create - Lining Sheath Front

            'Go to Back
            Call JacketLiningBack()

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Front facing and lining for a gathered or flared hem. The sideseam is swung out about
    ''' FUDartPoint by an angle derived from HemFlare, and the hem is curved from the centre
    ''' extension to that seam. The routine ends by drawing the back with JacketLiningGathersBack
    ''' inside the same Try.
    ''' </summary>
    Friend Sub JacketLiningGathersFront()
        Try
            giComponentFlag = 2
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            Depth = udtMeas.Cf / 3 * 2
            FArmDepth.Y += BustAdj * 2
            HemAllowance = udtSetting.SeamAll

            'drawing Necklines
            Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj) 'draws necklines from ShortFrontNecklines (actual bust pt adjustment passed through)

            '"Correct" ShoulderPt
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25 'Adjust for eased shoulders
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Calc Underarm Points
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            'Calc Facing Facing Width
            If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
                dFacingWidth = gdFShLth / 2 - 0.25
            Else
                dFacingWidth = udtSetting.FacingWidth
            End If

            'Facing pieces
            Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt) 'FacingWidth, Facingtop
            AddLineBP(NeckPt, FacingTopPt)
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y
            AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            AddLineBP(FacingMidPt, FacingBotPt)

            'draw facing hemline at FinLength
            dpP0.X = 0 : dpP0.Y = FacingBotPt.Y 'FinLength
            Call DrawHemline(FacingBotPt, dpP0) 'curve of hem from Facing front example
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0 : dpP0.Y = FrontFinLength - HemAllowance
                dpP1.X = FacingBotPt.X - udtSetting.SeamAll : dpP1.Y = FacingBotPt.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = FacingBotPt.X - udtSetting.SeamAll : dpP0.Y = FrontFinLength
                dpP1.X = FacingBotPt.X - udtSetting.SeamAll : dpP1.Y = FacingBotPt.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
            End If
            'draw lining Front
            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)
            AddLineBP(FacingTopPt, ShoulderPt)
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y
            AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            AddLineBP(FacingMidPt, FacingBotPt)
            'draw lining Front Armhole
            Call DrawLiningFrontArmhole(NeckPt, ShoulderPt, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            'Dart angle for flare
            dpP0.X = 0 : dpP0.Y = 0
            dpP1.X = 0 : dpP1.Y = udtMeas.Cf
            ' INCHtoRAD is given a vertical reference of length Cf and a length of HemFlare × 1.3,
            ' and returns the flare angle. Example: HemFlare = 2 passes 2.6.
            dAngle = INCHtoRAD(dpP0, dpP1, (udtSetting.HemFlare * 1.3))

            'Calc sideseam length
            dpP1.X = FArmDepth.X : dpP1.Y = 0
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
            gdFSideseamLength = LINELENGTH(FArmDepth, P0)

            'Find Sideseam Hem offset 
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)
            Locate(FArmDepth, FSideWaist, gdFSideseamLength - FrontFinLength, FSideHem)
            AddLineBP(FArmDepth, FSideHem)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            'Draw Center Side Hemline'
            dpP0.X = FacingBotPt.X : dpP0.Y = FrontFinLength - udtSetting.CfExtension
            dpP1.X = FacingBotPt.X - 0.25 : dpP1.Y = FrontFinLength - udtSetting.CfExtension
            Call DrawHemlineCurve(dpP0, dpP1, FSideHem) '(CP0, CP1, ArcNextPt)

            'Draw Hemline Facing Front 
            If udtSetting.SeamAll > 0 Then 'Allowance
                ' With allowance, FArmDepth and FSideHem are overwritten by points SeamAll off the
                ' seam, via LinePt with ±gdRAngle. From here on, including the label placement
                ' below, they hold the shifted points.
                Call Locate(FArmDepth, FSideHem, udtSetting.SeamAll, P0)
                Call Locate(FSideHem, FArmDepth, udtSetting.SeamAll, P1)
                Call LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, FArmDepth)
                Call LinePt(FSideHem, P1, udtSetting.SeamAll, gdRAngle, FSideHem)
                ' Passing -HemAllowance to Locate puts P0 beyond FSideHem on the seam line, as the
                ' end of the hem allowance curve.
                Call Locate(FSideHem, FArmDepth, -HemAllowance, P0)
                Call DrawHemlineSeam(FSideHem, P0)
                dpP0.X = FacingBotPt.X + udtSetting.SeamAll : dpP0.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
                dpP1.X = FacingBotPt.X - 0.25 : dpP1.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
                Call DrawHemlineSeamCurve(dpP0, dpP1, P0)
                dpP0.X = FacingBotPt.X + udtSetting.SeamAll : dpP0.Y = FrontFinLength - udtSetting.CfExtension
                dpP1.X = FacingBotPt.X + udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
                Call DrawHemlineSeam(dpP0, dpP1)
                Call AddSeams(129, colFacingFront, True) 'AddSeams from one side
                Call AddSeams(177, colFacingSideFront, True) 'AddSeams from side +/-
            End If

            ' Add text to front pattern pieces 
            dpP0.X = FacingMidPt.X : dpP0.Y = Depth
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, 129)
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = Depth
            gsPieceName = "Lining Front"
            Call DrawText(dpP0, 177)

            'Separate (and create plots) for 2-piece Front
            dpP0.X = -3 : dpP0.Y = 0
            Call SeparatePieces(177, dpP0) 'Separate and Create - Lining Sheath Front

            JacketLiningGathersBack()
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    Friend Sub JacketLiningGathersBack()
        giComponentFlag = 2
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Depth = udtMeas.Cf / 3 * 2
        'calculate back armdepth
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        HemAllowance = udtSetting.SeamAll

        'Find Hemline offset
        dAngle = INCHtoRAD(BArmDepth, BSideWaist, 4)
        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        LinePt(BArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)
        Call Locate(BArmDepth, BSideWaist, 1.5, BArmDepth) 'Seam allowance 'BArmDepth,
        Call Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideHem) 'BArmDepth, BSideWaist, gdFSideseamLength

        'Dart angle for flare
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtMeas.Cf
        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        'draw Turnback for necks
        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)
        ' The back facing is sized from the front shoulder length left in gdFShLth, not from the
        ' back shoulder.
        If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
            dFacingWidth = gdFShLth / 2 - 0.25
        Else
            dFacingWidth = udtSetting.FacingWidth
        End If
        Locate(BNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        AddLineBP(BNeckPt, FacingTopPt)

        FacingBotPt.X = -gdBodyWidth
        FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth

        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        'Draw Back facing
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        LegLength = LINELENGTH(BNeckPt, FacingTopPt) + LINELENGTH(FacingTopPt, ShoulderPt)
        If LegLength > gdFShLth Then
            Call Locate(FacingTopPt, ShoulderPt, (LegLength - gdFShLth), dpP0)
            Call EaseCircleMarking(dpP0)
            Call EaseCircleMarking(FacingTopPt)
        End If
        AddLineBP(FacingTopPt, ShoulderPt)
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        'Sideseam
        AddLineBP(BArmDepth, BSideHem)
        ' The back hem uses FrontFinLength with CbExtension. gdBHemline stores the arc length plus
        ' the extension for later use.
        dpP0.X = -gdBodyWidth : dpP0.Y = FrontFinLength - udtSetting.CbExtension
        dpP1.X = -gdBodyWidth + 0.25 : dpP1.Y = FrontFinLength - udtSetting.CbExtension
        Call DrawHemlineCurve(dpP0, dpP1, BSideHem) '(CP0, CP1, ArcNextPt)
        gdBHemline = LENGTHOFARC(dpP0, dpP1, BSideHem) + gdBHemlineExt

        'draw Hemline BelowArm facing
        If udtSetting.SeamAll > 0 Then 'Allowance
            Call Locate(BArmDepth, BSideHem, udtSetting.SeamAll, P0)
            Call Locate(BSideHem, BArmDepth, udtSetting.SeamAll, P1)
            ' The offset directions here use gdRAngle and -gdRAngle, the reverse of the front
            ' routine, because the back seam faces the other way.
            Call LinePt(BArmDepth, P0, udtSetting.SeamAll, gdRAngle, BArmDepth)
            Call LinePt(BSideHem, P1, udtSetting.SeamAll, -gdRAngle, BSideHem)
            Call Locate(BSideHem, BArmDepth, -HemAllowance, P0)
            Call DrawHemlineSeam(BSideHem, P0)
            dpP0.X = -gdBodyWidth : dpP0.Y = FrontFinLength - HemAllowance - udtSetting.CbExtension
            dpP1.X = -gdBodyWidth + 0.25 : dpP1.Y = FrontFinLength - HemAllowance - udtSetting.CbExtension
            Call DrawHemlineSeamCurve(dpP0, dpP1, P0)
        End If

        'DrawHemAllowances
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(139, colFacingBack, True)
            Call AddSeams(178, colFacingSideBack, True)
        End If

        'add texts for back
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = FacingBotPt.Y + 2
        gsPieceName = "Facing Back"
        Call DrawText(dpP0, 178)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth
        gsPieceName = "Lining Back"
        Call DrawText(dpP0, 139)

        Call GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(139, dpP0)
        'Separate and Create - Lining Side Back
        dpP0.Y = 3
        SeparatePieces(178, dpP0)
    End Sub


    ''' <summary>
    ''' Short capelet. Front and back are drawn in one routine with the hem at the armhole level,
    ''' since FrontFinLength = Depth. There is no sideseam and no separate back call.
    ''' </summary>
    Friend Sub CapeletLining()
        Try
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            ' Example: Cf = 15 gives Depth = 8.
            Depth = udtMeas.Cf / 3 * 2 - 2
            ' Example: ChestCir = 36 with ChestEase = 4 gives FChest = 10.5 and FShoulder = 10.5 +
            ' 2.625 = 13.125.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 0.5
            Dim FShoulder As Double : FShoulder = FChest + FChest / 4

            'CF/CB Extensions
            FrontFinLength = Depth
            FArmDepth.X = -FShoulder
            FArmDepth.Y = Depth
            HemAllowance = udtSetting.SeamAll

            'drawing Necklines
            LiningNoDartNecklines(FrontFinLength, FrontFinLength)

            'draw Facing Front outline
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            FArmDepth.X = -FShoulder
            FArmDepth.Y = Depth

            ' FacingWidth is used directly, without the shoulder-length cap of the jacket
            ' routines.
            dFacingWidth = udtSetting.FacingWidth 'Note: dFacingWidth calc same for front & back each other
            dpP1.X = -(FShoulder - 0.25)
            dpP1.Y = Depth + 1
            ' LocatePtArc gets the shoulder curve NeckPt–dpP1–FArmDepth, with dpP1 0.25 inside
            ' FShoulder and 1 above Depth. Its result becomes FacingTopPt. The lining edge below
            ' uses the same curve with 0.25 more.
            Call LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth, FacingTopPt)
            AddLineBP(NeckPt, FacingTopPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            AddLineBP(FacingTopPt, FacingBotPt)
            ' The centre hem sits at x = 0 and the same height as FacingBotPt, so the facing hem
            ' is a level line.
            FCenterHem.X = 0
            FCenterHem.Y = FrontFinLength 'FinLength
            DrawHemline(FCenterHem, FacingBotPt)

            'draw lining Front style line
            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)
            AddLineBP(FacingTopPt, FacingBotPt)

            'draw lining Front Armhole
            dpP1.X = -(FShoulder - 0.25)
            dpP1.Y = Depth + 1
            Call LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth + 0.25, P0)
            AddArcBP(FacingTopPt, P0, FArmDepth)
            ' FArmDepth and FacingBotPt are both at y = Depth, so the lining hem is level too.
            DrawHemline(FArmDepth, FacingBotPt)

            If udtSetting.SeamAll > 0 Then
                DrawLiningStraightFrontHemline(FacingBotPt, FArmDepth)
            End If
            'Draw Hemline Facing Front
            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
                AddSeams(177, colFacingSideFront, True)
            End If

            ' Add text to front pattern pieces 
            dpP0.X = -2 : dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, 129)
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Lining Front"
            Call DrawText(dpP0, 177)

            'Separate (and create plots) for 2-piece Front
            dpP0.X = -3 : dpP0.Y = 0
            Call SeparatePieces(177, dpP0) 'Separate and Create - Lining front

            '*** Back ***
            gActiveCAD.SetLayer(-1, 178)
            gActiveCAD.SetColor(-1, colFacingSideBack)
            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y
            ' The back side point is 0.5 less than FShoulder from the centre back. Example:
            ' gdBodyWidth = 20 and FShoulder = 13.125 give x = -7.375.
            BArmDepth.X = -(gdBodyWidth - (FShoulder - 0.5))
            BArmDepth.Y = Depth

            dpP1.X = -(gdBodyWidth - (FShoulder - 0.75))
            dpP1.Y = Depth + 1
            Call LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth, FacingTopPt)
            AddLineBP(NeckPt, FacingTopPt)
            FacingBotPt.X = -gdBodyWidth
            ' The back facing ends on the centre back at Cb less BNeckDepth and FacingWidth.
            FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
            FacingMidPt.X = FacingBotPt.X + 0.25
            FacingMidPt.Y = FacingBotPt.Y
            AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

            'Draw Back facing
            gActiveCAD.SetLayer(-1, 139)
            gActiveCAD.SetColor(-1, colFacingBack)

            dpP1.X = -(gdBodyWidth - (FShoulder - 0.75))
            dpP1.Y = Depth + 1
            Call LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth + 0.25, P0)
            AddArcBP(FacingTopPt, P0, BArmDepth)

            AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

            BCenterHem.X = -gdBodyWidth
            BCenterHem.Y = FrontFinLength
            DrawHemline(BArmDepth, BCenterHem)

            If udtSetting.SeamAll > 0 Then
                DrawStraightBackHemline(BArmDepth)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(139, colFacingBack, True)
                AddSeams(178, colFacingSideBack, True)
            End If

            'add texts for back
            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = FacingBotPt.Y + 1
            gsPieceName = "Facing Back"
            Call DrawText(dpP0, 178)
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = FrontFinLength + 3
            gsPieceName = "Lining Back"
            Call DrawText(dpP0, 139)

            ' Layer 139 is separated by the shared back offset, and layer 178 by the same X with Y
            ' = 3.
            Call GetSeparatePiecesBackOffset(dpP0)
            SeparatePieces(139, dpP0)
            'Separate and Create - Facing Back
            dpP0.Y = 3
            SeparatePieces(178, dpP0)
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Box jacket front. The side seam drops straight from the armhole depth to the hem, and the
    ''' hem shape is chosen from the centre extension, the HemShape text and UClosure. The routine
    ''' ends by calling BoxJacketLiningBack.
    ''' </summary>
    Friend Sub BoxJacketLiningFront()
        Try
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetExtensions(FExtension, BExtension)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            HemAllowance = udtSetting.SeamAll

            'CF/CB Extensions
            FrontFinLength = -udtSetting.FinLength
            Depth = udtMeas.Cf / 3 * 2
            Dim NvBustDiff As Double : NvBustDiff = Depth + 1 - udtMeas.Cb / 2
            ' 6/16 is the same 0.375 lift as in the dartless routine. Example: Cf = 15 and Cb = 16
            ' give 7.375.
            Depth = Depth - NvBustDiff + 6 / 16

            'Calc Front Armdepth
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FArmDepth.Y = FArmDepth.Y + 1 / 2

            'drawing Necklines
            LiningNoDartNecklines(FrontFinLength, FrontFinLength)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' With a positive ShoulderLength, the shoulder point is moved by Locate and then
            ' lifted by half that length. Example: 0.5 lifts it by 0.25.
            If udtSetting.ShoulderLength > 0 Then
                Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
                ShoulderPt.Y = ShoulderPt.Y + udtSetting.ShoulderLength / 2
            End If
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Calc Facing Facing Width
            If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
                dFacingWidth = gdFShLth / 2 - 0.25
            Else
                dFacingWidth = udtSetting.FacingWidth
            End If

            'Facing pieces
            Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt) 'FacingWidth, Facingtop
            AddLineBP(NeckPt, FacingTopPt)
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y 'dpMidFSDart.Y
            AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            AddLineBP(FacingMidPt, FacingBotPt)
            ' A centre extension or tummy adjustment gives an arc from the extended centre point.
            ' Otherwise "Rounded" draws a straight line, UClosure 11 draws the upleat lines, and
            ' anything else draws the plain hemline.
            If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                dpP0.X = 0 : dpP0.Y = FrontFinLength - udtSetting.CfExtension
                dpP1.X = -0.25 : dpP1.Y = FrontFinLength - udtSetting.CfExtension
                AddArcBP(dpP0, dpP1, FacingBotPt)
            Else
                Select Case udtStyleText.HemShape 'dpP0.X, dpP0.Y   
                    Case "Rounded"
                        dpP0.X = 0 : dpP0.Y = FrontFinLength
                        AddLineBP(dpP0, FacingBotPt) '(Sp1, Ep1)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 11
                                ' For UClosure 11 a line runs from the extension at the waist to a
                                ' point DartPtHorz from centre and FrontHemDepth past the hem, and
                                ' the side hem is joined to that point.
                                dpP0.X = FExtension : dpP0.Y = 0 'Start point for line beyond waistline
                                dpP1.X = -udtSetting.DartPtHorz : dpP1.Y = FrontFinLength - udtSetting.FrontHemDepth 'End Point for line - on waistline
                                AddLineBP(dpP0, dpP1) 'dpP0,dpP1 - straight line for upleat
                                FSideWaist.X = FArmDepth.X
                                FSideWaist.Y = FrontFinLength
                                AddLineBP(FSideWaist, dpP1) 'FSideWaist
                            Case Else
                                dpP0.X = 0 : dpP0.Y = FrontFinLength
                                DrawHemline(dpP0, FacingBotPt) '(Sp1, Ep1)
                        End Select
                End Select
            End If
            If udtSetting.SeamAll > 0 Then
                ' The facing allowance keys on the HemShape text, while the lining allowance below
                ' keys on the numeric HemShape 6.
                If udtStyleText.HemShape <> "Rounded" Then
                    dpP0.X = FacingBotPt.X - udtSetting.SeamAll : dpP0.Y = FrontFinLength - HemAllowance
                    dpP1.X = 0 : dpP1.Y = FrontFinLength - HemAllowance '(Sp1, Ep1)
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FacingBotPt.X - udtSetting.SeamAll : dpP0.Y = FrontFinLength
                    dpP1.X = FacingBotPt.X - udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            End If

            'draw lining Front
            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)
            AddLineBP(FacingTopPt, FacingMidPt)
            AddLineBP(FacingMidPt, FacingBotPt)
            AddLineBP(FacingTopPt, ShoulderPt)

            'draw lining Front Armhole
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            ' ArmscyeTop is passed in both armhole-point positions, so the upper and lower curves
            ' meet at one point.
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop, LArmMid)
            ' FSideWaist is reset to hem level straight below FArmDepth, replacing any value from
            ' the UClosure 11 branch, so the side seam is vertical.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FrontFinLength
            AddLineBP(FArmDepth, FSideWaist)
            'Hemline Front - sideseam
            If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                dpP0.X = 0 : dpP0.Y = FrontFinLength - udtSetting.CfExtension
                dpP1.X = -0.25 : dpP1.Y = FrontFinLength - udtSetting.CfExtension
                AddArcBP(dpP0, dpP1, FSideWaist)
            Else
                Select Case udtStyleText.HemShape 'dpP0.X, dpP0.Y   
                    Case "Rounded"
                        ' For rounded hems only the straight part from x = -3 to the side is drawn
                        ' on the lining.
                        dpP0.X = -3 : dpP0.Y = FrontFinLength
                        AddLineBP(dpP0, FSideWaist)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 11
                                dpP0.X = FExtension : dpP0.Y = 0 'Start point for line beyond waistline
                                dpP1.X = -udtSetting.DartPtHorz : dpP1.Y = FrontFinLength - udtSetting.FrontHemDepth 'End Point for line - on waistline
                                AddLineBP(dpP0, dpP1) 'dpP0,dpP1 - straight line for upleat
                                AddLineBP(FSideWaist, dpP1) 'FSideWaist
                            Case Else
                                DrawHemline(FacingBotPt, FSideWaist) '(Sp1, Ep1)
                        End Select
                End Select
            End If

            'DrawHemAllowances
            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemShape <> 6 Then
                    ' The lining allowance lines run between points SeamAll inside the facing edge
                    ' and the side seam, HemAllowance from the hem.
                    dpP0.X = FacingBotPt.X + udtSetting.SeamAll : dpP0.Y = FrontFinLength - HemAllowance
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance '(Sp1, Ep1)
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FSideWaist.X - udtSetting.SeamAll : dpP0.Y = FrontFinLength
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FacingBotPt.X + udtSetting.SeamAll : dpP0.Y = FrontFinLength
                    dpP1.X = FacingBotPt.X + udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            End If

            ' Add text to front pattern pieces 
            dpP0.X = FacingMidPt.X + 1 / 2 : dpP0.Y = Depth + 2
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, 129)
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y - 1 'FArmDepth + 4, FArmDepth - 1
            gsPieceName = "Lining Front"
            Call DrawText(dpP0, 177)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(129, colFacingFront, True) 'AddSeams from one side
                Call AddSeams(177, colFacingSideFront, True) 'AddSeams from side +/-
            End If

            dpP0.X = -3 : dpP0.Y = 0
            Call SeparatePieces(177, dpP0) 'Separate and Create - Lining Sheath Front
            'Go to Back
            BoxJacketLiningBack()
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Box jacket back with a vertical side seam at BArmDepth.X and a straight hem. It reads
    ''' gdFShLth and HemAllowance from BoxJacketLiningFront and does not assign them itself.
    ''' </summary>
    Friend Sub BoxJacketLiningBack()

        BackFinLength = -udtSetting.FinLength
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2
        Dim NvBustDiff As Double : NvBustDiff = Depth + 1 - udtMeas.Cb / 2
        ' The same bust-difference lowering as the front, so front and back armhole depths are
        ' built from the same Depth.
        Depth = Depth - NvBustDiff + 6 / 16

        'draw lining back
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'Calc Back Armdepth 
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BArmDepth.Y = BArmDepth.Y + 1 / 2
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        'draw Turnback for necks
        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)
        If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
            dFacingWidth = gdFShLth / 2 - 0.25
        Else
            dFacingWidth = udtSetting.FacingWidth
        End If

        Locate(BNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        AddLineBP(BNeckPt, FacingTopPt)
        FacingBotPt.X = -gdBodyWidth
        FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        'Draw Back facing
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        ' Unlike the other backs, this routine draws the shoulder line without comparing it to
        ' gdFShLth for ease marks.
        AddLineBP(FacingTopPt, ShoulderPt)
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        'Sideseam
        dpP1.X = BArmDepth.X
        dpP1.Y = BackFinLength
        AddLineBP(BArmDepth, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = BArmDepth.X
        dpP1.Y = BackFinLength
        DrawHemline(dpP0, dpP1) '(Sp1, Ep1)
        If udtStyle.BKickPleat Then
            DrawBackKickPleat(BackFinLength)
        End If

        'DrawHemAllowances
        If udtSetting.SeamAll > 0 Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength - HemAllowance
            ' The allowance corner sits SeamAll outside the side seam, away from the centre back.
            dpP1.X = BArmDepth.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BArmDepth.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength
            dpP1.X = BArmDepth.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            AddSeams(139, colFacingBack, True)
            AddSeams(178, colFacingSideBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 139)

        ' The back separates by -BHip, and layer 178 by the same X with Y = 3.
        dpP0.X = -BHip
        dpP0.Y = 0
        Call SeparatePieces(139, dpP0)
        'Separate and Create - back
        dpP0.Y = 3
        Call SeparatePieces(178, dpP0)
    End Sub

    ''' <summary>
    ''' Full-length cape. It follows the capelet construction, but with the hem at -FinLength,
    ''' flared side seams ending near a point 3 beyond FShoulder, curved hems, and an optional back
    ''' kick pleat.
    ''' </summary>
    Friend Sub CapeLining()
        Try
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            FrontFinLength = -udtSetting.FinLength
            Depth = udtMeas.Cf / 3 * 2 - 2
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 0.5
            Dim FShoulder As Double : FShoulder = FChest + FChest / 4
            ' FUDartPoint is fetched only to set the height where the facing edge turns straight
            ' down.
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            FArmDepth.X = -FShoulder
            FArmDepth.Y = Depth
            HemAllowance = udtSetting.SeamAll

            'drawing Necklines
            LiningNoDartNecklines(FrontFinLength, FrontFinLength)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            'draw Facing Front outline
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            'Draw Facing Front
            dFacingWidth = udtSetting.FacingWidth 'Note: dFacingWidth calc same for front & back each other
            dpP1.X = -(FShoulder - 0.25)
            dpP1.Y = Depth + 1
            Call LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth, FacingTopPt)
            AddLineBP(NeckPt, FacingTopPt)
            FacingMidPt.X = -dFacingWidth 'dFacingWidth 
            FacingMidPt.Y = FUDartPoint.Y
            AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            AddLineBP(FacingMidPt, FacingBotPt)
            FCenterHem.X = 0
            FCenterHem.Y = FrontFinLength 'FinLength
            DrawHemline(FCenterHem, FacingBotPt)
            'draw lining Front style line
            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)
            AddLineBP(FacingTopPt, FacingMidPt)
            AddLineBP(FacingMidPt, FacingBotPt)

            'draw lining Front Armhole
            dpP1.X = -(FShoulder - 0.25)
            dpP1.Y = Depth + 1
            Call LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth + 0.25, P0)
            AddArcBP(FacingTopPt, P0, FArmDepth)

            dpP1.X = -(FShoulder + 3)
            dpP1.Y = FrontFinLength
            ' FSideHem is found by Locate working from the hem-level point 3 beyond FShoulder
            ' toward FArmDepth with 0.5, so the side seam ends just inside that point.
            Call Locate(dpP1, FArmDepth, 0.5, FSideHem)
            AddLineBP(FArmDepth, FSideHem)

            dpP0.X = -(FShoulder - 4) : dpP0.Y = 4.5
            dpP1.X = -(FShoulder - 4) : dpP1.Y = -3 'makes a 7-inch vertical line
            DrawMarkings(dpP0, dpP1)

            ' The hem curve goes from FSideHem to the facing edge, with its control point 0.25
            ' outside the facing at hem level.
            dpP1.X = FacingBotPt.X - 0.25
            dpP1.Y = FrontFinLength
            DrawHemlineCurve(FSideHem, dpP1, FacingBotPt)

            'Draw Flared Hemline Facing Front
            If udtSetting.SeamAll > 0 Then
                DrawLiningFlaredFrontHemline(FacingBotPt, FArmDepth, FSideHem, FrontFinLength)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
                AddSeams(177, colFacingSideFront, True)
            End If

            ' Add text to front pattern pieces 
            dpP0.X = -2 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, 129)
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Lining Front"
            Call DrawText(dpP0, 177)

            'Separate (and create plots) for 2-piece Front
            dpP0.X = -3 : dpP0.Y = 0
            Call SeparatePieces(177, dpP0) 'Separate and Create - Lining front

            '*** Back ***
            gActiveCAD.SetLayer(-1, 178)
            gActiveCAD.SetColor(-1, colFacingSideBack)
            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y
            BArmDepth.X = -(gdBodyWidth - (FShoulder - 0.5))
            BArmDepth.Y = Depth

            dpP1.X = -(gdBodyWidth - (FShoulder - 0.75))
            dpP1.Y = Depth + 1
            Call LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth, FacingTopPt)
            AddLineBP(NeckPt, FacingTopPt)

            FacingBotPt.X = -gdBodyWidth
            FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
            FacingMidPt.X = FacingBotPt.X + 0.25
            FacingMidPt.Y = FacingBotPt.Y
            AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

            'Draw Back facing
            gActiveCAD.SetLayer(-1, 139)
            gActiveCAD.SetColor(-1, colFacingBack)
            dpP1.X = -(gdBodyWidth - (FShoulder - 0.75))
            dpP1.Y = Depth + 1
            Call LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth + 0.25, P0)
            AddArcBP(FacingTopPt, P0, BArmDepth)
            AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

            ' The back side hem uses the same construction measured from the centre back, with the
            ' hem curve controlled 3 in from the centre back.
            dpP1.X = -(gdBodyWidth - (FShoulder + 3))
            dpP1.Y = FrontFinLength
            Call Locate(dpP1, BArmDepth, 0.5, BSideHem)
            AddLineBP(BArmDepth, BSideHem)

            BCenterHem.X = -gdBodyWidth
            BCenterHem.Y = FrontFinLength
            dpP1.X = -(gdBodyWidth - 3)
            dpP1.Y = FrontFinLength
            DrawHemlineCurve(BSideHem, dpP1, BCenterHem)
            If udtStyle.BKickPleat Then
                DrawBackKickPleat(FrontFinLength)
            End If
            If udtSetting.SeamAll > 0 Then
                DrawFlaredBackHemline(BArmDepth, BSideHem, BCenterHem)
                AddSeams(139, colFacingBack, True)
                AddSeams(178, colFacingSideBack, True)
            End If

            'add texts for back
            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = FacingBotPt.Y + 1
            gsPieceName = "Facing Back"
            Call DrawText(dpP0, 178)
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Depth
            gsPieceName = "Lining Back"
            Call DrawText(dpP0, 139)

            Call GetSeparatePiecesBackOffset(dpP0)
            SeparatePieces(139, dpP0)
            'Separate and Create -Back
            dpP0.X = dpP0.X - 3
            dpP0.Y = 4
            SeparatePieces(178, dpP0)
            'Separate and Create - Facing Back
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Three-piece panel jacket front. The front piece ends at a vertical line from ArmscyeTop,
    ''' whose position is kept in ArmScyeVert and passed through the back routine to the side-panel
    ''' routine. The upper armhole length is left in gdFArmTop for the side panel.
    ''' </summary>
    Friend Sub PanelJacketLiningFront()
        Try
            '*** Front ***
            giComponentFlag = 2
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' Example: Cf = 15 and Cb = 16 give Depth = 15 - 5.33 - 1.75 ≈ 7.92.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1.75
            ' The larger of hip and chest (each with ease) sets the width, because the panels hang
            ' straight. Example: 40 + 2 against 38 + 4 is not greater, so the chest gives FChest =
            ' 10.5.
            If udtMeas.HipCir + udtSetting.HipEase > udtMeas.ChestCir + udtSetting.ChestEase Then
                FChest = (udtMeas.HipCir + udtSetting.HipEase) / 4
            Else
                FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            End If
            FArmDepth.X = -FChest

            FArmDepth.Y = Depth - udtSetting.Armdrop + BustAdj * 2
            FrontFinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll

            'drawing Necklines
            LiningNoDartNecklines(FrontFinLength, FrontFinLength)

            ' This routine moves the global gdpFShldPt itself, so every later reader of gdpFShldPt
            ' sees the adjusted shoulder.
            If udtSetting.ShoulderLength > 0 Then
                Locate(gdpFShldPt, gdpFNeckPt, -udtSetting.ShoulderLength, gdpFShldPt)
                gdpFShldPt.Y = gdpFShldPt.Y + udtSetting.ShoulderLength / 2
            End If
            gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)

            'draw Facing Front outline
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'Calc Underarm Points
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            'Calc Facing Facing Width
            If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
                dFacingWidth = gdFShLth / 2 - 0.25
            Else
                dFacingWidth = udtSetting.FacingWidth
            End If

            'Facing pieces
            Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt) 'FacingWidth, Facingtop
            AddLineBP(NeckPt, FacingTopPt)
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y 'dpMidFSDart.Y
            AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            AddLineBP(FacingMidPt, FacingBotPt)

            'draw facing hemline at FinLength
            dpP0.X = 0 : dpP0.Y = FrontFinLength
            Call DrawHemline(dpP0, FacingBotPt)
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0 : dpP0.Y = FrontFinLength - HemAllowance
                dpP1.X = FacingBotPt.X - udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = FacingBotPt.X - udtSetting.SeamAll : dpP0.Y = FrontFinLength
                dpP1.X = FacingBotPt.X - udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
            End If

            'draw lining Front
            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)
            AddLineBP(FacingTopPt, FacingMidPt)
            AddLineBP(FacingMidPt, FacingBotPt)
            AddLineBP(FacingTopPt, ShoulderPt)

            'draw lining Front Armhole
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop) 'ShoulderPt, UarmMid
            ' The upper armhole arc length is stored in gdFArmTop. PanelJacketLiningUnderArmPanel
            ' adds its lower arc to it.
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            Dim ArmScyeVert As Point2d
            ArmScyeVert.X = ArmscyeTop.X
            ArmScyeVert.Y = ArmscyeTop.Y
            FilledRectangleMarking(ArmscyeTop)
            ' The panel edge drops from ArmscyeTop in two arcs: one to a point 0.25 out at the
            ' waist, then one to a point 0.5 in from ArmscyeTop.X at the hem.
            dpP1.X = ArmScyeVert.X + 0.05
            dpP1.Y = ArmScyeVert.Y - 0.25
            dpP2.X = ArmScyeVert.X + 0.25
            dpP2.Y = 0
            AddArcBP(dpP2, dpP1, ArmscyeTop)
            dpP0.X = ArmscyeTop.X + 0.25
            dpP0.Y = 0
            dpP1.X = ArmscyeTop.X - 0.51
            dpP1.Y = FrontFinLength + 0.25
            dpP2.X = ArmscyeTop.X - 0.5
            dpP2.Y = FrontFinLength
            AddArcBP(dpP0, dpP1, dpP2)
            'Draw hemline to lower corner
            Select Case udtStyleText.HemShape
                Case "Rounded"
                    dpP0.X = -3 : dpP0.Y = FrontFinLength
                    dpP1.X = ArmScyeVert.X - 0.5 : dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                Case Else
                    'Draw 45 deg curve from lower corner with no seam allowance
                    dpP1.X = ArmScyeVert.X - 0.5 : dpP1.Y = FrontFinLength
                    DrawHemline(FacingBotPt, dpP1)
                    dpP0.X = FacingBotPt.X : dpP0.Y = FacingBotPt.Y
            End Select
            ' gdFHemline is the straight distance along the hem. Example: the vertical line at x =
            ' -8 with a rounded hem gives 8.5 - 3 = 5.5, and the side panel later adds half its
            ' own hem.
            gdFHemline = LINELENGTH(dpP0, dpP1)
            'Draw hemline to lower corner with Seam Allowance
            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemShape <> 6 Then

                    dpP0.X = ArmScyeVert.X - 0.5 - udtSetting.SeamAll : dpP0.Y = FrontFinLength
                    dpP1.X = ArmScyeVert.X - 0.5 - udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FacingBotPt.X + udtSetting.SeamAll : dpP0.Y = FrontFinLength - HemAllowance
                    dpP1.X = ArmScyeVert.X - 0.5 - udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FacingBotPt.X + udtSetting.SeamAll : dpP0.Y = FrontFinLength
                    dpP1.X = dpP0.X : dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
                ' Layer 129 gets allowances whenever SeamAll is positive, even when HemShape 6
                ' skipped the hem allowance lines.
                AddSeams(129, colFacingFront, True) 'AddSeams from one side
            End If


            If udtSetting.SeamAll > 0 Then
                AddSeams(177, colFacingSideFront, True)
            End If

            ' Add text to front pattern pieces 
            dpP0.X = -2 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, 129)
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Lining Front"
            Call DrawText(dpP0, 177)

            'Separate (and create plots) for 2-piece Front
            dpP0.X = -3 : dpP0.Y = 0
            Call SeparatePieces(177, dpP0) 'Separate and Create - Lining Sheath Front
            'Go to Back
            PanelJacketLiningBack(ArmScyeVert)
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back piece for the panel jacket. Its side edge is a vertical line from the back ArmscyeTop,
    ''' and the upper back armhole length goes to gdBArmTop. FArmPoint is only passed on to the side
    ''' panel with the back's own vertical point.
    ''' </summary>
    Friend Sub PanelJacketLiningBack(ByVal FArmPoint As Point2d)
        Dim ArmScyeVert As Point2d
        giComponentFlag = 2
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        HemAllowance = udtSetting.SeamAll

        Depth = udtMeas.Cf / 3 * 2
        ' Example: Cf = 15 and Cb = 16 give Depth = 10 and dBustDrop = 3, so the back armhole is
        ' lowered by 3 plus Armdrop.
        Dim dBustDrop As Double : dBustDrop = Depth + 1 - udtMeas.Cb / 2

        'calculate back armdepth
        If udtMeas.HipCir + udtSetting.HipEase > udtMeas.ChestCir + udtSetting.ChestEase Then
            BChest = (udtMeas.HipCir + udtSetting.HipEase) / 4
        Else
            BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        End If
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - dBustDrop - udtSetting.Armdrop
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'Calc Underarm Points
        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop - dBustDrop
        ArmscyeTop.X = UarmMid.X - 0.01
        ' ArmscyeTop is 40% of the way from the shoulder to Depth, then adjusted by BChestLevel,
        ' Armdrop and the bust drop. Example: shoulder y = 16 and Depth = 10 give 13.6 before
        ' those adjustments.
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.4 + udtSetting.BChestLevel - udtSetting.Armdrop - dBustDrop
        ArmScyeVert.X = ArmscyeTop.X
        ArmScyeVert.Y = ArmscyeTop.Y


        'draw Turnback for necks
        CalcBackShoulderDarts()
        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)
        If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
            dFacingWidth = gdFShLth / 2 - 0.25
        Else
            dFacingWidth = udtSetting.FacingWidth
        End If

        Locate(BNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        AddLineBP(BNeckPt, FacingTopPt)

        FacingBotPt.X = -gdBodyWidth
        FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth

        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        'Draw Back facing
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        ' Same ease rule as the other backs: any back shoulder length beyond gdFShLth is marked
        ' between FacingTopPt and a point that far along.
        LegLength = LINELENGTH(BNeckPt, FacingTopPt) + LINELENGTH(FacingTopPt, ShoulderPt)
        If LegLength > gdFShLth Then
            Locate(FacingTopPt, ShoulderPt, (LegLength - gdFShLth), dpP0)
            EaseCircleMarking(dpP0)
            EaseCircleMarking(FacingTopPt)
        End If
        AddLineBP(FacingTopPt, ShoulderPt)
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        FilledCircleMarking(ArmScyeVert)
        ' The back edge turns at the waist into a corner 1.25 toward the centre back, then arcs
        ' back out to the vertical line at the hem.
        dpP1.X = ArmScyeVert.X - 1.25
        dpP1.Y = 1 / 4
        dpP2.X = ArmScyeVert.X - 1.25
        dpP2.Y = 0
        AddArcBP(ArmScyeVert, dpP1, dpP2) 'draw right angle corner 
        dpP0.X = ArmScyeVert.X - 1.25 : dpP0.Y = 0
        dpP1.X = ArmScyeVert.X
        dpP1.Y = FrontFinLength + 1 / 4
        dpP2.X = ArmScyeVert.X
        dpP2.Y = FrontFinLength
        AddArcBP(dpP2, dpP1, dpP0)
        dpP0.X = -gdBodyWidth : dpP0.Y = FrontFinLength
        dpP1.X = ArmScyeVert.X
        dpP1.Y = FrontFinLength
        DrawHemline(dpP0, dpP1)
        ' gdBHemline is the straight hem from the centre back to the vertical line. The side panel
        ' adds half its hem to it.
        gdBHemline = LINELENGTH(dpP0, dpP1)
        'Draw Hemline with Allowance
        If udtSetting.SeamAll > 0 Then
            dpP0.X = ArmScyeVert.X + udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = ArmScyeVert.X + udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = -gdBodyWidth : dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = ArmScyeVert.X + udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            AddSeams(139, colFacingBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(178, colFacingSideBack, True)
        End If
        If udtStyle.BKickPleat Then
            DrawBackKickPleat(FrontFinLength)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 139)

        ' The separation offset is ChestEase left of the vertical line.
        dpP0.X = ArmScyeVert.X - udtSetting.ChestEase
        dpP0.Y = 0
        Call SeparatePieces(139, dpP0)

        'Go to side underarm panel
        PanelJacketLiningUnderArmPanel(FArmPoint, ArmScyeVert)

    End Sub

    ''' <summary>
    ''' Side panel between the front and back panel pieces, drawn on layer 103 from the front corner
    ''' FArmPoint and the back corner BArmPoint. It completes gdFArmLength and gdBArmLength and adds
    ''' half its hem to each hem total. It reads FArmDepth, BArmDepth, HemAllowance, gdFArmTop and
    ''' gdBArmTop as left by the two earlier routines.
    ''' </summary>
    Friend Sub PanelJacketLiningUnderArmPanel(ByVal FArmPoint As Point2d, ByVal BArmPoint As Point2d)
        giComponentFlag = 2
        '*** FRONT ***

        FrontFinLength = -udtSetting.FinLength

        If udtMeas.HipCir + udtSetting.HipEase > udtMeas.ChestCir + udtSetting.ChestEase Then
            FChest = (udtMeas.HipCir + udtSetting.HipEase) / 4
        Else
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        End If
        gActiveCAD.SetLayer(-1, 103)
        gActiveCAD.SetColor(-1, colUSSFront)

        dpP1.X = FArmPoint.X - 0.05
        dpP1.Y = FArmPoint.Y - 0.25
        ' The lower front armhole arc runs from the front corner to FArmDepth. Its length plus
        ' gdFArmTop gives the full front armhole length.
        AddArcBP(FArmPoint, dpP1, FArmDepth) 'draw right angle corner 
        gdFArmBot = LENGTHOFARC(FArmPoint, dpP1, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot

        FilledRectangleMarking(FArmPoint)
        dpP1.X = FArmPoint.X - 0.25
        dpP1.Y = 0
        AddLineBP(FArmPoint, dpP1)

        ' This edge mirrors the front panel's: 0.25 out at the waist, then an arc to 0.5 past the
        ' corner's X at the hem.
        dpP0.X = FArmPoint.X - 0.25 : dpP0.Y = 0
        dpP1.X = FArmPoint.X + 0.51
        dpP1.Y = FrontFinLength + 0.25
        dpP2.X = FArmPoint.X + 0.5
        dpP2.Y = FrontFinLength
        AddArcBP(dpP2, dpP1, dpP0)

        ' The back points are shifted so BArmDepth lands on FArmDepth's X. Example: FArmDepth.X =
        ' -10.5 and BArmDepth.X = -9.5 give dBDiff = -1, which moves both back points 1 left.
        Dim dBDiff As Double : dBDiff = FArmDepth.X - BArmDepth.X
        BArmDepth.X = BArmDepth.X + dBDiff
        BArmPoint.X = BArmPoint.X + dBDiff

        dpP1.X = FArmDepth.X - 0.25
        dpP1.Y = FArmDepth.Y
        AddArcBP(BArmPoint, dpP1, FArmDepth)
        ' The lower back armhole also ends at FArmDepth, so both armholes meet at the panel's top.
        gdBArmBot = LENGTHOFARC(BArmPoint, dpP1, FArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        FilledCircleMarking(BArmPoint)
        dpP1.X = BArmPoint.X - 0.76
        dpP1.Y = 1 / 4
        ' BArmDepth is reused here as the waist corner 0.75 left of the back point.
        BArmDepth.X = BArmPoint.X - 3 / 4
        BArmDepth.Y = 0
        AddArcBP(BArmPoint, dpP1, BArmDepth)
        FilledCircleMarking(BArmPoint)

        dpP0.X = BArmPoint.X - 0.75 : dpP0.Y = 0
        dpP1.X = BArmPoint.X - 1
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        'Draw hemline to lower corner
        dpP0.X = FArmPoint.X + 0.5 : dpP0.Y = FrontFinLength
        ' The panel hem spans from 0.5 past the front corner to 1 past the back corner, and its
        ' length is kept in LegLength for the hem totals.
        dpP1.X = BArmPoint.X - 1
        dpP1.Y = FrontFinLength
        DrawHemline(dpP0, dpP1)
        LegLength = LINELENGTH(dpP0, dpP1)


        'Draw grainline'

        dpP1.X = FArmDepth.X
        dpP1.Y = FArmDepth.Y - 0.25
        Call DrawNotch(FArmDepth, dpP1)

        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y - 1
        dpP1.X = FArmDepth.X
        dpP1.Y = FrontFinLength + 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            dpP0.X = FArmPoint.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = FArmPoint.X + 0.5 + udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BArmPoint.X - 1 - udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = BArmPoint.X - 1 - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = FArmPoint.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = BArmPoint.X - 1 - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            AddSeams(103, colUSSFront, True)
        End If

        ' The panel hem is split evenly between the front and back hem totals. Example: a 6-unit
        ' panel hem adds 3 to each.
        gdFHemline = gdFHemline + LegLength / 2
        gdBHemline = gdBHemline + LegLength / 2

        dpP0.X = BArmPoint.X + 1
        dpP0.Y = FArmDepth.Y - 2
        gsPieceName = "Side Panel"
        Call DrawText(dpP0, 103)

        ' Example: ChestEase = 4 gives a separation offset of -10.
        dpP0.X = -(8 + udtSetting.ChestEase / 2) : dpP0.Y = 0
        Call SeparatePieces(103, dpP0)

    End Sub

    ''' <summary>
    ''' Front for the princess and panel styles. A vertical style line through MidFStyleline cuts
    ''' the side bust dart, the part of the dart inside the line is kept on the front, and the
    ''' crossing points and offsets are saved for LiningUnderarmPanel. The routine then calls
    ''' LiningPanelStyleBack, which in turn draws the side panel, all inside this Try.
    ''' </summary>
    Friend Sub LiningPanelStyleFront()
        Try
            'For princess, raglan and modified princess styles
            '*** FRONT ***
            giComponentFlag = 2
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2
            ' Example: FHip = 10 and FWaist = 7 give FWDart = 1.125, so the waist dart leg sits
            ' 0.5625 right of the style line.
            FWDart = (FHip - 3 / 4 - FWaist) / 2
            ' FSideHip is used later only for the side panel's separation offset.
            FSideHip.X = -FHip
            FSideHip.Y = FrontFinLength
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y += BustAdj * 2
            Depth = udtMeas.Cf / 3 * 2
            ' The sideseam length is the sum of the two seam parts on either side of the bust
            ' dart, and the back routines read it.
            SideTopLength = LINELENGTH(FArmDepth, SideTop)
            SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
            gdFSideseamLength = SideTopLength + SideBottomLength

            ' The style line starts 0.5 in from the shoulder point and 2 below the bust point. P0,
            ' 10 above it, gives the line a vertical direction for the intersections.
            MidFStyleline.X = gdpFShldPt.X + 1 / 2
            MidFStyleline.Y = FUDartPoint.Y - 2
            P0.X = MidFStyleline.X
            P0.Y = MidFStyleline.Y + 10
            WaistRightDart.X = MidFStyleline.X + FWDart / 2
            WaistRightDart.Y = 0
            ' The vertical style line is crossed with both dart legs. The gap between the two
            ' crossing points becomes the offsets used to shift the side panel, and the angle
            ' between them at FUDartPoint is the dart part cut off.
            FindInt(MidFStyleline, P0, FUDartPoint, SideTop, MidSideTop)
            FindInt(MidFStyleline, P0, FUDartPoint, SideBottom, MidSideBottom)
            XOffset = Abs(MidSideTop.X - MidSideBottom.X)
            YOffset = Abs(MidSideTop.Y - MidSideBottom.Y)
            dAngle = CalcAngle(FUDartPoint, MidSideTop, MidSideBottom)

            LegLength = LINELENGTH(FUDartPoint, MidFStyleline)
            ' MidFStyleline is turned about FUDartPoint by -dAngle into P0, the matching point on
            ' the other dart leg at the style line.
            LinePt(FUDartPoint, MidFStyleline, LegLength, -dAngle, P0)

            'drawing Necklines
            LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj) 'draws necklines from ShortFrontNecklines (actual bust pt adjustment passed through)

            'draw Facing Front outline
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'Calc Underarm Points
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            'Calc Facing Facing Width
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
                dFacingWidth = gdFShLth / 2 - 0.25
            Else
                dFacingWidth = udtSetting.FacingWidth
            End If

            'Facing pieces
            Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt) 'FacingWidth, Facingtop
            AddLineBP(NeckPt, FacingTopPt)
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y 'dpMidFSDart.Y
            AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            AddLineBP(FacingMidPt, FacingBotPt)

            'draw facing hemline at FinLength
            dpP0.X = 0 : dpP0.Y = FrontFinLength 'FinLength
            Call DrawHemline(dpP0, FacingBotPt) 'curve of hem from Facing front example
            'draw Hemline Facing Front

            If udtSetting.SeamAll > 0 Then 'Allowance
                dpP0.X = FacingBotPt.X - udtSetting.SeamAll : dpP0.Y = FrontFinLength
                dpP1.X = FacingBotPt.X - udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = 0 : dpP0.Y = FrontFinLength - HemAllowance
                dpP1.X = FacingBotPt.X - udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
            End If

            'draw lining Front
            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)
            AddLineBP(FacingTopPt, FacingMidPt)
            AddLineBP(FacingMidPt, FacingBotPt)
            AddLineBP(FacingTopPt, ShoulderPt)
            'draw lining Front Armhole
            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            '***************************************************

            'draw marker for button waist Dart
            Call LocateMid(P0, MidFStyleline, SideDartCenter)
            Locate(FUDartPoint, SideDartCenter, 0.5, SideDartPt)
            DrawDartLeg(SideDartPt, P0)
            DrawDartLeg(SideDartPt, MidFStyleline)

            '****************************************************
            Call TrueSideDartEnd(SideDartCenter, SideDartPt, P0, MidFStyleline)
            AddLineBP(P0, ArmscyeTop)

            FilledRectangleMarking(MidFStyleline)
            AddLineBP(WaistRightDart, MidFStyleline)

            FilledRectangleMarking(WaistRightDart)
            ' If the hem is above the dart end, the dart line is cut where it meets the hem, and
            ' MidFStyleline.X takes that X. Example: LFDartLength = 6 and FrontFinLength = -4
            ' satisfy -4 > -6. Otherwise the dart line runs to its end and a vertical line
            ' continues to the hem.
            If FrontFinLength > -udtSetting.LFDartLength Then
                P0.X = 0
                P0.Y = FrontFinLength
                P1.X = -FHip
                P1.Y = FrontFinLength
                dpP1.X = MidFStyleline.X
                dpP1.Y = -udtSetting.LFDartLength
                FindInt(WaistRightDart, dpP1, P0, P1, Int1)
                AddLineBP(WaistRightDart, Int1)
                MidFStyleline.X = Int1.X
            Else
                dpP1.X = MidFStyleline.X
                dpP1.Y = -udtSetting.LFDartLength
                AddLineBP(WaistRightDart, dpP1)
                If -udtSetting.LFDartLength <> FrontFinLength Then
                    dpP0.X = MidFStyleline.X
                    dpP0.Y = -udtSetting.LFDartLength
                    dpP1.X = MidFStyleline.X
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                End If
            End If
            ' Peplum gets a plain line with no allowance. Other styles draw the hemline and keep
            ' its length in gdHemLength for the side panel's hem total.
            Select Case udtStyleText.UStyle
                Case "Peplum"
                    dpP1.X = MidFStyleline.X
                    dpP1.Y = FrontFinLength
                    AddLineBP(FacingBotPt, dpP1)
                Case Else

                    dpP1.X = MidFStyleline.X
                    dpP1.Y = FrontFinLength
                    DrawHemline(FacingBotPt, dpP1) '(Sp1, Ep1) sideseam has already been set and shifted
                    gdHemLength = LINELENGTH(FacingBotPt, dpP1)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = MidFStyleline.X - udtSetting.SeamAll : dpP0.Y = FrontFinLength
                        dpP1.X = MidFStyleline.X - udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = FacingBotPt.X + udtSetting.SeamAll : dpP0.Y = FrontFinLength - HemAllowance
                        dpP1.X = MidFStyleline.X - udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = FacingBotPt.X + udtSetting.SeamAll : dpP0.Y = FrontFinLength
                        dpP1.X = FacingBotPt.X + udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
            End Select

            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True) 'AddSeams from one side 
                AddSeams(177, colFacingSideFront, True) 'AddSeams from side +/- 
            End If

            ' Add text to front pattern pieces 
            dpP0.X = -2 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, 129)
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Lining Front"
            Call DrawText(dpP0, 177)

            'Separate (and create plots) for 2-piece Front
            dpP0.X = -3 : dpP0.Y = 0
            Call SeparatePieces(177, dpP0) 'Separate and Create - Lining Sheath Front
            '***********************************Back

            LiningPanelStyleBack()
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back for the princess and panel styles. Its side edge arcs from the back armhole to a point
    ''' 2 below BUDartPoint and follows the back waist dart down. It saves BArmscyeTop, BUDartPoint,
    ''' MidBStyleline and BWDart for LiningUnderarmPanel, which it calls at the end.
    ''' </summary>
    Friend Sub LiningPanelStyleBack()
        giComponentFlag = 2
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        Depth = udtMeas.Cf / 3 * 2
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' BWDart comes from GetBackDartWidth, and the left dart leg sits half of it from
        ' BUDartPoint.
        BWDart = GetBackDartWidth(BWaist, BHip)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = 0
        MidBStyleline.X = BUDartPoint.X
        MidBStyleline.Y = BUDartPoint.Y - 2
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        BArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' BArmscyeTop is halfway from the shoulder to the armhole depth less 1, adjusted by
        ' BChestLevel and Armdrop, and BChestWidth in from UarmMid.
        BArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 - 1 + udtSetting.BChestLevel - udtSetting.Armdrop

        'Draw Facing Back
        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)
        ' The back facing is sized from the front shoulder length left in gdFShLth.
        If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
            dFacingWidth = gdFShLth / 2 - 0.25
        Else
            dFacingWidth = udtSetting.FacingWidth
        End If
        Locate(BNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        AddLineBP(BNeckPt, FacingTopPt)
        FacingBotPt.X = -gdBodyWidth
        FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        'add ease if necessary
        LegLength = LINELENGTH(BNeckPt, FacingTopPt) + LINELENGTH(FacingTopPt, ShoulderPt)
        If LegLength > gdFShLth Then
            Call Locate(FacingTopPt, ShoulderPt, (LegLength - gdFShLth), dpP0)
            Call EaseCircleMarking(dpP0)
            Call EaseCircleMarking(FacingTopPt)

        End If
        AddLineBP(FacingTopPt, ShoulderPt)

        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        Call DrawUpperBackArmhole(ShoulderPt, UarmMid, BArmscyeTop) 'ShoulderPt, UarmMid, BArmscyeTop
        FilledCircleMarking(BArmscyeTop)
        dpP1.X = MidBStyleline.X
        dpP1.Y = BUDartPoint.Y + 1 / 4
        dpP2.X = MidBStyleline.X
        dpP2.Y = BUDartPoint.Y
        AddArcBP(BArmscyeTop, dpP1, dpP2)

        FilledCircleMarking(dpP2)

        'Draw Back panel 
        AddLineBP(BUDartPoint, WaistLeftDart)

        FilledCircleMarking(WaistLeftDart)
        ' Same hem-against-dart-end rule as the front, using LBDartLength and BackFinLength.
        If BackFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            dpP1.X = BUDartPoint.X
            dpP1.Y = -udtSetting.LBDartLength
            FindInt(WaistLeftDart, dpP1, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
            MidBStyleline.X = Int1.X
        Else
            dpP1.X = MidBStyleline.X
            dpP1.Y = -udtSetting.LBDartLength
            AddLineBP(WaistLeftDart, dpP1)
            If -udtSetting.LBDartLength <> BackFinLength Then
                dpP0.X = MidBStyleline.X
                dpP0.Y = -udtSetting.LBDartLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
            End If
        End If

        Select Case udtStyleText.UStyle
            Case "Peplum"
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = BackFinLength
                DrawHemline(dpP0, dpP1) '(Sp1, Ep1)
                ' gdBHemline is the straight hem from the centre back plus gdBHemlineExt.
                gdBHemline = LINELENGTH(dpP0, dpP1) + gdBHemlineExt
                If udtSetting.SeamAll > 0 Then 'Allowance
                    dpP0.X = MidBStyleline.X + udtSetting.SeamAll : dpP0.Y = BackFinLength
                    dpP1.X = MidBStyleline.X + udtSetting.SeamAll : dpP1.Y = BackFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = -gdBodyWidth : dpP0.Y = BackFinLength - HemAllowance
                    dpP1.X = MidBStyleline.X + udtSetting.SeamAll : dpP1.Y = BackFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select

        'DrawHemAllowances
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
            AddSeams(178, colFacingSideBack, True)
        End If

        If udtStyle.BKickPleat Then
            DrawBackKickPleat(BackFinLength)
        End If

        'add texts
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = FacingBotPt.Y + 2
        gsPieceName = "Facing Back"
        Call DrawText(dpP0, 178)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth
        gsPieceName = "Lining Back"
        Call DrawText(dpP0, 139)

        ' Example: gdBodyWidth = 20 gives a separation offset of about -13.33.
        dpP0.X = -(gdBodyWidth / 1.5) : dpP0.Y = 0
        Call SeparatePieces(139, dpP0)
        'Separate and Create - Lining Back
        dpP0.Y = 3
        Call SeparatePieces(178, dpP0)
        'Separate and Create - Facing Back

        LiningUnderarmPanel()
    End Sub

    ''' <summary>
    ''' Side panel for the princess and panel styles, on layer 101. The front part of the underarm
    ''' is shifted by XOffset and YOffset and turned about MidSideBottom to close the remaining
    ''' dart. The back armhole points are moved onto the front armhole depth. Both dart edges run
    ''' down to the hem, and the armhole and hem totals are completed.
    ''' </summary>
    Friend Sub LiningUnderarmPanel()
        giComponentFlag = 2
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        HemAllowance = udtSetting.SeamAll
        ' WaistLeftDart uses MidFStyleline.X as the front left it, which may already be the hem
        ' intersection X.
        WaistLeftDart.X = MidFStyleline.X - FWDart / 2
        WaistLeftDart.Y = 0
        dpP0.X = SideTop.X + XOffset
        dpP0.Y = SideTop.Y - YOffset
        ' SideTop shifted by the saved offsets is compared with SideBottom at MidSideBottom,
        ' giving the angle that brings the upper seam part into line.
        dPanelAngle = CalcAngle(MidSideBottom, dpP0, SideBottom)
        'convert area under arm to be a panel
        ArmscyeTop.X = ArmscyeTop.X + XOffset
        ArmscyeTop.Y = ArmscyeTop.Y - YOffset
        LArmMid.X = FArmDepth.X + 0.25 + XOffset
        LArmMid.Y = FArmDepth.Y - YOffset
        FArmDepth.X = FArmDepth.X + XOffset
        FArmDepth.Y = FArmDepth.Y - YOffset

        LegLength = LINELENGTH(MidSideBottom, ArmscyeTop)
        LinePt(MidSideBottom, ArmscyeTop, LegLength, dPanelAngle, ArmscyeTop)
        LegLength = LINELENGTH(MidSideBottom, LArmMid)
        LinePt(MidSideBottom, LArmMid, LegLength, dPanelAngle, LArmMid)
        LegLength = LINELENGTH(MidSideBottom, FArmDepth)
        LinePt(MidSideBottom, FArmDepth, LegLength, dPanelAngle, FArmDepth)

        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        ' The lower front armhole length is added to gdFArmTop from the front routine to give
        ' gdFArmLength.
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot
        FilledRectangleMarking(ArmscyeTop)

        ' The panel's front edge arcs from the style line through MidSideBottom to the turned
        ' ArmscyeTop.
        AddArcBP(MidFStyleline, MidSideBottom, ArmscyeTop)
        FilledRectangleMarking(MidFStyleline)

        'Dart Marks
        AddLineBP(WaistLeftDart, MidFStyleline)
        FilledRectangleMarking(WaistLeftDart)
        ' Same hem-against-dart-end rule as the front piece, so this panel edge ends at the same
        ' hem X as the front.
        If FrontFinLength > -udtSetting.LFDartLength Then
            P0.X = 0
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            dpP1.X = MidFStyleline.X
            dpP1.Y = -udtSetting.LFDartLength
            FindInt(WaistLeftDart, dpP1, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
            MidFStyleline.X = Int1.X
        Else
            dpP1.X = MidFStyleline.X
            dpP1.Y = -udtSetting.LFDartLength
            AddLineBP(WaistLeftDart, dpP1)
            If -udtSetting.LFDartLength <> FrontFinLength Then
                dpP0.X = MidFStyleline.X
                dpP0.Y = -udtSetting.LFDartLength
                dpP1.X = MidFStyleline.X
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
            End If
        End If

        '*** setup panel measurements for back ***
        'calculate back armdepth
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        ' XOffset is reused as the shift that puts BArmDepth on FArmDepth's X. Every back point
        ' used below is moved by it so the back part joins the front part.
        XOffset = FArmDepth.X - BArmDepth.X
        BArmscyeTop.X = BArmscyeTop.X + XOffset
        BArmscyeTop.Y = BArmscyeTop.Y
        BArmDepth.X = BArmDepth.X + XOffset
        BUDartPoint.X = BUDartPoint.X + XOffset
        MidBStyleline.X = MidBStyleline.X + XOffset

        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0
        dpP1.X = BArmscyeTop.X
        dpP1.Y = BArmscyeTop.Y - 1 / 4
        ' The lower back armhole ends at FArmDepth, so both armholes meet at the panel's top.
        AddArcBP(BArmscyeTop, dpP1, FArmDepth)
        gdBArmBot = LENGTHOFARC(BArmscyeTop, dpP1, FArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(BArmscyeTop)
        'Draw Armscye to Dart
        dpP1.X = MidBStyleline.X
        dpP1.Y = BUDartPoint.Y + 0.25
        dpP2.X = MidBStyleline.X
        dpP2.Y = BUDartPoint.Y
        AddArcBP(BArmscyeTop, dpP1, dpP2)
        FilledCircleMarking(dpP2)
        dpP0.X = MidBStyleline.X : dpP0.Y = BUDartPoint.Y
        AddLineBP(dpP0, WaistRightDart)
        dpP0.X = BUDartPoint.X + BWDart / 2 : dpP0.Y = 0
        FilledCircleMarking(dpP0)
        ' The back dart end is compared with FrontFinLength here, because the panel hem is drawn
        ' at FrontFinLength.
        If FrontFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = FrontFinLength
            P1.X = -BHip
            P1.Y = FrontFinLength
            dpP1.X = MidBStyleline.X
            dpP1.Y = -udtSetting.LBDartLength
            FindInt(WaistRightDart, dpP1, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
            MidBStyleline.X = Int1.X
        Else
            ' In this branch the dart end X is BUDartPoint.X, while the extension to the hem uses
            ' MidBStyleline.X.
            dpP1.X = BUDartPoint.X
            dpP1.Y = -udtSetting.LBDartLength
            AddLineBP(WaistRightDart, dpP1)
            If -udtSetting.LBDartLength <> FrontFinLength Then
                dpP0.X = MidBStyleline.X
                dpP0.Y = -udtSetting.LBDartLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
            End If
        End If

        'Draw grainline'
        dpP0.X = FArmDepth.X : dpP0.Y = FArmDepth.Y - 2
        dpP1.X = FArmDepth.X : dpP1.Y = FrontFinLength + 2
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = FArmDepth.X + 1
        dpP0.Y = FArmDepth.Y - 2
        gsPieceName = "Lining Side Panel"
        Call DrawText(dpP0, 101)
        Select Case udtStyleText.UStyle
            Case "Peplum"
                dpP0.X = MidBStyleline.X : dpP0.Y = FrontFinLength
                dpP1.X = MidFStyleline.X : dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP0.X = MidBStyleline.X : dpP0.Y = FrontFinLength
                dpP1.X = MidFStyleline.X : dpP1.Y = FrontFinLength
                'Draw hems below FinLength to show actual lower bodice line
                DrawHemline(dpP0, dpP1)
                ' gdFHemline becomes the panel hem plus the front's gdHemLength plus
                ' gdFHemlineExt.
                gdFHemline = LINELENGTH(dpP0, dpP1) + gdHemLength + gdFHemlineExt
                'Draw hemline with Allowance
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = MidFStyleline.X + udtSetting.SeamAll : dpP0.Y = FrontFinLength
                    dpP1.X = MidFStyleline.X + udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = MidBStyleline.X - udtSetting.SeamAll : dpP0.Y = FrontFinLength
                    dpP1.X = MidBStyleline.X - udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = MidBStyleline.X - udtSetting.SeamAll : dpP0.Y = FrontFinLength - HemAllowance
                    dpP1.X = MidFStyleline.X + udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select


        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, True)
        End If
        '******Begin Separate********************************

        dpP0.X = FSideHip.X + 3 : dpP0.Y = 0
        Call SeparatePieces(101, dpP0)
    End Sub

End Module
