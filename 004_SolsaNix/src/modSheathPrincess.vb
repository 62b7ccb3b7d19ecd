' Drafts sheath-dress bodice pieces with princess seams for several variants: armhole, shoulder,
' neckline, panel, bandeau, off-shoulder and halter, each with a front and a back routine. A front
' routine gets chest, waist, hip and dart sizes from shared helpers and moves the upper-bodice
' points with LinePt by the side bust dart angle. It then draws the pieces on separate layers,
' hands the waist points to a skirt routine, adds seams when SeamAll is positive, and shifts the
' side pieces aside. Back routines work on negative X from center back at -gdBodyWidth and read
' gdFSideseamLength, which a front routine writes, so the front must run first. SheathPanelFront
' chains into SheathPanelBack and SheathSidePanel, and these share the module's points.
Option Strict Off
Option Explicit On

Imports CADEngine
Module modSheathPrincess

	''' <summary>
	''' Module-level scratch points and measures shared by every routine here. They keep their
	''' values between calls, so any field read before it is assigned holds whatever the previous
	''' routine left in it.
	''' </summary>
	Private CfNeckPt As Point2d
	Private CbNeckPt As Point2d
	Private NewShoulder As Point2d
	''' <summary>
	''' Front extension, filled only by GetExtensions in the bandeau front and passed on to
	''' DrawAlternateCenterFront.
	''' </summary>
	Private FExtension As Double
	Private BLDartPoint As Point2d
	Private FUDartPoint As Point2d
	Private BArmDepth As Point2d
	''' <summary>
	''' Receives the status output of FindArcInt in the halter front.
	''' </summary>
	Private lReturnVal As Long
	Private BackFinLength As Double
	Private BUDartPoint As Point2d
	Private UarmMid As Point2d
	Private ArmscyeTop As Point2d
	Private BNeckPt As Point2d
	''' <summary>
	''' Angle that CalcAngle measures at FUDartPoint between SideTop and SideBottom. Each LinePt
	''' call applies it to move an armhole or shoulder point onto the side-front side of the dart.
	''' </summary>
	Private SideDartAngle As Double
	Private FArmDepth As Point2d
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
	Private SideDartCenter As Point2d
	Private SideDartPt As Point2d
	''' <summary>
	''' Front waist dart width, split evenly either side of FUDartPoint.X at the waist. The panel
	''' front halves it first.
	''' </summary>
	Private FWDart As Double
	Private FHip As Double
	Private BHip As Double
	''' <summary>
	''' dpP0 to dpP2 are reused scratch points for notches, arc controls, grainlines, labels and
	''' separation offsets. GetFrontDartPoint also writes into dpP0, so its value never survives
	''' between steps.
	''' </summary>
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	Private dpP2 As Point2d
	Private FChest As Double
	Private HemAllowance As Double
	''' <summary>
	''' Half of udtMeas.Cb in most routines; SheathPanelFront uses a different formula.
	''' </summary>
	Private Depth As Double
	Private BChest As Double
	Private FWaist As Double
	Private FSideWaist As Point2d
	''' <summary>
	''' Reused distance: shoulder dart position, dart leg lengths for LinePt, and the side-panel hem
	''' width that SheathSidePanel splits between the two hemline totals.
	''' </summary>
	Private LegLength As Double
	Private P0 As Point2d
	Private P1 As Point2d
	Private P2 As Point2d
	Private FrontFinLength As Double
	''' <summary>
	''' Dart apexes of the second, side-ward dart used only by the two panel variants.
	''' </summary>
	Private SideFUDartPoint As Point2d
	Private SideBUDartPoint As Point2d
	Private SideWaistRightDart As Point2d
	Private SideWaistLeftDart As Point2d
	Private BWDart As Double
	Private BustAdj As Double
	Private BWaist As Double

    '**************************************************************************************************************
Friend Sub SheathArmscyePrincessFront()
        '**************************************************************************************************************
        Try
            'set the layer for the front of the style
            gActiveCAD.SetLayer(-1, LayerFrontStyle)
            ' Armhole princess front. The princess seam runs from the armhole at ArmscyeTop down
            ' through FUDartPoint to the waist, dividing Front (LayerFrontStyle) from Side Front
            ' (LayerFrontSideStyle). Each piece's lines come after the SetLayer/SetColor pair for
            ' that layer.
            gActiveCAD.SetColor(-1, colUFront)

            ' Fills the finished lengths and hem allowance. FrontFinLength later sets the
            ' grainline end (FrontFinLength + 3), and all three go to DrawNecklineFront.
            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            'set so bottom of darts are 3" above waist
            Call BustCupAdjustment(BustAdj)

            'get dart point for upper front bodice piece using F body width dimensions
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            'get the amount to fold out of chest, waist and hip
            Call GetChest(FChest, BChest)
            ' FWaist and FHip feed GetFrontDartWidth below; FHip also goes to the skirt routine.
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Depth = udtMeas.Cb / 2

            'find side waist dart amount for princess seam
            ' NOTE: for princess seam there is no side waist dart

            FWDart = GetFrontDartWidth(FWaist, FHip)

            'Draw Side Front Princess seam
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' The angle is taken once, before FArmDepth is raised by the bust adjustment. The same
            ' value then moves ArmscyeTop, LArmMid and FArmDepth further down.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'front bust point
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2


            'calculate waist end of dart point distance along line
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            ' Both dart ends lie at waist level Y = 0, FWDart/2 either side of the apex. With
            ' FUDartPoint.X = -4 and FWDart = 1.5, the right end is at -3.25 (Front piece) and the
            ' left end at -4.75 (Side Front).
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            ' With WaistFit 3 the side waist takes the arm-depth X, so the side seam has no waist
            ' shaping.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            'draw the front neckline
            Call DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, LayerFrontStyle, colUFront)

            ' Neck and shoulder points are copied only after DrawNecklineFront has run. Local
            ' edits below, such as the 1/4 raise and the length shift, leave the globals
            ' untouched.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ' Only a positive ShoulderLength setting triggers the extra 1/4 in Y before the
                ' Locate call shifts the point.
                ShoulderPt.Y = gdpFShldPt.Y + 1 / 4 'adjust because of shoulder length setting
            End If

            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt) 'subtract starts the distance at the neckpoint
            ' gdFShLth keeps the final front shoulder length for use outside this module.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' The upper armhole guide sits 1/8 further in X and 3/4 lower in Y than the shoulder
            ' point.
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4
            ' ArmscyeTop.Y is the midpoint between shoulder and arm depth plus FChestLevel. For
            ' example, shoulder Y 16 and arm depth Y 9 give 12.5 + FChestLevel. ArmscyeTop.X is
            ' UarmMid.X + 1/4 - FChestWidth.
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            ' LArmMid starts directly 1/4 below ArmscyeTop in Y, before LinePt moves it.
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4

            'find shoulder dart point
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The shoulder dart sits at half the shoulder length plus ShoulderDartPos. A 5-unit
            ' shoulder with position 0.25 puts ShoulderRight 2.75 from the neck point.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'locate dart legs in shoulder dart
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' LinePt is given the apex-to-ArmscyeTop length and SideDartAngle. Its result,
            ' ArmscyeBottom, is the Side Front's armhole end of the seam, while ArmscyeTop stays
            ' on the Front.
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            ' The input and output are the same variable, so LArmMid is replaced in place and its
            ' original position is lost.
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            ' FArmDepth is also replaced in place. The grainline, side seam and gdFSideseamLength
            ' below all use the moved point.
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' Shoulder line and upper armhole go on the Front layer because the layer switch has
            ' not happened yet.
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            'draw center front waist dart
            Call AddLineBP(ArmscyeTop, FUDartPoint)
            ' Front side of the princess seam: ArmscyeTop to the apex, then the apex to the right
            ' waist end.
            Call AddLineBP(FUDartPoint, WaistRightDart)
            ' The notch points from the dart end 1/4 toward +X along the waist.
            dpP1.X = WaistRightDart.X + 1 / 4
            dpP1.Y = WaistRightDart.Y
            Call DrawNotch(WaistRightDart, dpP1)


            'mark the dart legs
            Call Locate(FUDartPoint, ArmscyeTop, 2, P0)
            ' Match marks 2 units from the apex along each Front leg, so the two pieces can be
            ' aligned when sewn.
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' From here until the end of the routine, lines and marks belong to the Side Front
            ' layer.
            gActiveCAD.SetLayer(-1, LayerFrontSideStyle)
            gActiveCAD.SetColor(-1, colUSFront)
            ' The lower armhole on the side piece runs from the moved ArmscyeBottom to the moved
            ' FArmDepth.
            Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)

            'mark the dart legs
            Call Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            ' P2 lies 1.75 along the waist leg and serves as the arc's extra point. The leg lines
            ' stop at P0 and P1, so the last 2 units near the apex are the arc P0–P2–P1 instead of
            ' a sharp corner.
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            'draw side waist dart
            Call AddLineBP(ArmscyeBottom, P0)
            ' The straight legs run from the armhole and waist ends only to the 2-unit marks,
            ' leaving the gap that the arc below fills.
            Call AddLineBP(WaistLeftDart, P1)

            dpP1.X = WaistLeftDart.X - 1 / 4
            dpP1.Y = WaistLeftDart.Y
            ' Mirror of the Front notch: 1/4 toward -X from the left waist end.
            Call DrawNotch(WaistLeftDart, dpP1)

            Call AddArcBP(P0, P2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' The grainline runs 3 units to +X of the moved arm depth, from arm-depth level to 3
            ' past the finished length.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)

            ' Repeated because LinePt has since moved FArmDepth. Checking again lets the side
            ' waist pick up the new X, so the side seam drawn next stays vertical under WaistFit
            ' 3.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            'draw side tuck dart
            Call AddLineBP(FArmDepth, FSideWaist)

            ' Back routines pass gdFSideseamLength to CalcBackArmDepth. It must be taken after the
            ' WaistFit adjustment so the back side seam matches this one.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' The skirt continues from the waist dart ends and the side waist, using the front hip
            ' amount.
            Call DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            ' The Front label sits 2 units to +X of the shoulder dart and 1 unit lower in Y than
            ' the arm depth.
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LayerFrontStyle)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, LayerFrontSideStyle)

            ' Seam allowances are added per layer, and only when SeamAll is positive. Both pieces
            ' share the same test.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontStyle, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontSideStyle, colUSFront, True)
            End If

            ' Only the Side Front layer is moved, by the offset GetSeparatePiecesFrontOffset
            ' returns; the Front stays where it was drafted.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(LayerFrontSideStyle, dpP0)

            Exit Sub

        Catch ex As Exception
            ' Any exception in the drafting is reported under this method's name through
            ' GeneralError and not rethrown. Entities added before the failure remain.
            Dim ErrorString As String
            ErrorString = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorString, ex)
        End Try

    End Sub
	
    '**************************************************************************************************************
    Friend Sub SheathArmscyePrincessBack()
        '**************************************************************************************************************

        gActiveCAD.SetLayer(-1, LayerBackStyle)
        ' Armhole princess back. There is no Try block here, so exceptions reach the caller. The
        ' Back piece takes the left waist dart end and the Side Back takes the right, the reverse
        ' of the front.
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        ' BLDartPoint is filled alongside BUDartPoint but not read in this routine.
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        Depth = udtMeas.Cb / 2

        ' BWaist and BHip give the back waist dart width, split evenly around BUDartPoint.X.
        BWDart = GetBackDartWidth(BWaist, BHip)

        ' Back X runs from center back at -gdBodyWidth. With gdBodyWidth 8 and BChest 5, the arm
        ' depth is at X -3. Its Y starts at Depth, half of Cb.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' With back torso darts, the side waist is placed from the hip amount less 1.5; otherwise
        ' it is placed from the waist amount. For example, gdBodyWidth 8 with BHip 6 gives -3.5,
        ' and with BWaist 5 gives -3.
        If udtStyle.NumBTorsoDarts > 0 Then
            BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))
        Else
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If
        BSideWaist.Y = 0

        'calculate waist end of dart point distance along line
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        ' Same half-width split as the front. BUDartPoint.X -5 with BWDart 1 gives -5.5 and -4.5.
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        'draw the back neckline and shoulder line
        Call DrawNecklineBack(BackFinLength, HemAllowance, LayerBackStyle, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ' Shoulder and neck points are copied after DrawNecklineBack, then used for the shoulder
        ' line and armhole.
        Call DrawBackShoulderLine(NeckPt, ShoulderPt)

        'calculate back arm depth based on front length and style fit
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        'back depth is 1/4" wider than the front
        BArmDepth.X = -(gdBodyWidth - (BChest + 1 / 4))

        ' Mirrors the front guides: UarmMid is 1/8 toward -X and 3/4 lower in Y than the shoulder,
        ' and ArmscyeTop adds BChestWidth instead of subtracting it.
        UarmMid.X = ShoulderPt.X - 1 / 8
        UarmMid.Y = ShoulderPt.Y - 3 / 4
        ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4

        ' Upper armhole from the shoulder to ArmscyeTop, on the Back layer.
        Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        'draw center back waist dart for princess panel
        dpP1.X = BUDartPoint.X + 1 / 10
        ' The arc's control point lies 1/10 toward +X and 1/4 higher in Y than the apex. It curves
        ' the Back side of the seam from ArmscyeTop into the dart point.
        dpP1.Y = BUDartPoint.Y + 1 / 4
        Call AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

        Call AddLineBP(BUDartPoint, WaistLeftDart)
        ' A filled circle marks the apex on the Back, where the front uses rectangles.
        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 1 / 4
        dpP0.Y = WaistLeftDart.Y
        Call DrawNotch(WaistLeftDart, dpP0)

        ' Everything from here belongs to the Side Back layer.
        gActiveCAD.SetLayer(-1, LayerBackSideStyle)
        gActiveCAD.SetColor(-1, colUSBack)
        Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        ' The same arc is added again on this layer, so both pieces carry an identical seam curve.
        dpP1.X = BUDartPoint.X + 1 / 10
        dpP1.Y = BUDartPoint.Y + 1 / 4
        Call AddArcBP(ArmscyeTop, dpP1, BUDartPoint)


        Call AddLineBP(BUDartPoint, WaistRightDart)
        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 1 / 4
        dpP0.Y = WaistRightDart.Y
        Call DrawNotch(WaistRightDart, dpP0)


        ' With WaistFit 3, BSideWaist takes BArmDepth's X; this check runs after BArmDepth.X was
        ' reset, so it uses the widened value.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If
        Call AddLineBP(BArmDepth, BSideWaist)

        ' The back grainline runs 4 units toward -X of the arm depth, down to 3 past the back
        ' finished length.
        dpP0.X = BArmDepth.X - 4
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 4
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)

        ' Back skirt continuation from the dart ends, side waist and back hip amount.
        Call DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        ' The Back label sits 1 unit in from center back at Depth.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, LayerBackStyle)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, LayerBackSideStyle)

        ' Seam allowance for each back layer, only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackStyle, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackSideStyle, colUSBack, True)
        End If

        'separate pieces to one side
        Call GetSeparatePiecesBackOffset(dpP0)
        ' The Side Back moves by the returned offset, stored in gdSideBackXOffset. The Back moves
        ' 3 further toward -X, stored in gdBackXOffset. For example, an offset X of -10 gives -10
        ' and -13; Y is reset to 0 for the second move.
        Call SeparatePieces(LayerBackSideStyle, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        Call SeparatePieces(LayerBackStyle, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
	
    '**************************************************************************************************************
    Friend Sub SheathShoulderPrincessFront()
        '**************************************************************************************************************
        Try
            'set the layer for the front of the style
            gActiveCAD.SetLayer(-1, LayerFrontStyle)
            ' Shoulder princess front. The seam goes from FUDartPoint to ShoulderRight on the
            ' shoulder instead of into the armhole, so the whole armhole ends up on the Side
            ' Front.
            gActiveCAD.SetColor(-1, colUFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            'set so bottom of darts are 3" above waist
            Call BustCupAdjustment(BustAdj)

            'get dart point for upper front bodice piece using F body width dimensions
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            'get the amount to fold out of chest, waist and hip
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            ' Here the dart width is taken before Depth is set, but neither depends on the other.
            FWDart = GetFrontDartWidth(FWaist, FHip)

            Depth = udtMeas.Cb / 2

            ' CalcSheathSideBustDart supplies the side dart ends and the side waist and arm depth
            ' points used throughout.
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' One angle is applied to every upper point moved below: ArmscyeTop, LArmMid,
            ' FArmDepth, UarmMid, ShoulderPt and ShoulderRight.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2 'front bust point


            'calculate waist end of dart point distance along line
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            ' Early WaistFit 3 alignment, using FArmDepth before LinePt moves it. It is checked
            ' again later.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            'draw the front neckline
            Call DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, LayerFrontStyle, colUFront)

            ' Copied after DrawNecklineFront; the Y raise and Locate shift below change only the
            ' local copy.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 1 / 4 'adjust because of shoulder length setting
            End If

            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt) 'subtract starts the distance at the neckpoint
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' Same armhole guides as the armhole front: 1/8 and 3/4 from the shoulder, with
            ' ArmscyeTop at the shoulder–arm depth midpoint plus FChestLevel.
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4

            'find shoulder dart point
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            ' Half the shoulder length plus ShoulderDartPos places the dart on the shoulder;
            ' ShoulderRight stays on the Front piece.
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'locate dart legs in shoulder dart
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' ArmscyeBottom is the armhole point moved by the dart angle at the same leg length
            ' from the apex.
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' ArmscyeTop is overwritten with the moved point, so DrawFrontArmhole below works only
            ' with the Side Front's rotated armhole.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            ' UarmMid and ShoulderPt are moved in place, so the shoulder point used by the side
            ' piece is the moved one.
            Call LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            Call LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            ' The moved copy of ShoulderRight goes into ShoulderLeft, the Side Front's dart leg,
            ' while ShoulderRight keeps its original position for the Front.
            Call LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' The Front piece is the neck-to-dart section of the shoulder, then the seam from
            ' ShoulderRight down to the apex.
            Call AddLineBP(NeckPt, ShoulderRight)

            Call AddLineBP(ShoulderRight, FUDartPoint)

            'draw center front waist dart
            Call AddLineBP(FUDartPoint, WaistRightDart)
            dpP1.X = WaistRightDart.X + 1 / 4
            dpP1.Y = WaistRightDart.Y
            ' Right waist notch, 1/4 toward +X, as in the other front variants.
            Call DrawNotch(WaistRightDart, dpP1)

            'mark the dart legs
            Call Locate(FUDartPoint, ShoulderRight, 2, P0)
            ' Front match marks 2 units from the apex toward the shoulder dart and toward the
            ' waist.
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' The remaining lines belong to the Side Front layer.
            gActiveCAD.SetLayer(-1, LayerFrontSideStyle)
            gActiveCAD.SetColor(-1, colUSFront)

            'draw front shoulder from left dart to shoulder point
            Call AddLineBP(ShoulderLeft, ShoulderPt)

            ' DrawFrontArmhole gets both the moved armhole points and FChest, and draws the full
            ' armhole on the side piece.
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            'mark the dart legs
            Call Locate(FUDartPoint, ShoulderLeft, 2, P0)
            ' P2 at 1.75 along the waist leg shapes the arc that replaces the last 2 units of both
            ' legs near the apex.
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            'draw side waist dart
            Call AddLineBP(ShoulderLeft, P0)
            ' The waist leg is drawn only from the dart end to the 2-unit mark; the arc below
            ' closes the gap to P0.
            Call AddLineBP(WaistLeftDart, P1)

            dpP1.X = WaistLeftDart.X - 1 / 4
            dpP1.Y = WaistLeftDart.Y
            Call DrawNotch(WaistLeftDart, dpP1)

            Call AddArcBP(P0, P2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' Repeated after LinePt moved FArmDepth, so the vertical side seam under WaistFit 3
            ' uses the moved X.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            'draw side tuck dart
            Call AddLineBP(FArmDepth, FSideWaist)
            ' This becomes the length the back routine passes to CalcBackArmDepth.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' The grainline is 3 units to +X of the moved arm depth.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)

            ' Skirt continuation for both front pieces.
            Call DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            ' Labels are placed relative to the shoulder dart and the arm depth.
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LayerFrontStyle)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, LayerFrontSideStyle)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontStyle, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontSideStyle, colUSFront, True)
            End If

            ' Only the Side Front is moved away; the Front stays in place.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(LayerFrontSideStyle, dpP0)

            Exit Sub
        Catch ex As Exception
            Dim ErrorString As String
            ErrorString = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorString, ex)
        End Try

    End Sub


    '**************************************************************************************************************
    Friend Sub SheathShoulderPrincessBack()
        '**************************************************************************************************************

        gActiveCAD.SetLayer(-1, LayerBackStyle)
        ' Shoulder princess back. CalcBackShoulderDarts runs before any drawing; the shoulder dart
        ' points gdpLeftBackDt, gdpRightBackDt and gdpBShoulderDtPt are read after it. Unlike the
        ' armhole back, the side waist comes from GetBackSideWaist.
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        'get chest waist and hip amounts
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        'find side waist dart amount for princess seam
        Call GetBackSideWaist(BChest, BWaist, BSideWaist)

        ' The dart width is split evenly around BUDartPoint.X at waist level.
        BWDart = GetBackDartWidth(BWaist, BHip)

        'Draw Side Back Princess seam
        Depth = udtMeas.Cb / 2 'garment back depth

        ' The starting arm depth is at Depth = Cb/2, with X measured from center back.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'calculate waist end of dart point distance along line
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        ' Left dart end belongs to the Back and right to the Side Back, as in every back variant
        ' here.
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        ' The arm depth is adjusted from the front side seam length before the shoulder darts are
        ' calculated and the neckline drawn.
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        Call CalcBackShoulderDarts()

        Call DrawNecklineBack(BackFinLength, HemAllowance, LayerBackStyle, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ' Same mirrored armhole guides as the armhole back, with ArmscyeTop at the shoulder–arm
        ' depth midpoint plus BChestLevel.
        UarmMid.X = ShoulderPt.X - 1 / 8
        UarmMid.Y = ShoulderPt.Y - 3 / 4
        ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
        'this works for backwards compatibility
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4

        ' Back piece outline: neck to the left dart leg, the shoulder dart point to that leg, and
        ' the dart apex down to the waist.
        Call AddLineBP(BNeckPt, gdpLeftBackDt) ' neck to dart
        Call AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt) ' shoulder to dart
        Call AddLineBP(BUDartPoint, WaistLeftDart) ' dart to waist line
        ' The control point sits 1/4 higher in Y than the apex at the same X. The arc joins the
        ' shoulder dart point to BUDartPoint, forming the upper princess seam.
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 1 / 4
        Call AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 1 / 4
        dpP0.Y = WaistLeftDart.Y
        Call DrawNotch(WaistLeftDart, dpP0)

        ' Side Back layer from here on.
        gActiveCAD.SetLayer(-1, LayerBackSideStyle)
        gActiveCAD.SetColor(-1, colUSBack)
        ' The Side Back starts with the shoulder dart point to the right leg and the shoulder
        ' point to that leg, then the full back armhole.
        Call AddLineBP(gdpBShoulderDtPt, gdpRightBackDt) 'shoulder to right dart
        Call AddLineBP(ShoulderPt, gdpRightBackDt) ' shoulder point to right dart
        Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth)

        ' The same arc as on the Back piece, so both sides of the seam match.
        Call AddLineBP(BUDartPoint, WaistRightDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 1 / 4
        Call AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 1 / 4
        dpP0.Y = WaistRightDart.Y
        Call DrawNotch(WaistRightDart, dpP0)

        ' WaistFit 3 makes the back side seam vertical at BArmDepth.X.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If
        Call AddLineBP(BArmDepth, BSideWaist)

        ' Grainline 3 toward -X of the arm depth, down to 3 past the back finished length.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)

        Call DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        ' Back label 1 unit in from center back at Depth; Side Back label near the apex.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, LayerBackStyle)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, LayerBackSideStyle)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackStyle, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackSideStyle, colUSBack, True)
        End If

        'separate pieces to one side
        Call GetSeparatePiecesBackOffset(dpP0)
        ' The Side Back moves by the returned offset, which is recorded. The Back then moves 3
        ' further toward -X, and that offset is recorded as well.
        Call SeparatePieces(LayerBackSideStyle, dpP0)

        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        Call SeparatePieces(LayerBackStyle, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
	
    '**************************************************************************************************************
    Friend Sub SheathNecklinePrincessFront()
        '**************************************************************************************************************
        Try
            'set the layer for the front of the style
            gActiveCAD.SetLayer(-1, LayerFrontStyle)
            ' Neckline princess front. The seam rises from FUDartPoint to the neckline: the Front
            ' uses gdpNeckBottom and the Side Front uses gdpNeckTop. CalcUpperFrontDarts sets the
            ' shoulder and armhole dart points in one call.
            gActiveCAD.SetColor(-1, colUFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            'set so bottom of darts are 3" above waist
            Call BustCupAdjustment(BustAdj)

            'get dart point for upper front bodice piece using F body width dimensions
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            'get the amount to fold out of chest, waist and hip
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            ' FChest is needed here because DrawFrontArmhole receives it below.
            Call GetHip(FHip, BHip)

            Depth = udtMeas.Cb / 2

            'find side waist dart amount for princess seam
            ' NOTE: for princess seam there is no side waist dart

            FWDart = GetFrontDartWidth(FWaist, FHip)

            'Draw Side Front Princess seam
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' The angle passes to CalcUpperFrontDarts, which produces ShoulderRight, ShoulderLeft,
            ' ArmscyeTop and ArmscyeBottom.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'front bust point
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            'calculate waist end of dart point distance along line
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            ' Dart ends FWDart/2 either side of the apex at the waist; FWDart 1.2 puts them 0.6
            ' each way.
            WaistLeftDart.Y = 0

            If udtStyle.WaistFit = 3 Then
                ' First WaistFit 3 alignment, before CalcUpperFrontDarts may move FArmDepth.
                FSideWaist.X = FArmDepth.X
            End If

            'draw the front neckline
            Call DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, LayerFrontStyle, colUFront)

            ' Points copied after the neckline is drawn, then adjusted locally before the dart
            ' calculation.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 1 / 4 'adjust because of shoulder length setting
            End If

            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt) 'subtract starts the distance at the neckpoint
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' These guide points go into CalcUpperFrontDarts and are possibly replaced there,
            ' since the routine receives the variables themselves.
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4

            ' this contains all the logic in the original subroutine frontarmhole shoulder points
            Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            'draw center front waist dart
            Call AddLineBP(FUDartPoint, gdpNeckBottom)
            ' Front seam: apex up to gdpNeckBottom, then the apex down to the right waist end.
            Call AddLineBP(FUDartPoint, WaistRightDart)
            dpP1.X = WaistRightDart.X + 1 / 4
            dpP1.Y = WaistRightDart.Y
            Call DrawNotch(WaistRightDart, dpP1)

            'mark the dart legs
            Call Locate(FUDartPoint, gdpNeckBottom, 2, P0)
            ' Front match marks 2 units from the apex toward the neckline and toward the waist.
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' The Side Front layer takes the shoulder line and the whole armhole in this variant.
            gActiveCAD.SetLayer(-1, LayerFrontSideStyle)
            gActiveCAD.SetColor(-1, colUSFront)
            ' DrawFrontShoulderLine gets both dart legs, ShoulderRight and ShoulderLeft.
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            'mark the dart legs
            Call Locate(FUDartPoint, gdpNeckTop, 2, P0)
            ' The Side Front's neckline leg goes toward gdpNeckTop, a different point from the
            ' Front's gdpNeckBottom.
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            'draw side waist dart
            Call AddLineBP(gdpNeckTop, P0)
            ' The leg lines stop at the 2-unit marks; arc P0–P2–P1 joins them near the apex.
            Call AddLineBP(WaistLeftDart, P1)

            dpP1.X = WaistLeftDart.X - 1 / 4
            dpP1.Y = WaistLeftDart.Y
            Call DrawNotch(WaistLeftDart, dpP1)

            ' The 1.75 point on the waist leg shapes the rounded seam end.
            Call AddArcBP(P0, P2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' Second WaistFit 3 check, taking the possibly moved FArmDepth.X.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            'draw side tuck dart
            Call AddLineBP(FArmDepth, FSideWaist)

            ' The back neckline routine later reads this side seam length.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)

            ' Skirt continuation for the two front pieces.
            Call DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            ' Front label near the shoulder dart; Side Front label 4 to +X of the arm depth.
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LayerFrontStyle)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, LayerFrontSideStyle)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontStyle, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontSideStyle, colUSFront, True)
            End If

            ' Moves only the Side Front layer.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(LayerFrontSideStyle, dpP0)

            Exit Sub

        Catch ex As Exception
            Dim ErrorString As String
            ErrorString = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorString, ex)
        End Try

    End Sub
	
    '**************************************************************************************************************
    Friend Sub SheathNecklinePrincessBack()
        '**************************************************************************************************************
        gActiveCAD.SetLayer(-1, LayerBackStyle)
        ' Neckline princess back. The seam runs from BUDartPoint up to the back neckline dart legs
        ' gdpLeftBackDt and gdpRightBackDt. The arm depth is adjusted partway through, just before
        ' the armhole is drawn.
        gActiveCAD.SetColor(-1, colUBack)

        Depth = udtMeas.Cb / 2

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        ' BLDartPoint is filled but not read here.
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        'get chest waist and hip amounts
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        'find side waist dart amount for princess seam
        BWDart = GetBackDartWidth(BWaist, BHip)

        ' The starting arm depth is at Depth from the X of the back chest.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'calculate waist end of dart point distance along line
        If udtStyle.NumBTorsoDarts > 0 Then
            ' The NumBTorsoDarts rule chooses hip-based or waist-based side waist X, as in the
            ' armhole back.
            BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))
        Else
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If
        BSideWaist.Y = 0
        ' Waist dart ends around the apex; left goes to the Back, right to the Side Back.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        ' DrawNecklineBack runs before the seam lines that end at its dart legs.
        Call DrawNecklineBack(BackFinLength, HemAllowance, LayerBackStyle, colUBack)

        ' Back side of the seam: the apex to the left neckline leg, then down to the left waist
        ' end.
        Call AddLineBP(BUDartPoint, gdpLeftBackDt) 'neck to dart
        Call AddLineBP(BUDartPoint, WaistLeftDart)
        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 1 / 4
        dpP0.Y = WaistLeftDart.Y
        Call DrawNotch(WaistLeftDart, dpP0)

        ' Side Back layer: right neckline leg, shoulder line, then the armhole.
        gActiveCAD.SetLayer(-1, LayerBackSideStyle)
        gActiveCAD.SetColor(-1, colUSBack)
        Call AddLineBP(BUDartPoint, gdpRightBackDt) 'neck to right dart
        Call DrawBackShoulderLine(gdpBNeckPt, gdpBShldPt)
        ' CalcBackArmDepth runs here, after the shoulder line, because only DrawBackArmhole and
        ' the side seam below need BArmDepth.
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The full back armhole goes on the Side Back from the global neck and shoulder points.
        Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth)

        ' The Side Back's waist leg is the mirror of the Back's, with the notch 1/4 toward +X.
        Call AddLineBP(BUDartPoint, WaistRightDart)
        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 1 / 4
        dpP0.Y = WaistRightDart.Y
        Call DrawNotch(WaistRightDart, dpP0)

        ' WaistFit 3 alignment after the arm depth was adjusted.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If
        Call AddLineBP(BArmDepth, BSideWaist)

        ' This variant's grainline is only 2 units toward -X of the arm depth.
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)

        ' Back skirt continuation.
        Call DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        ' Back label at center back plus 1, at Depth.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, LayerBackStyle)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, LayerBackSideStyle)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackStyle, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackSideStyle, colUSBack, True)
        End If

        'separate pieces to one side
        Call GetSeparatePiecesBackOffset(dpP0)
        ' Side Back moved and recorded first; Back moved 3 further and recorded.
        Call SeparatePieces(LayerBackSideStyle, dpP0)

        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        Call SeparatePieces(LayerBackStyle, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
	
    '**************************************************************************************************************
    Friend Sub SheathPrincessPanelFront()
        '**************************************************************************************************************
        Try
            'set the layer for the front of the style
            gActiveCAD.SetLayer(-1, LayerFrontStyle)
            ' Princess panel front, with three pieces: Front (LayerFrontStyle), Front Center Panel
            ' (LayerFrontSideStyle) and Side Front (layer 103). Two seams each take half the waist
            ' suppression: the main one at FUDartPoint and a second one 3 units toward -X.
            gActiveCAD.SetColor(-1, colUFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            'set so bottom of darts are 3" above waist
            Call BustCupAdjustment(BustAdj)

            'get dart point for upper front bodice piece using F body width dimensions
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            'get the amount to fold out of chest, waist and hip
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            ' Depth is set twice in this routine to the same value.
            Depth = udtMeas.Cb / 2

            'split the front dart between the two panel seams
            FWDart = GetFrontDartWidth(FWaist, FHip)
            ' Halving means each seam removes half the total. A full width of 2 gives FWDart 1, so
            ' each dart spans ±0.5 around its center.
            FWDart = FWDart / 2

            'Draw Side Front Princess seam
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' The side bust dart angle moves the armhole and shoulder points as in the shoulder
            ' variant.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'front bust point
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            Depth = udtMeas.Cb / 2

            'calculate waist end of dart point distance along line
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            ' Main dart ends around FUDartPoint.X: with X -4 and FWDart 1 they are -3.5 and -4.5.
            WaistLeftDart.Y = 0

            ' First WaistFit 3 alignment, before FArmDepth is moved.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            'side panel dart is 3" toward the side seam
            SideWaistLeftDart.X = FUDartPoint.X - 3 - FWDart / 2
            ' The second dart is centered 3 toward -X. With FUDartPoint.X -4 and FWDart 1, its
            ' ends are at -7.5 and -6.5.
            SideWaistLeftDart.Y = 0
            SideWaistRightDart.X = FUDartPoint.X - 3 + FWDart / 2
            SideWaistRightDart.Y = 0

            SideFUDartPoint.X = FUDartPoint.X - 3
            ' The second apex is 3 toward -X and lower in Y by UFDartLength + 1. With apex Y 9 and
            ' UFDartLength 3, it lands at 5.
            SideFUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength - 1

            'draw the front neckline
            Call DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, LayerFrontStyle, colUFront)

            ' Neck and shoulder points are copied after DrawNecklineFront, then shifted locally by
            ' the ShoulderLength settings.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 1 / 4 'adjust because of shoulder length setting
            End If

            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt) 'subtract starts the distance at the neckpoint
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' Armhole guides from the shoulder point, with ArmscyeTop at the shoulder–arm depth
            ' midpoint plus FChestLevel.
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4

            'find shoulder dart point
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            ' ShoulderRight at half the shoulder plus ShoulderDartPos; the Front's seam rises to
            ' it.
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'locate dart legs in shoulder dart
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' ArmscyeBottom is the moved armhole point. It becomes the top of the seam between the
            ' center panel and the Side Front.
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' ArmscyeTop takes the moved point, so the upper armhole below is drawn from it.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            Call LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            Call LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            ' ShoulderLeft is the moved shoulder dart point, the center panel's shoulder leg.
            Call LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' Front piece: neck to ShoulderRight, then down to the apex and the right waist end.
            Call AddLineBP(NeckPt, ShoulderRight)

            Call AddLineBP(ShoulderRight, FUDartPoint)

            'draw center front waist dart
            Call AddLineBP(FUDartPoint, WaistRightDart)
            dpP1.X = WaistRightDart.X + 1 / 4
            dpP1.Y = WaistRightDart.Y
            Call DrawNotch(WaistRightDart, dpP1)

            'mark the dart legs
            Call Locate(FUDartPoint, ShoulderRight, 2, P0)
            ' Match marks 2 units from the apex toward the shoulder and toward the waist.
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' The center panel is drawn on LayerFrontSideStyle.
            gActiveCAD.SetLayer(-1, LayerFrontSideStyle)
            gActiveCAD.SetColor(-1, colUSFront)

            'draw front shoulder from left dart to shoulder point
            Call AddLineBP(ShoulderLeft, ShoulderPt)

            ' The center panel carries the upper armhole, from the moved shoulder to the moved
            ' ArmscyeTop.
            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            'mark the dart legs
            Call Locate(FUDartPoint, ShoulderLeft, 2, P0)
            ' 2-unit marks and the 1.75 arc point on the center panel's side of the main seam.
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            'draw side waist dart
            Call AddLineBP(ShoulderLeft, P0)
            ' The legs stop at the marks; arc P0–P2–P1 rounds the seam near the apex.
            Call AddLineBP(WaistLeftDart, P1)

            dpP1.X = WaistLeftDart.X - 1 / 4
            dpP1.Y = WaistLeftDart.Y
            Call DrawNotch(WaistLeftDart, dpP1)

            Call AddArcBP(P0, P2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' The center panel grainline is 1/2 toward -X of the left waist end.
            dpP0.X = WaistLeftDart.X - 1 / 2
            dpP0.Y = FArmDepth.Y
            dpP1.X = WaistLeftDart.X - 1 / 2
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)

            'draw center panel side seam
            Call AddLineBP(ArmscyeBottom, SideFUDartPoint)
            ' Center panel side edge: ArmscyeBottom to the second apex, then to its +X waist end,
            ' with marks at both upper points.
            Call AddLineBP(SideFUDartPoint, SideWaistRightDart)
            Call FilledRectangleMarking(ArmscyeBottom)
            Call FilledRectangleMarking(SideFUDartPoint)

            ' Layer 103 is the Side Front. The same literal is used for its text, seams and
            ' separation, so all four must change together.
            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)
            ' The shared seam line is drawn again on this layer so the Side Front carries the same
            ' edge. Its waist end is the -X end of the second dart.
            Call AddLineBP(ArmscyeBottom, SideFUDartPoint)
            Call FilledRectangleMarking(SideFUDartPoint)
            Call AddLineBP(SideFUDartPoint, SideWaistLeftDart)

            ' The lower armhole from the moved ArmscyeBottom to the moved FArmDepth belongs to the
            ' Side Front.
            Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)

            ' Second WaistFit 3 check, using the moved FArmDepth.X.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            Call AddLineBP(FArmDepth, FSideWaist)
            ' Side seam length for the back panel routine to read.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Side Front grainline 1 toward -X of its waist dart end.
            dpP0.X = SideWaistLeftDart.X - 1
            dpP0.Y = FArmDepth.Y
            dpP1.X = SideWaistLeftDart.X - 1
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)

            ' The panel skirt receives both apexes and all four dart ends.
            Call DrawSheathPrincessPanelFrontSkirt(FUDartPoint, SideFUDartPoint, WaistRightDart, SideWaistRightDart, WaistLeftDart, SideWaistLeftDart, FSideWaist, FHip)

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LayerFrontStyle)

            ' Labels go near each piece: beside the second dart for the center panel and near the
            ' arm depth for the Side Front.
            dpP0.X = SideWaistRightDart.X + 1 / 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front Center Panel"
            Call DrawText(dpP0, LayerFrontSideStyle)

            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 103)

            ' Each of the three layers gets seams independently when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontStyle, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontSideStyle, colUSFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(103, colUSSFront, True)
            End If

            'separate pieces to one side
            Call GetSeparatePiecesFrontOffset(dpP0)
            ' The center panel moves by the returned offset and the Side Front 3 further toward
            ' -X; the Front stays.
            Call SeparatePieces(LayerFrontSideStyle, dpP0)
            dpP0.X = dpP0.X - 3
            Call SeparatePieces(103, dpP0)

            Exit Sub

        Catch ex As Exception
            Dim ErrorString As String
            ErrorString = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorString, ex)
        End Try

    End Sub

    '**************************************************************************************************************
    Friend Sub SheathPrincessPanelBack()
        '**************************************************************************************************************
        gActiveCAD.SetLayer(-1, LayerBackStyle)
        ' Princess panel back, with three pieces: Back, Back Center Panel (LayerBackSideStyle) and
        ' Side Back (LayerBackSideSideStyle). The second dart sits 3 toward +X, which is the
        ' side-seam direction on the back.
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        'get chest waist and hip amounts
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        ' Starting arm depth at Depth = Cb/2.
        Depth = udtMeas.Cb / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' The NumBTorsoDarts rule sets side waist X from hip less 1.5 or from waist.
        If udtStyle.NumBTorsoDarts > 0 Then
            BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))
        Else
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If
        BSideWaist.Y = 0

        BWDart = GetBackDartWidth(BWaist, BHip)
        ' Each of the two back darts removes half the total width.
        BWDart = BWDart / 2

        'calculate waist end of dart point distance along line
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistLeftDart.Y = 0
        ' With BUDartPoint.X -6 and halved BWDart 0.8, the second dart's ends are at -3.4 and
        ' -2.6.
        SideWaistLeftDart.X = BUDartPoint.X + 3 - BWDart / 2
        SideWaistLeftDart.Y = 0
        SideWaistRightDart.X = BUDartPoint.X + 3 + BWDart / 2
        SideWaistRightDart.Y = 0

        SideBUDartPoint.X = BUDartPoint.X + 3
        ' The second back apex is at the same Y as the main one, unlike the front where it is
        ' lower.
        SideBUDartPoint.Y = BUDartPoint.Y

        'calculate back arm depth based on front length and style fit
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' Shoulder dart globals are set here and read by the lines drawn below.
        Call CalcBackShoulderDarts()

        ' The neckline is drawn before its points are copied into ShoulderPt.
        Call DrawNecklineBack(BackFinLength, HemAllowance, LayerBackStyle, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        UarmMid.X = ShoulderPt.X - 1 / 8
        UarmMid.Y = ShoulderPt.Y - 3 / 4
        ' Only this variant also subtracts Armdrop from ArmscyeTop.Y, lowering the top of the side
        ' seam.
        ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth 'this works for backwards compatibility 
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4

        ' center back princess panel
        Call AddLineBP(gdpBNeckPt, gdpLeftBackDt) ' neck to dart
        ' Back piece: neck to the left shoulder leg, shoulder dart point to that leg, and the apex
        ' down to the waist.
        Call AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt) ' shoulder to dart
        Call AddLineBP(BUDartPoint, WaistLeftDart) ' dart to waist line
        ' Control point 1/4 higher in Y than the apex; the arc joins the shoulder dart point to
        ' BUDartPoint.
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 1 / 4
        Call AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 1 / 4
        dpP0.Y = WaistLeftDart.Y
        Call DrawNotch(WaistLeftDart, dpP0)

        ' The center panel starts here on LayerBackSideStyle.
        gActiveCAD.SetLayer(-1, LayerBackSideStyle)
        gActiveCAD.SetColor(-1, colUSBack)

        ' princess panel right back piece
        Call AddLineBP(gdpBShoulderDtPt, gdpRightBackDt) ' shoulder to right dart
        ' The center panel carries the right shoulder leg and the upper armhole to ArmscyeTop.
        Call AddLineBP(ShoulderPt, gdpRightBackDt) ' shoulder point to right dart
        Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        ' The same arc is drawn again so the center panel matches the Back's seam.
        Call AddLineBP(BUDartPoint, WaistRightDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 1 / 4
        Call AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 1 / 4
        dpP0.Y = WaistRightDart.Y
        Call DrawNotch(WaistRightDart, dpP0)
        ' Center panel grainline 1 toward +X of its waist dart end.
        dpP0.X = WaistRightDart.X + 1
        dpP0.Y = BArmDepth.Y
        dpP1.X = WaistRightDart.X + 1
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)

        ' The center panel's outer edge runs from ArmscyeTop to the second apex, then to its -X
        ' waist end.
        Call AddLineBP(ArmscyeTop, SideBUDartPoint)
        Call AddLineBP(SideBUDartPoint, SideWaistLeftDart)
        Call FilledCircleMarking(ArmscyeTop)

        ' The Side Back is drawn on LayerBackSideSideStyle.
        gActiveCAD.SetLayer(-1, LayerBackSideSideStyle)
        gActiveCAD.SetColor(-1, colUSSBack)
        ' Shared edge repeated for the Side Back, ending at the +X end of the second dart.
        Call AddLineBP(ArmscyeTop, SideBUDartPoint)
        Call AddLineBP(SideBUDartPoint, SideWaistRightDart)

        ' The lower armhole from ArmscyeTop to the adjusted BArmDepth belongs to the Side Back.
        Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        ' With WaistFit 3, BSideWaist takes BArmDepth's X, so the side seam is vertical.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If
        Call AddLineBP(BArmDepth, BSideWaist)

        ' Side Back grainline 2 toward -X and starting 2 lower in Y than the arm depth.
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)

        ' The panel back skirt receives both apexes and all four dart ends.
        Call DrawSheathPrincessPanelBackSkirt(BUDartPoint, SideBUDartPoint, WaistRightDart, SideWaistRightDart, WaistLeftDart, SideWaistLeftDart, BSideWaist, BHip)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, LayerBackStyle)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Back Center Panel"
        Call DrawText(dpP0, LayerBackSideStyle)

        ' The Side Back label is 3 toward -X and 2 lower than the arm depth.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Side Back"
        Call DrawText(dpP0, LayerBackSideSideStyle)

        ' Seams per layer when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackStyle, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackSideStyle, colUSBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackSideSideStyle, colUSSBack, True)
        End If

        'separate pieces to one side
        Call GetSeparatePiecesBackOffset(dpP0)
        ' The Side Back moves by the offset, the center panel 3 further, and the Back 6 further.
        ' An offset X of -10 gives -10, -13 and -16; gdBackXOffset keeps -16.
        Call SeparatePieces(LayerBackSideSideStyle, dpP0)

        gdSideBackXOffset = dpP0.X '   remember how far off this section is placed at
        dpP0.X = dpP0.X - 3
        Call SeparatePieces(LayerBackSideStyle, dpP0)
        dpP0.X = dpP0.X - 3
        Call SeparatePieces(LayerBackStyle, dpP0)

        gdBackXOffset = dpP0.X

    End Sub
	
    '**************************************************************************************************************
    Friend Sub SheathBandeauShoulderPrincessFront()
        '**************************************************************************************************************
        Try
            'set the layer for the front of the style
            gActiveCAD.SetLayer(-1, LayerFrontStyle)
            ' Bandeau princess front. The top is a straight edge 1 unit above the raised arm
            ' depth, from center front to the side. The seam's upper end collapses to a single
            ' point above FUDartPoint, and DrawAlternateCenterFront draws center front from
            ' CfNeckPt.
            gActiveCAD.SetColor(-1, colUFront)

            ' GetExtensions fills the front extension later passed to the center front routine.
            Call GetExtensions(FExtension, 0)
            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            'set so bottom of darts are 3" above waist
            Call BustCupAdjustment(BustAdj)

            'get dart point for upper front bodice piece using F body width dimensions
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            'get the amount to fold out of chest, waist and hip
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            ' Depth is half of Cb but is not used for drawing in this routine.
            Depth = udtMeas.Cb / 2

            'find side waist dart amount for princess seam
            ' NOTE: for princess seam there is no side waist dart

            FWDart = GetFrontDartWidth(FWaist, FHip)

            'Draw Side Front Princess seam
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' Beyond the bust adjustment, the arm depth moves 1/2 toward +X and 1/2 up in Y.
            FArmDepth.X = FArmDepth.X + 1 / 2
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2 + 1 / 2 'front bust point

            'calculate waist end of dart point distance along line
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            ' First WaistFit 3 alignment, taking the shifted arm depth X.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            ' Neck and shoulder points are copied directly from the globals; this routine does not
            ' draw the neckline itself.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'find shoulder dart point
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            ' ShoulderRight is placed here, but the top edge below redefines it.
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'locate dart legs in shoulder dart
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' These moves use ArmscyeTop, LArmMid and UarmMid without setting them first in this
            ' routine.
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            ' The moved FArmDepth becomes the side end of the top edge and the start of the side
            ' seam.
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            Call LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            Call LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            Call LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            'find center front point
            CfNeckPt.X = 0
            ' Center front is at X 0; the top begins 1 unit above the arm depth.
            CfNeckPt.Y = FArmDepth.Y + 1

            Call DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, HemAllowance, LayerFrontStyle, colUFront)

            ' Both seam ends are placed at the apex X and arm-depth Y, so the Front and Side Front
            ' meet at one point along the top.
            ShoulderRight.X = FUDartPoint.X
            ShoulderRight.Y = FArmDepth.Y
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y

            ' Front top edge from center front to above the seam point, both 1 unit above the arm
            ' depth.
            dpP0.X = 0
            dpP0.Y = FArmDepth.Y + 1
            dpP1.X = ShoulderRight.X
            dpP1.Y = ShoulderRight.Y + 1
            Call AddLineBP(dpP0, dpP1)

            ' A 1-unit vertical drop closes the Front top edge down to the seam point.
            dpP0.X = ShoulderRight.X
            dpP0.Y = ShoulderRight.Y + 1
            Call AddLineBP(dpP0, ShoulderRight)

            ' Markings along arm-depth level from the seam point to center front.
            dpP0.X = 0
            dpP0.Y = FArmDepth.Y
            Call DrawMarkings(ShoulderRight, dpP0)

            ' The Front seam runs straight from the top point through the apex to the right waist
            ' end.
            Call AddLineBP(ShoulderRight, FUDartPoint)
            Call AddLineBP(FUDartPoint, WaistRightDart)

            dpP1.X = WaistRightDart.X + 1 / 4
            dpP1.Y = WaistRightDart.Y
            Call DrawNotch(WaistRightDart, dpP1)

            'mark the dart legs
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)

            ' Only the waist leg gets a 2-unit mark in this variant; there is no rounded arc near
            ' the apex.
            Call FilledRectangleMarking(P1)

            ' Side Front layer: the mirror top edge from FArmDepth to the seam point, 1 unit up,
            ' with vertical closes at both ends.
            gActiveCAD.SetLayer(-1, LayerFrontSideStyle)
            gActiveCAD.SetColor(-1, colUSFront)

            dpP0.X = FArmDepth.X
            dpP0.Y = FArmDepth.Y + 1
            dpP1.X = ShoulderLeft.X
            dpP1.Y = ShoulderLeft.Y + 1
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = FArmDepth.X
            dpP0.Y = FArmDepth.Y + 1
            Call AddLineBP(dpP0, FArmDepth)

            dpP0.X = ShoulderLeft.X
            dpP0.Y = ShoulderLeft.Y + 1
            Call AddLineBP(dpP0, ShoulderLeft)

            ' Markings along the Side Front's arm-depth line.
            Call DrawMarkings(ShoulderLeft, FArmDepth)

            'mark the dart legs
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)

            Call FilledRectangleMarking(P1)

            'draw side waist dart
            Call AddLineBP(ShoulderLeft, FUDartPoint)
            ' The Side Front's seam goes from the top point and the left waist end straight to the
            ' apex.
            Call AddLineBP(WaistLeftDart, FUDartPoint)


            dpP1.X = WaistLeftDart.X - 1 / 4
            dpP1.Y = WaistLeftDart.Y
            ' Left waist notch 1/4 toward -X.
            Call DrawNotch(WaistLeftDart, dpP1)

            'draw side tuck dart
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            Call AddLineBP(FArmDepth, FSideWaist)
            ' Side seam length for the bandeau back's CalcBackArmDepth.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Grainline 3 to +X of the arm depth.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)

            ' Skirt continuation for both front pieces.
            Call DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            ' The Front label is only 1 to +X of the seam point here, and the Side Front label 2
            ' from the arm depth.
            dpP0.X = ShoulderRight.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LayerFrontStyle)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, LayerFrontSideStyle)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontStyle, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontSideStyle, colUSFront, True)
            End If

            ' Moves only the Side Front layer.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(LayerFrontSideStyle, dpP0)

            Exit Sub

        Catch ex As Exception
            Dim ErrorString As String
            ErrorString = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorString, ex)
        End Try

    End Sub

    '**************************************************************************************************************
    Friend Sub SheathBandeauShoulderPrincessBack()
        '**************************************************************************************************************
        gActiveCAD.SetLayer(-1, LayerBackStyle)
        ' Bandeau princess back. The arm depth is adjusted first, then a straight top edge is
        ' drawn 1 unit above it, from center back to the side, with the seam point directly above
        ' BUDartPoint.
        gActiveCAD.SetColor(-1, colUBack)

        Depth = udtMeas.Cb / 2

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        ' All three of chest, waist and hip are fetched; BChest sets the arm depth X and
        ' BWaist/BHip the dart and side waist.
        Call GetHip(FHip, BHip)
        'find side waist dart amount for princess seam
        BWDart = GetBackDartWidth(BWaist, BHip)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        'calculate waist end of dart point distance along line
        If udtStyle.NumBTorsoDarts > 0 Then
            ' The NumBTorsoDarts rule sets the side waist from hip less 1.5 or from waist.
            BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))
        Else
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If
        BSideWaist.Y = 0
        ' Waist dart ends around BUDartPoint.X; left for the Back, right for the Side Back.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        ' The arm depth is adjusted before CbNeckPt is derived from it, so the top edge follows
        ' the front side seam length.
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' Center back is at X -gdBodyWidth, 1 above the adjusted arm depth.
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = BArmDepth.Y + 1
        Call DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, LayerBackStyle, colUBack)

        ' The seam's top point is at the apex X and arm-depth Y.
        ShoulderRight.X = BUDartPoint.X
        ShoulderRight.Y = BArmDepth.Y
        ' Back top edge 1 above arm depth, from center back to above the seam point, with a 1-unit
        ' close down.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y + 1
        dpP1.X = ShoulderRight.X
        dpP1.Y = ShoulderRight.Y + 1
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = ShoulderRight.X
        dpP0.Y = ShoulderRight.Y + 1
        Call AddLineBP(dpP0, ShoulderRight)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        ' Markings along arm-depth level from center back to the seam point.
        Call DrawMarkings(dpP0, ShoulderRight)
        ' Back seam: top point through the apex to the left waist end.
        Call AddLineBP(ShoulderRight, BUDartPoint)

        Call AddLineBP(BUDartPoint, WaistLeftDart)
        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 1 / 4
        dpP0.Y = WaistLeftDart.Y
        Call DrawNotch(WaistLeftDart, dpP0)

        ' Side Back layer: mirror top edge from the seam point to the arm depth, 1 unit up, with
        ' vertical closes.
        gActiveCAD.SetLayer(-1, LayerBackSideStyle)
        gActiveCAD.SetColor(-1, colUSBack)
        dpP0.X = ShoulderRight.X
        dpP0.Y = ShoulderRight.Y + 1
        dpP1.X = BArmDepth.X
        dpP1.Y = BArmDepth.Y + 1
        Call AddLineBP(dpP0, dpP1)

        dpP1.X = BArmDepth.X
        dpP1.Y = BArmDepth.Y + 1
        Call AddLineBP(BArmDepth, dpP1)

        dpP0.X = ShoulderRight.X
        dpP0.Y = ShoulderRight.Y + 1
        Call AddLineBP(dpP0, ShoulderRight)

        ' Markings along the Side Back's arm-depth line.
        Call DrawMarkings(ShoulderRight, BArmDepth)

        ' Side Back seam from the top point through the apex to the right waist end.
        Call AddLineBP(ShoulderRight, BUDartPoint)
        Call AddLineBP(BUDartPoint, WaistRightDart)
        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 1 / 4
        dpP0.Y = WaistRightDart.Y
        Call DrawNotch(WaistRightDart, dpP0)

        ' WaistFit 3 alignment after the arm depth adjustment.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If

        Call AddLineBP(BArmDepth, BSideWaist)

        ' Grainline 3 toward -X of the arm depth.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)

        Call DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        dpP0.X = -(gdBodyWidth - 1)
        ' The Back label sits 1 above the apex in Y, since there is no Depth-level neckline here.
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Back"
        Call DrawText(dpP0, LayerBackStyle)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, LayerBackSideStyle)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackStyle, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackSideStyle, colUSBack, True)
        End If

        'separate pieces to one side
        Call GetSeparatePiecesBackOffset(dpP0)
        ' Side Back moved and recorded; Back moved 3 further and recorded.
        Call SeparatePieces(LayerBackSideStyle, dpP0)

        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        Call SeparatePieces(LayerBackStyle, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

	
    '**************************************************************************************************************
    Friend Sub SheathPanelFront()
        '**************************************************************************************************************
        Try
            'set the layer for the front of the style
            gActiveCAD.SetLayer(-1, LayerFrontStyle)
            ' Panel front without a bust dart. The Front runs straight from its armhole point down
            ' to the hem, then SheathPanelBack and SheathSidePanel continue. They rely on
            ' FArmDepth, gdFArmTop and gdFHemline set here.
            gActiveCAD.SetColor(-1, colUFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            'set so bottom of darts are 3" above waist
            Call BustCupAdjustment(BustAdj)

            'get dart point for upper front bodice piece using F body width dimensions
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            'get the amount to fold out of chest, waist and hip
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)


            ' Depth here is Cf - Cb/3 - 7/4. For example, Cf 16 and Cb 15 give 16 - 5 - 1.75 =
            ' 9.25.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 7 / 4

            ' The wider of hip or chest, each with its ease, divided by 4. Hip 38 + 2 = 40 beats
            ' chest 36 + 3 = 39, giving FChest 10.
            If udtMeas.HipCir + udtSetting.HipEase > (udtMeas.ChestCir + udtSetting.ChestEase) Then
                FChest = (udtMeas.HipCir + udtSetting.HipEase) / 4
            Else
                FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            End If

            ' The arm depth is at X -FChest, with Y reduced by Armdrop and raised by twice the
            ' bust adjustment.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop + BustAdj * 2

            Call DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, LayerFrontStyle, colUFront)

            ' Neck and shoulder points are copied after DrawNecklineFront, then shifted locally
            ' for the ShoulderLength settings.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 1 / 4 'adjust because of shoulder length setting
            End If

            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt) 'subtract starts the distance at the neckpoint
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' Armhole guides from the adjusted shoulder, with ArmscyeTop at the shoulder–arm depth
            ' midpoint plus FChestLevel.
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4

            'draw front armhole
            Call AddLineBP(ShoulderPt, NeckPt)
            ' gdFArmTop is the upper armhole arc length; SheathSidePanel adds the lower part to
            ' make gdFArmLength.
            Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

            ' The side edge runs from ArmscyeTop to a waist point 1/2 to +X at Y 0 (control 1/20
            ' over and 1/4 lower). A second arc goes out to ArmscyeTop.X at the hem. ArmscyeTop.X
            ' -7 puts the waist point at -6.5.
            Call FilledRectangleMarking(ArmscyeTop)
            dpP1.X = ArmscyeTop.X + 1 / 20
            dpP1.Y = ArmscyeTop.Y - 1 / 4
            dpP2.X = ArmscyeTop.X + 1 / 2
            dpP2.Y = 0
            Call AddArcBP(dpP2, dpP1, ArmscyeTop)
            dpP0.X = ArmscyeTop.X + 1 / 2
            dpP0.Y = 0
            dpP1.X = ArmscyeTop.X
            dpP1.Y = FrontFinLength + 1 / 4
            dpP2.X = ArmscyeTop.X
            dpP2.Y = FrontFinLength
            Call AddArcBP(dpP0, dpP1, dpP2)

            Select Case udtStyle.ULength 'only add hemline for long sleeves or pants
                ' ULength 1 or 2 gives a plain hem line; any other value gets a spliced hem.
                Case 1, 2
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = ArmscyeTop.X
                    dpP1.Y = FrontFinLength
                    Call AddLineBP(dpP0, dpP1)

                Case Else
                    'splice in hemline
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = ArmscyeTop.X
                    dpP1.Y = FrontFinLength
                    Call DrawHemline(dpP0, dpP1)

                    ' gdFHemline holds the Front hem width; SheathSidePanel later adds half the
                    ' side panel hem.
                    gdFHemline = LINELENGTH(dpP0, dpP1)

                    If udtSetting.SeamAll > 0 Then
                        ' Hem seam lines sit SeamAll in from the side and HemWidth from the hem.
                        ' With ArmscyeTop.X -7, SeamAll 0.5 and HemWidth 2, the vertical runs at X
                        ' -7.5 from FrontFinLength to FrontFinLength - 2.
                        dpP0.X = ArmscyeTop.X - udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = dpP0.X
                        dpP1.Y = FrontFinLength - udtSetting.HemWidth
                        Call DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = FrontFinLength - udtSetting.HemWidth
                        dpP1.X = ArmscyeTop.X - udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - udtSetting.HemWidth
                        Call DrawHemlineSeam(dpP0, dpP1)
                    End If
            End Select

            ' Front seam allowance when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontStyle, colUFront, True)
            End If

            ' The Front label is centered between center front and ArmscyeTop.X, at its Y.
            dpP0.X = ArmscyeTop.X / 2
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LayerFrontStyle)

            ' ArmscyeTop is passed on as the front armhole point; the side panel starts its front
            ' armhole curve there.
            Call SheathPanelBack(ArmscyeTop)

            Exit Sub

        Catch ex As Exception
            Dim ErrorString As String
            ErrorString = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorString, ex)
        End Try

    End Sub
    '**************************************************************************************************************
	Friend Sub SheathPanelBack(ByVal FArmPoint As Point2d)
        '**************************************************************************************************************
        gActiveCAD.SetLayer(-1, LayerBackStyle)
        ' Panel back. It mirrors SheathPanelFront on the back layer, then passes both armhole
        ' points to SheathSidePanel, which draws the panel between front and back.
        gActiveCAD.SetColor(-1, colUBack)

        'draws the shape for a sheath back with princess dart, at the waist
        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        ' Depth is Cb/2 here, not the front's formula.
        Depth = udtMeas.Cb / 2

        ' The same wider-of-hip-or-chest rule as the front, stored in BChest.
        If udtMeas.HipCir + udtSetting.HipEase > (udtMeas.ChestCir + udtSetting.ChestEase) Then
            BChest = (udtMeas.HipCir + udtSetting.HipEase) / 4
        Else
            BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        End If

        ' The back arm depth is measured from center back and lowered by Armdrop.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        ' The neckline is drawn before its shoulder and neck points are copied; the layer is set
        ' again afterwards.
        Call DrawNecklineBack(BackFinLength, HemAllowance, LayerBackStyle, colUBack)



        gActiveCAD.SetLayer(-1, LayerBackStyle)
        gActiveCAD.SetColor(-1, colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Back shoulder line from the copied neck and shoulder points.
        Call DrawBackShoulderLine(BNeckPt, ShoulderPt)

        ' Mirrored guides: 1/8 toward -X and 3/4 lower than the shoulder, with ArmscyeTop at the
        ' midpoint plus BChestLevel.
        UarmMid.X = ShoulderPt.X - 1 / 8
        UarmMid.Y = ShoulderPt.Y - 3 / 4
        ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        ' gdBArmTop is the upper back armhole length; SheathSidePanel adds the lower part.
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        Call FilledCircleMarking(ArmscyeTop)
        ' Mirror of the front side edge: a waist point 1/2 toward -X of ArmscyeTop at Y 0, then an
        ' arc out to the hem.
        dpP1.X = ArmscyeTop.X - 1 / 20
        dpP1.Y = ArmscyeTop.Y - 1 / 4
        dpP2.X = ArmscyeTop.X - 1 / 2
        dpP2.Y = 0
        Call AddArcBP(dpP2, dpP1, ArmscyeTop)
        dpP0.X = ArmscyeTop.X - 1 / 2
        dpP0.Y = 0
        dpP1.X = ArmscyeTop.X
        dpP1.Y = FrontFinLength + 1 / 4
        dpP2.X = ArmscyeTop.X
        dpP2.Y = FrontFinLength
        Call AddArcBP(dpP0, dpP1, dpP2)
		
        Select Case udtStyle.ULength
				
            ' ULength 1 or 2 gets a plain hem from center back to ArmscyeTop.X; others get a
            ' spliced hem.
            Case 1, 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = FrontFinLength
                dpP1.X = ArmscyeTop.X
                dpP1.Y = FrontFinLength
                Call AddLineBP(dpP0, dpP1)
					
            Case Else
						
                'splice in hemline
                dpP0.X = -gdBodyWidth
                dpP0.Y = FrontFinLength
                dpP1.X = ArmscyeTop.X
                dpP1.Y = FrontFinLength
                Call DrawHemline(dpP0, dpP1)
						
                ' gdBHemline holds the Back hem width before the side panel's half is added.
                gdBHemline = LINELENGTH(dpP0, dpP1)
						
                If udtSetting.SeamAll > 0 Then
                    ' Hem seam lines SeamAll to +X of ArmscyeTop and HemWidth from the hem,
                    ' mirroring the front.
                    dpP0.X = ArmscyeTop.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = ArmscyeTop.X + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    Call DrawHemlineSeam(dpP0, dpP1)
							
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = FrontFinLength - udtSetting.HemWidth
                    dpP1.X = ArmscyeTop.X + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    Call DrawHemlineSeam(dpP0, dpP1)
                End If
				
        End Select

        ' Back seam allowance when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackStyle, colUBack, True)
        End If

        ' Back label 2 in from center back at Depth.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, LayerBackStyle)

        'move back piece so that the armscye top point is in the center
        dpP0.X = ArmscyeTop.X
        ' The offset passed is ArmscyeTop.X with Y 0.
        dpP0.Y = 0
        Call SeparatePieces(LayerBackStyle, dpP0)

        'Call the subroutine to draw the back panel
        Dim BArmPoint As Point2d
        ' BArmPoint copies ArmscyeTop's unmoved coordinates, because SeparatePieces is given only
        ' dpP0.
        BArmPoint.X = ArmscyeTop.X
        BArmPoint.Y = ArmscyeTop.Y
        Call SheathSidePanel(FArmPoint, BArmPoint)

    End Sub
	
    '**************************************************************************************************************
	Friend Sub SheathSidePanel(ByVal FArmPoint As Point2d, ByVal BArmPoint As Point2d)
        '**************************************************************************************************************

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        ' Side panel between the front and back armhole points. It draws the lower armhole curves
        ' to the shared arm depth, straight verticals to the hem and the hem. It completes
        ' gdFArmLength, gdBArmLength and both hemline totals from the values the two panel
        ' routines left.
        If udtMeas.HipCir + udtSetting.HipEase > (udtMeas.ChestCir + udtSetting.ChestEase) Then
            ' FChest is recalculated with the same hip-or-chest rule as the panel front.
            FChest = (udtMeas.HipCir + udtSetting.HipEase) / 4
        Else
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        End If

        'Draw the back side panel if the length is longer than short
        gActiveCAD.SetLayer(-1, LayerFrontSideStyle)
        ' The whole side panel is drawn on LayerFrontSideStyle.
        gActiveCAD.SetColor(-1, colUSFront)


        ' Control point 0.01 toward -X and 1/4 lower in Y than the front armhole point. The arc
        ' ends at the FArmDepth left by SheathPanelFront.
        dpP1.X = FArmPoint.X - 0.01
        dpP1.Y = FArmPoint.Y - 1 / 4

        Call AddArcBP(FArmPoint, dpP1, FArmDepth)
        gdFArmBot = LENGTHOFARC(FArmPoint, dpP1, FArmDepth)
        ' Full front armhole length: the upper arc from the panel front plus this lower arc.
        gdFArmLength = gdFArmTop + gdFArmBot
        Call FilledRectangleMarking(FArmPoint)

        dpP1.X = FArmPoint.X
        dpP1.Y = FrontFinLength
        ' Front edge of the panel, straight down from the armhole point to the finished length.
        Call AddLineBP(FArmPoint, dpP1) 'side seam back

        'moving backarm depth to pattern add armhole to find backarmdepth 

        Dim Xdiff As Double
        ' Shift between the front and back arm depths. FArmDepth.X -10 and BArmDepth.X -3 give -7,
        ' so BArmPoint moves 7 toward -X, into the panel's frame.
        Xdiff = FArmDepth.X - BArmDepth.X
        BArmDepth.X += Xdiff
        BArmPoint.X += Xdiff

        ' The back lower armhole also ends at FArmDepth, so both curves meet at one notch point.
        dpP1.X = BArmPoint.X + 0.01
        dpP1.Y = BArmPoint.Y - 1 / 4
        Call AddArcBP(BArmPoint, dpP1, FArmDepth)
        gdBArmBot = LENGTHOFARC(BArmPoint, dpP1, FArmDepth)
        ' Full back armhole length: the upper back arc plus this lower arc.
        gdBArmLength = gdBArmTop + gdBArmBot
        Call FilledCircleMarking(BArmPoint)

        dpP0.X = BArmPoint.X
        dpP0.Y = 0
        dpP1.X = BArmPoint.X
        dpP1.Y = FrontFinLength
        ' Back edge of the panel, straight down from the shifted back armhole point.
        Call AddLineBP(BArmPoint, dpP1)

        ' Notch 1/4 lower in Y than the shared arm depth point.
        dpP1.X = FArmDepth.X
        dpP1.Y = FArmDepth.Y - 1 / 4
        Call DrawNotch(FArmDepth, dpP1)

        ' Grainline through the arm depth, from 1 above it to 2 past the finished length.
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y - 1
        dpP1.X = FArmDepth.X
        dpP1.Y = FrontFinLength + 2
        Call DrawGrainline(dpP0, dpP1)

        Select Case udtStyle.ULength
				
            ' ULength 1 or 2 gets a plain hem between the two edges; others get a spliced hem.
            Case 1, 2
                dpP0.X = FArmPoint.X
                dpP0.Y = FrontFinLength
                dpP1.X = BArmPoint.X
                dpP1.Y = FrontFinLength
                Call AddLineBP(dpP0, dpP1)
					
            Case Else

                'splice in hemline
                dpP0.X = FArmPoint.X
                dpP0.Y = FrontFinLength
                dpP1.X = BArmPoint.X
                dpP1.Y = FrontFinLength
                Call DrawHemline(dpP0, dpP1)
                ' LegLength holds the side panel's hem width for the totals below.
                LegLength = LINELENGTH(dpP0, dpP1)
						
                If udtSetting.SeamAll > 0 Then
                    ' Hem seam verticals are SeamAll inside each panel edge, joined by a line
                    ' HemWidth from the hem.
                    dpP0.X = FArmPoint.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = FArmPoint.X + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    Call DrawHemlineSeam(dpP0, dpP1)
							
                    dpP0.X = BArmPoint.X - udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = BArmPoint.X - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    Call DrawHemlineSeam(dpP0, dpP1)
							
                    dpP0.X = FArmPoint.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength - udtSetting.HemWidth
                    dpP1.X = BArmPoint.X - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    Call DrawHemlineSeam(dpP0, dpP1)
                End If
				
        End Select

        ' Half the panel hem is credited to the front total and half to the back. A 6-unit panel
        ' hem adds 3 to each.
        gdFHemline = gdFHemline + LegLength / 2
        gdBHemline = gdBHemline + LegLength / 2

        ' Side panel seam allowance when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerFrontSideStyle, colUSFront, True)
        End If

        dpP0.X = BArmPoint.X + 1
        dpP0.Y = FArmDepth.Y - 2
        gsPieceName = "Side Panel"
        Call DrawText(dpP0, LayerFrontSideStyle)

        ' The panel is moved by -(6 + ChestEase/2) in X; ChestEase 3 gives -7.5.
        dpP0.X = -(6 + udtSetting.ChestEase / 2)
        dpP0.Y = 0
        Call SeparatePieces(LayerFrontSideStyle, dpP0)

    End Sub

    '**************************************************************************************************************
    Friend Sub SheathOffShoulderArmscyePrincessFront()
        '**************************************************************************************************************
        Try
            'set the layer for the front of the style
            gActiveCAD.SetLayer(-1, LayerFrontStyle)
            ' Off-shoulder armhole princess front. CalcNeckline and CalcNeckShoulderPoints set the
            ' neck and shoulder globals. OffShoulderFrontNeckline draws the top from a point
            ' StrapWidth to +X of ArmscyeTop, and the seam runs from ArmscyeTop to the waist.
            gActiveCAD.SetColor(-1, colUFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            'set so bottom of darts are 3" above waist
            Call BustCupAdjustment(BustAdj)

            'get dart point for upper front bodice piece using F body width dimensions
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            'get the amount to fold out of chest, waist and hip
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            'Draw Side Front Princess seam
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' The angle is taken before the bust raise on the next line, as in the other fronts.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            Depth = udtMeas.Cb / 2
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2 'front bust point

            ' Waist dart width, split evenly around the apex below.
            FWDart = GetFrontDartWidth(FWaist, FHip)

            'calculate waist end of dart point distance along line
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            'find shoulder dart point
            Call CalcNeckline()
            ' The shoulder points set by these calls are read immediately below by ArmscyeTop.
            Call CalcNeckShoulderPoints(BustAdj)

            ' ArmscyeTop comes straight from gdpFShldPt with 3/8 in X. Its Y adds FChestLevel plus
            ' twice BustAdj to the shoulder–arm depth midpoint. Shoulder Y 16, arm depth 9, level
            ' 0 and BustAdj 0.25 give 13.
            ArmscyeTop.X = gdpFShldPt.X + 3 / 8 - udtSetting.FChestWidth
            ArmscyeTop.Y = gdpFShldPt.Y - (gdpFShldPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel + BustAdj * 2
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4

            ' The neckline starts StrapWidth to +X of ArmscyeTop at the same Y.
            dpP0.X = ArmscyeTop.X + udtSetting.StrapWidth
            dpP0.Y = ArmscyeTop.Y

            Call OffShoulderFrontNeckline(dpP0, FrontFinLength, LayerFrontStyle, colUFront)

            ' Neck and shoulder points are copied after the off-shoulder neckline call.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            'find shoulder dart point
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The shoulder dart point is placed, but the seam in this variant goes to ArmscyeTop.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'locate dart legs in shoulder dart
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' ArmscyeBottom is the moved armhole point and the Side Front's end of the seam.
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' The Front top closes with a short segment of StrapWidth back to ArmscyeTop, then the
            ' seam descends to the apex.
            dpP0.X = ArmscyeTop.X + udtSetting.StrapWidth
            dpP0.Y = ArmscyeTop.Y
            Call AddLineBP(dpP0, ArmscyeTop)

            Call AddLineBP(ArmscyeTop, FUDartPoint)

            'draw center front waist dart
            Call AddLineBP(WaistRightDart, FUDartPoint)
            ' Right waist notch 1/4 toward +X.
            dpP1.X = WaistRightDart.X + 1 / 4
            dpP1.Y = WaistRightDart.Y
            Call DrawNotch(WaistRightDart, dpP1)
            'mark the dart legs
            Call Locate(FUDartPoint, ArmscyeTop, 2, P0)
            ' Front match marks 2 units along each leg.
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' The Side Front takes the lower armhole, from ArmscyeBottom to the moved arm depth.
            gActiveCAD.SetLayer(-1, LayerFrontSideStyle)
            gActiveCAD.SetColor(-1, colUSFront)
            Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)

            'mark the dart legs
            Call Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            ' 2-unit marks and the 1.75 arc point for the rounded seam near the apex.
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            'draw side waist dart
            Call AddLineBP(ArmscyeBottom, P0)
            ' Legs drawn only to the marks, closed by arc P0–P2–P1.
            Call AddLineBP(WaistLeftDart, P1)

            dpP1.X = WaistLeftDart.X - 1 / 4
            dpP1.Y = WaistLeftDart.Y
            Call DrawNotch(WaistLeftDart, dpP1)

            Call AddArcBP(P0, P2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' WaistFit 3 alignment using the moved arm depth.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            'draw side tuck dart
            Call AddLineBP(FArmDepth, FSideWaist)

            ' Side seam length for the off-shoulder back.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Grainline 3 to +X of the arm depth.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)

            ' Skirt continuation for both front pieces.
            Call DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            ' The Front label sits 1/2 to +X of the right waist end, since there is no shoulder
            ' dart reference here.
            dpP0.X = WaistRightDart.X + 1 / 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LayerFrontStyle)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, LayerFrontSideStyle)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontStyle, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontSideStyle, colUSFront, True)
            End If

            ' Moves only the Side Front layer.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(LayerFrontSideStyle, dpP0)

            Exit Sub
        Catch ex As Exception
            Dim ErrorString As String
            ErrorString = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorString, ex)
        End Try

    End Sub
	
    '**************************************************************************************************************
    Friend Sub SheathOffShoulderArmscyePrincessBack()
        '**************************************************************************************************************

        gActiveCAD.SetLayer(-1, LayerBackStyle)
        ' Off-shoulder armhole princess back. ArmscyeTop comes straight from the back shoulder
        ' global, and OffShoulderBackNeckline draws the top from it. The arm depth is adjusted
        ' only after the Back piece is drawn, before the Side Back armhole.
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        'get chest waist and hip amounts
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        'find side waist dart amount for princess seam
        Call GetBackSideWaist(BChest, BWaist, BSideWaist)
        Depth = udtMeas.Cb / 2 'garment back depth
        BWDart = GetBackDartWidth(BWaist, BHip)
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' Starting arm depth at Depth from the back chest X.
        BArmDepth.Y = Depth

        'calculate waist end of dart point distance along line
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        ' Left dart end for the Back, right for the Side Back.
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        'draw the back neckline and shoulder line


        ArmscyeTop.X = gdpBShldPt.X - 3 / 8 + udtSetting.BChestWidth
        ' ArmscyeTop is 3/8 toward -X of the shoulder plus BChestWidth, at the shoulder–arm depth
        ' midpoint with no BChestLevel added.
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - BArmDepth.Y) / 2

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4

        ' Shoulder dart globals are computed before the neckline that starts at ArmscyeTop.
        Call CalcBackShoulderDarts()
        Call OffShoulderBackNeckline(ArmscyeTop, BackFinLength, LayerBackStyle, colUBack)

        ' Back piece: apex to the left waist end, then an arc up to ArmscyeTop.
        Call AddLineBP(BUDartPoint, WaistLeftDart)

        ' This arc's control point is 1/4 toward -X and 1/10 lower than ArmscyeTop.
        dpP1.X = ArmscyeTop.X - 1 / 4
        dpP1.Y = ArmscyeTop.Y - 1 / 10
        Call AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 1 / 4
        dpP0.Y = WaistLeftDart.Y
        Call DrawNotch(WaistLeftDart, dpP0)


        ' Side Back layer from here on.
        gActiveCAD.SetLayer(-1, LayerBackSideStyle)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The arm depth is adjusted from the front side seam length; only the X is then replaced,
        ' 1/4 wider than the front.
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        'back depth is 1/4" wider than the front
        BArmDepth.X = -(gdBodyWidth - (BChest + 1 / 4))

        ' The lower back armhole runs from ArmscyeTop to the widened arm depth, with a circle at
        ' ArmscyeTop.
        Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
        Call FilledCircleMarking(ArmscyeTop)
        Call AddLineBP(BUDartPoint, WaistRightDart)

        ' The Side Back's seam arc uses a control point 1/4 higher in Y than the apex, not the
        ' Back's control point.
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 1 / 4
        Call AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 1 / 4
        dpP0.Y = WaistRightDart.Y
        Call DrawNotch(WaistRightDart, dpP0)

        ' WaistFit 3 alignment after the width adjustment.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If
        Call AddLineBP(BArmDepth, BSideWaist)

        ' Grainline 3 toward -X of the arm depth.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)

        ' Back skirt continuation.
        Call DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        ' Back label 1 in from center back at Depth.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, LayerBackStyle)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, LayerBackSideStyle)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackStyle, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackSideStyle, colUSBack, True)
        End If

        'separate pieces to one side
        Call GetSeparatePiecesBackOffset(dpP0)
        ' Side Back moved and recorded; Back moved 3 further with Y reset to 0 and recorded.
        Call SeparatePieces(LayerBackSideStyle, dpP0)

        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        Call SeparatePieces(LayerBackStyle, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    '**************************************************************************************************************
    Friend Sub HalterSheathArmscyePrincessFront()
        '**************************************************************************************************************
        Try
            'set the layer for the front of the style
            gActiveCAD.SetLayer(-1, LayerFrontStyle)
            ' Halter armhole princess front. The shoulder is cut to 1.5 from the neck at
            ' NewShoulder. FindArcInt finds where the seam line meets a new armhole arc from the
            ' lowered side point, and the seam top and armhole are redrawn from that intersection.
            gActiveCAD.SetColor(-1, colUFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            'set so bottom of darts are 3" above waist
            Call BustCupAdjustment(BustAdj)

            'get dart point for upper front bodice piece using F body width dimensions
            Call GetFrontDartPoint(FUDartPoint, dpP0)

            'get the amount to fold out of chest, waist and hip
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            ' Dart width is taken before the side dart so both feed the waist points below.
            FWDart = GetFrontDartWidth(FWaist, FHip)

            'Draw Side Front Princess seam
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Twice BustAdj raises the arm depth before the angle-based moves.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            Depth = udtMeas.Cb / 2

            ' Neck and shoulder points are copied here, before DrawNecklineFront is called further
            ' down.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Armhole guides from the shoulder, with ArmscyeTop at the shoulder–arm depth midpoint
            ' plus FChestLevel.
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            ' Front shoulder length is recorded before the shoulder is shortened.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'find shoulder dart point
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            ' ShoulderRight is used only to position the Front label.
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'locate dart legs in shoulder dart
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' ArmscyeBottom is the moved armhole point; it is re-placed after the intersection
            ' below.
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            ' FArmDepth is moved here, then moved again toward the side waist.
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            'calculate waist end of dart point distance along line
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            ' Dart ends FWDart/2 either side of the apex at waist level.
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            'draw front neckline
            Call DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, LayerFrontStyle, colUFront)


            ' NewShoulder is 1.5 from the neck along the shoulder; only this part of the shoulder
            ' line is drawn.
            Call Locate(NeckPt, ShoulderPt, 1.5, NewShoulder)
            Call AddLineBP(NeckPt, NewShoulder)
            ' FArmDepth moves 0.5 along the side seam toward FSideWaist, then 1/2 toward +X.
            Call Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 1 / 2
            ' This control point, 1/4 to +X and 0.15 higher than FArmDepth, shapes the arc tested
            ' by FindArcInt.
            dpP1.X = FArmDepth.X + 1 / 4
            dpP1.Y = FArmDepth.Y + 0.15
            ' FindArcInt gets the seam line from FUDartPoint through ArmscyeTop and the arc
            ' FArmDepth–dpP1–NewShoulder. Its first point replaces ArmscyeTop, P0 gets a second
            ' point, and lReturnVal receives the status.
            Call FindArcInt(FUDartPoint, ArmscyeTop, FArmDepth, dpP1, NewShoulder, ArmscyeTop, P0, lReturnVal)

            ' Locate gets -1 as its distance here, with FUDartPoint as the direction point; the
            ' result replaces ArmscyeTop before its leg length is measured.
            Call Locate(ArmscyeTop, FUDartPoint, -1, ArmscyeTop)

            ' ArmscyeBottom is moved to the same distance from the apex as the new ArmscyeTop, so
            ' both seam legs have equal length.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call Locate(FUDartPoint, ArmscyeBottom, LegLength, ArmscyeBottom)

            ' The Front seam runs up from the apex to the new ArmscyeTop.
            Call AddLineBP(ArmscyeTop, FUDartPoint)

            ' The Front armhole arc runs from NewShoulder to ArmscyeTop, with a control point 1/8
            ' toward -X and 3/4 lower than NewShoulder.
            dpP1.X = NewShoulder.X - 1 / 8
            dpP1.Y = NewShoulder.Y - 3 / 4
            Call AddArcBP(NewShoulder, dpP1, ArmscyeTop)

            'draw side waist dart
            Call AddLineBP(WaistRightDart, FUDartPoint)

            ' Right waist notch 1/4 toward +X.
            dpP1.X = WaistRightDart.X + 1 / 4
            dpP1.Y = WaistRightDart.Y
            Call DrawNotch(WaistRightDart, dpP1)

            'mark the dart legs
            Call Locate(FUDartPoint, ArmscyeTop, 2, P0)
            ' Front match marks 2 units along the upper and waist legs.
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' The Side Front layer takes the halter side edge, side seam and its seam legs.
            gActiveCAD.SetLayer(-1, LayerFrontSideStyle)
            gActiveCAD.SetColor(-1, colUSFront)

            ' Same control offsets as the FindArcInt arc, but ending at ArmscyeBottom on the side
            ' piece.
            dpP1.X = FArmDepth.X + 1 / 4
            dpP1.Y = FArmDepth.Y + 0.15
            Call AddArcBP(FArmDepth, dpP1, ArmscyeBottom) ' side seam and shoulder

            ' WaistFit 3 alignment using the twice-moved arm depth.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            Call AddLineBP(FArmDepth, FSideWaist)

            'mark the dart legs
            Call Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            ' 2-unit marks and the 1.75 arc point for the rounded seam near the apex.
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            'draw side tuck dart
            Call AddLineBP(ArmscyeBottom, P0)
            ' Legs drawn only to the marks, closed by arc P0–P2–P1.
            Call AddLineBP(WaistLeftDart, P1)

            dpP1.X = WaistLeftDart.X - 1 / 4
            dpP1.Y = WaistLeftDart.Y
            Call DrawNotch(WaistLeftDart, dpP1)

            Call AddArcBP(P0, P2, P1)

            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' Side seam length is taken after both FArmDepth moves; the halter back does not call
            ' CalcBackArmDepth.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Grainline 3 to +X of the arm depth.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)

            ' Skirt continuation for both front pieces.
            Call DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            ' Labels placed relative to ShoulderRight and the arm depth.
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LayerFrontStyle)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, LayerFrontSideStyle)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontStyle, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(LayerFrontSideStyle, colUSFront, True)
            End If

            ' Moves only the Side Front layer.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(LayerFrontSideStyle, dpP0)

            Exit Sub

        Catch ex As Exception
            Dim ErrorString As String
            ErrorString = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorString, ex)
        End Try

    End Sub

    '**************************************************************************************************************
    Friend Sub HalterSheathArmscyePrincessBack()
        '**************************************************************************************************************
        gActiveCAD.SetLayer(-1, LayerBackStyle)
        ' Halter armhole princess back. The top edge is a straight line from center back to the
        ' dart point, both 2 lower in Y than the arm depth. The Side Back's upper edge is an arc
        ' from the arm depth to that point.
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        ' Nothing is passed in place of the lower back dart point.
        Call GetBackDartPoint(BUDartPoint, Nothing)

        Call GetBackSideWaist(BChest, BWaist, BSideWaist)
        ' Dart width for the waist ends placed around BUDartPoint.X.
        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cb / 2 'garment back depth

        BArmDepth.X = -(gdBodyWidth - BChest)
        ' The arm depth stays at Depth; there is no CalcBackArmDepth call in this variant.
        BArmDepth.Y = Depth

        'calculate waist end of dart point distance along line
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        ' Left end goes to the Back, right to the Side Back.
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        CbNeckPt.X = -gdBodyWidth
        ' CbNeckPt is at center back, 2 lower in Y than the arm depth. BUDartPoint.Y is forced to
        ' match, so the top edge is level: arm depth Y 9 puts both at 7.
        CbNeckPt.Y = BArmDepth.Y - 2
        BUDartPoint.Y = CbNeckPt.Y
        ' DrawAlternateCenterBack starts center back at CbNeckPt, not at a neckline.
        Call DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, LayerBackStyle, colUBack)

        ' Back piece: the level top edge, then the seam straight down to the left waist end.
        Call AddLineBP(CbNeckPt, BUDartPoint)
        Call AddLineBP(BUDartPoint, WaistLeftDart)

        dpP0.X = WaistLeftDart.X - 1 / 4
        dpP0.Y = WaistLeftDart.Y
        Call DrawNotch(WaistLeftDart, dpP0)

        ' Side Back layer from here on.
        gActiveCAD.SetLayer(-1, LayerBackSideStyle)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The Side Back's upper edge is an arc from the arm depth to the apex, with a control
        ' point 1/4 toward +X of the apex at its Y.
        dpP1.X = BUDartPoint.X + 1 / 4
        dpP1.Y = BUDartPoint.Y
        Call AddArcBP(BArmDepth, dpP1, BUDartPoint)

        ' Side Back seam down to the right waist end, notched 1/4 toward +X.
        Call AddLineBP(BUDartPoint, WaistRightDart)

        dpP0.X = WaistRightDart.X + 1 / 4
        dpP0.Y = WaistRightDart.Y
        Call DrawNotch(WaistRightDart, dpP0)

        ' Grainline 3 toward -X and 2 lower than the arm depth, ending at FrontFinLength + 3.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FrontFinLength + 3
        Call DrawGrainline(dpP0, dpP1)

        ' WaistFit 3 makes the back side seam vertical at the arm depth X.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If
        Call AddLineBP(BArmDepth, BSideWaist)

        ' Back skirt continuation.
        Call DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        dpP0.X = -(gdBodyWidth - 1)
        ' Both labels sit 2 lower in Y than CbNeckPt.
        dpP0.Y = CbNeckPt.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, LayerBackStyle)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = CbNeckPt.Y - 2
        gsPieceName = "Side Back"
        Call DrawText(dpP0, LayerBackSideStyle)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackStyle, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerBackSideStyle, colUSBack, True)
        End If

        'separate pieces to one side
        Call GetSeparatePiecesBackOffset(dpP0)
        ' Side Back moved and recorded; Back moved 3 further and recorded.
        Call SeparatePieces(LayerBackSideStyle, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        Call SeparatePieces(LayerBackStyle, dpP0)

        gdBackXOffset = dpP0.X

    End Sub
End Module
