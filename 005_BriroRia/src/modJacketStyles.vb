' Drafts several upper-body garment styles, namely capes, a capelet, a jeans jacket, shrugs, a
' bolero and hooded pieces, into the active CAD drawing, with one Friend Sub per style. Each front
' routine sets the layer and colour and derives widths and depths from udtMeas and udtSetting. It
' then draws its outline with line and arc calls, adds seams when SeamAll is positive, and finally
' calls the matching back routine, plus the hood routine where the style has one. The back
' routines read what the front left in module fields and globals, such as shoulder length, side
' seam length, neck points, FChest and Depth, so they depend on running after their front. Each
' piece lives on its own numbered layer, which AddSeams and SeparatePieces act on one at a time.
' Fronts are drawn leftward from center front at X 0, and backs rightward from center back at X
' -gdBodyWidth.
Imports System
Imports CADEngineCameo.NET
Imports PLUSManaged
Module modJacketStyles
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last; a drawn center line gets mirror-line data only when
    ''' this is True.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' CfNeckPt is the overlap shrug's center-front neck point; ShldNeck and ShldArm are the ends
    ''' of the back shoulder reference line in HoodedJacketBack, from which the back neck and
    ''' shoulder points are located.
    ''' </summary>
    Private CfNeckPt, ShldNeck, ShldArm As Point2d

    ''' <summary>
    ''' Back neck width in HoodedJacketBack, ((NeckCir + 1) / 2 - 1) / 2; a 15 neck gives (8 - 1) /
    ''' 2 = 3.5.
    ''' </summary>
    Private Neck As Double
    ''' <summary>
    ''' Hem heights on the Y axis: the jeans jacket caps them at -4, the bolero uses 0, and the
    ''' capelet sets them equal to Depth so its hem sits on the arm depth line.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private FCenterHem As Point2d

    Private BSideHem As Point2d
    Private FSideHem As Point2d
    Private BArmDepth As Point2d
    ''' <summary>
    ''' Height of the jeans jacket yoke seam, copied from ArmscyeTop.Y so the yoke seam meets the
    ''' armhole notch.
    ''' </summary>
    Private YokeDepth As Double
    Private BNeckPt As Point2d
    Private ArmscyeTop As Point2d

    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private SideDartPt As Point2d
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    Private BCenterHem As Point2d
    Private BSideWaist As Point2d
    ''' <summary>
    ''' Filled by GetExtensions; only the jeans jacket passes them on, to the alternate center front
    ''' and center back routines.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Scratch points reused by every routine for each line, arc, label and offset; a value matters
    ''' only until the next drawing call, so later steps overwrite them freely.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As Point2d
    ''' <summary>
    ''' FShHt, Ff, FSw, RiseA, RiseB and FShRise are the intermediate terms of the right-triangle
    ''' shoulder calculation in HoodedCoverupFront.
    ''' </summary>
    Private FShHt As Double
    Private FChest As Double
    Private BChest As Double
    Private Ff As Double
    Private FSw As Double
    Private RiseA As Double
    Private RiseB As Double
    Private FShRise As Double
    ''' <summary>
    ''' Armhole depth shared by all styles; each routine uses its own formula, and HoodedCoverupBack
    ''' reads the value HoodedCoverupFront left here instead of setting its own.
    ''' </summary>
    Private Depth As Double
    Private HemAllowance As Double
    Private Bsw As Double
    Private BShHt As Double
    Private BWaist As Double
    Private Chest As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private LegLength As Double
    ''' <summary>
    ''' Center-back neck height in the hooded pieces; it is derived from Depth, so Depth has to be
    ''' set before it.
    ''' </summary>
    Private Cb As Double
    Private P0, P1, P2 As Point2d
    ''' <summary>
    ''' Hem Y for the hooded pieces, the FinLength setting negated so the hem lies below Y 0.
    ''' </summary>
    Private FinLength As Double
    Private FHip As Double
    Private FArmDepth As Point2d
    Private Fb As Double
    Private BHip As Double

    ''' <summary>
    ''' Draws a cape front on layer 100 and a cape back on layer 104 with no shoulder seam: the neck
    ''' point runs in one arc to the arm depth point, then a straight side line drops to a curved
    ''' hem.
    ''' </summary>
    Friend Sub Cape()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            GetChest(FChest, BChest)
            ' With Cb 16 the depth is 16 × 0.44 - 2 = 5.04; Chest is a quarter of the eased chest
            ' plus 0.5, e.g. (36 + 4) / 4 + 0.5 = 10.5.
            Depth = udtMeas.Cb * 0.44 - 2
            Chest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 0.5

            Dim HipWidth As Double
            ' The cape flares 25% beyond the chest quarter: Chest 10.5 gives HipWidth 13.125, the
            ' X distance of the front arm depth point from center front.
            HipWidth = Chest + Chest / 4

            ' This HemWidth value replaces what GetSkirtFinLength returned and is the one passed
            ' to both neckline routines.
            HemAllowance = udtSetting.HemWidth

            FArmDepth.X = -HipWidth
            FArmDepth.Y = Depth

            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)

            ' Middle point of the shoulder arc, 0.25 inside and 1 above the arm depth point,
            ' giving the curve its bulge just before the side.
            dpP1.X = -(HipWidth - 0.25)
            dpP1.Y = Depth + 1

            AddArcBP(gdpFNeckPt, dpP1, FArmDepth)

            ' The side line aims at a point 3 beyond HipWidth at hem height; Locate derives the
            ' hem corner FSideHem from that point, FArmDepth and 0.5.
            dpP1.X = -(HipWidth + 3)
            dpP1.Y = FrontFinLength

            Locate(dpP1, FArmDepth, 0.5, FSideHem)

            AddLineBP(FArmDepth, FSideHem)

            FCenterHem.X = 0
            FCenterHem.Y = FrontFinLength

            ' DrawHemlineCurve gets the side corner, a point 3 in from center front on the hem
            ' line, and the center hem point.
            dpP1.X = -3
            dpP1.Y = FrontFinLength

            DrawHemlineCurve(FSideHem, dpP1, FCenterHem)

            ' The markings run vertically from Y 4.5 to Y -3 at 4 inside HipWidth.
            dpP0.X = -(HipWidth - 4)
            dpP0.Y = 4.5

            dpP1.X = -(HipWidth - 4)
            dpP1.Y = -3

            DrawMarkings(dpP0, dpP1)

            ' With seam allowances on, the flared front hemline routine gets the three hem points
            ' before AddSeams acts on layer 100.
            If udtSetting.SeamAll > 0 Then
                DrawPantFlaredFrontHemline(FArmDepth, FSideHem, FCenterHem)

                AddSeams(100, colUFront, True)
            End If

            dpP0.X = -(HipWidth - 2)
            dpP0.Y = Depth

            gsPieceName = "Cape Front"

            DrawStyleText(dpP0, 100)

            DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

            ' Layer and colour are set again after DrawNecklineBack so the lines that follow land
            ' on layer 104.
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)

            ' X = -(gdBodyWidth - w) places a point w to the right of center back, so the back arm
            ' depth point is 0.5 closer to its center line than the front's (HipWidth - 0.5
            ' against HipWidth).
            BArmDepth.X = -(gdBodyWidth - (HipWidth - 0.5))
            BArmDepth.Y = Depth

            dpP1.X = -(gdBodyWidth - (HipWidth - 0.75))
            dpP1.Y = Depth + 1

            AddArcBP(gdpBNeckPt, dpP1, BArmDepth)

            dpP1.X = -(gdBodyWidth - (HipWidth + 3))
            ' The back hem corners use FrontFinLength, so front and back hems sit at the same
            ' height.
            dpP1.Y = FrontFinLength

            Locate(dpP1, BArmDepth, 0.5, BSideHem)

            AddLineBP(BArmDepth, BSideHem)

            BCenterHem.X = -gdBodyWidth
            BCenterHem.Y = FrontFinLength

            dpP1.X = -(gdBodyWidth - 3)
            dpP1.Y = FrontFinLength

            DrawHemlineCurve(BSideHem, dpP1, BCenterHem)

            If udtStyle.BKickPleat Then DrawBackKickPleat(FrontFinLength)

            If udtSetting.SeamAll > 0 Then
                DrawPantFlaredBackHemline(BArmDepth, BSideHem, BCenterHem)

                AddSeams(104, colUBack, True)
            End If

            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Depth

            gsPieceName = "Cape Back"

            DrawText(dpP0, 104)

            ' Only the back layer is moved, by the offset GetSeparatePiecesBackOffset returns; the
            ' front stays where it was drawn.
            GetSeparatePiecesBackOffset(dpP0)

            SeparatePieces(104, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a three-panel jeans jacket front below a yoke (Front on 100, Center Front on 102,
    ''' Side Front on 103), then draws the back; shoulder, side seam, waist and armhole lengths are
    ''' left in globals.
    ''' </summary>
    Friend Sub JeansJacketFront()
        Try

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetExtensions(FExtension, BExtension)

            CalcNeckline()

            CalcNeckShoulderPoints()

            ' The hem is capped at Y -4: a FinLength setting of 6 still gives -4, while 3 gives
            ' -3.
            If udtSetting.FinLength > 4 Then
                FrontFinLength = -4
            Else
                FrontFinLength = -udtSetting.FinLength
            End If

            HemAllowance = udtSetting.SeamAll

            Depth = udtMeas.Cf / 3 * 2
            ' The two lines reduce to Cb / 2 - 0.625, so Cf drops out; with Cb 16 the depth is
            ' 7.375.
            Depth = Depth - (Depth + 1 - udtMeas.Cb / 2 - 0.375)

            dpP0.X = -FChest
            dpP0.Y = Depth

            dpP1.X = -FHip
            dpP1.Y = FrontFinLength

            ' Armdrop is passed to Locate with the chest point at Depth and the hip point at the
            ' hem; the resulting arm depth is then raised 0.5.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            FArmDepth.Y = FArmDepth.Y + 0.5

            ' The side waist keeps the arm depth X, so the side seam is vertical.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FrontFinLength

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A positive ShoulderLength setting first lifts the shoulder 0.25; the setting is then
            ' passed negated to Locate, which resets ShoulderPt from the shoulder and neck points.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' The finished front shoulder length; JeansJacketBack measures the back shoulder with
            ' it so both shoulder seams have this length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ' UarmMid is 0.125 out and 0.75 below the shoulder, and the notch comes 0.25 back and
            ' FChestWidth in. Its Y is halfway from shoulder to arm depth plus FChestLevel, e.g.
            ' shoulder 16, arm depth 8 and level 0 give 12.
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The yoke seam sits at the notch height, and the panels below it carry the armhole
            ' arc from ArmscyeTop down to FArmDepth.
            YokeDepth = ArmscyeTop.Y

            ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UarmMid, YokeDepth)

            Dim CenterNeckPt As New Point2d
            Dim FrontCenter As New Point2d

            CenterNeckPt.X = 0
            CenterNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

            FrontCenter.X = 0
            ' The center-front hem drops CfExtension below the side hem.
            FrontCenter.Y = FrontFinLength - udtSetting.CfExtension

            Dim YokePt As New Point2d

            YokePt.X = 0
            YokePt.Y = YokeDepth

            ' Panel seams come from LegLength, the straight distance from the center-front neck to
            ' the notch. With LegLength 8 the yoke ends are at X -5.5 and -2.5 and the hem ends at
            ' -4.75 and -3.25, so Center Front narrows from 3 wide to 1.5.
            LegLength = LINELENGTH(CenterNeckPt, ArmscyeTop)

            ShoulderLeft.X = -(LegLength / 2 + 1.5)
            ShoulderLeft.Y = YokePt.Y

            ShoulderRight.X = -(LegLength / 2 - 1.5)
            ShoulderRight.Y = YokePt.Y

            WaistRightDart.X = -(LegLength / 2 - 0.75)
            WaistRightDart.Y = FrontCenter.Y

            WaistLeftDart.X = -(LegLength / 2 + 0.75)
            WaistLeftDart.Y = FrontCenter.Y

            ' Measured from the center hem point, so it includes the CfExtension drop.
            gdFWaistLength = LINELENGTH(FrontCenter, FSideWaist)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            DrawAlternateCenterFront(YokePt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            AddLineBP(YokePt, ShoulderRight)
            AddLineBP(ShoulderRight, WaistRightDart)
            AddLineBP(FrontCenter, WaistRightDart)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' The seam shared with Front is drawn again here so layer 102 holds a closed outline
            ' of its own for AddSeams and SeparatePieces.
            AddLineBP(ShoulderRight, ShoulderLeft)
            AddLineBP(ShoulderRight, WaistRightDart)
            AddLineBP(ShoulderLeft, WaistLeftDart)
            AddLineBP(WaistRightDart, WaistLeftDart)

            dpP0.X = ShoulderLeft.X + 1
            dpP0.Y = FArmDepth.Y

            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3

            DrawGrainline(dpP0, dpP1)

            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)

            AddLineBP(ShoulderLeft, ArmscyeTop)
            AddLineBP(ShoulderLeft, WaistLeftDart)


            ' Middle point of the lower armhole arc, 0.25 below the notch.
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            ' Adds this lower arc to gdFArmTop, which this method does not set.
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)

            gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

            AddLineBP(FSideWaist, FArmDepth)
            AddLineBP(WaistLeftDart, FSideWaist)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y

            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3

            DrawGrainline(dpP0, dpP1)

            dpP0.X = ShoulderRight.X + 0.5
            dpP0.Y = ShoulderRight.Y - 2

            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            dpP0.X = ShoulderLeft.X + 0.5
            dpP0.Y = ShoulderRight.Y - 2

            gsPieceName = "Center Front"

            DrawText(dpP0, 102)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = ShoulderRight.Y - 2

            gsPieceName = "Side Front"

            DrawText(dpP0, 103)

            If udtSetting.SeamAll > 0 Then

                AddSeams(100, colUFront, True)
                AddSeams(102, colUSFront, True)
                AddSeams(103, colUSSFront, True)

            End If

            ' Center Front moves by the front offset, and Side Front moves 3 further left at Y 0.
            GetSeparatePiecesFrontOffset(dpP0)

            SeparatePieces(102, dpP0)

            dpP0.X = dpP0.X - 3
            dpP0.Y = 0

            SeparatePieces(103, dpP0)

            ' The back runs last because it reads gdFShLth and the module fields set above.
            JeansJacketBack()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a two-panel back (Back on 104, Side Back on 105) and then the waistband. It has no
    ''' handler of its own, so exceptions propagate to JeansJacketFront's handler when called from
    ''' there.
    ''' </summary>
    Friend Sub JeansJacketBack()
        GetChest(FChest, BChest)

        GetWaist(FWaist, BWaist)

        GetHip(FHip, BHip)

        If udtSetting.FinLength > 4 Then
            BackFinLength = -4
        Else
            BackFinLength = -udtSetting.FinLength
        End If

        HemAllowance = udtSetting.SeamAll

        ' The back arm drop is subtracted directly; Cb 16 with Armdrop 1 puts the arm depth at Y
        ' 7.
        Depth = udtMeas.Cb / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The back shoulder is given the front's length gdFShLth, measured from the back neck
        ' point.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ' Mirrors the front notch: the offsets change sign because the back extends rightward from
        ' center back.
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        YokeDepth = ArmscyeTop.Y
        Dim NeckPt As New Point2d

        ' This local NeckPt hides the module field and is the center-back point at yoke height
        ' where the Back panel's yoke seam starts.
        NeckPt.X = -gdBodyWidth
        NeckPt.Y = YokeDepth

        GetExtensions(FExtension, BExtension)

        ArmscyeYokeBack(BNeckPt, ShoulderPt, UarmMid, ArmscyeTop, YokeDepth)

        Dim BackCenter As New Point2d

        BackCenter.X = -gdBodyWidth
        BackCenter.Y = BackFinLength

        LegLength = LINELENGTH(NeckPt, ArmscyeTop)

        ' With LegLength 9, ShoulderLeft sits 3 left of the notch, and both waist points sit 4.5
        ' right of center back, so the panel seam ends in a single point at the hem.
        ShoulderLeft.X = ArmscyeTop.X - LegLength / 3
        ShoulderLeft.Y = YokeDepth

        WaistLeftDart.X = BackCenter.X + LegLength / 2
        WaistLeftDart.Y = BackCenter.Y

        WaistRightDart.X = WaistLeftDart.X
        WaistRightDart.Y = BackCenter.Y

        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BackFinLength

        ' Back hem length from center back to the side waist.
        gdBWaistLength = LINELENGTH(BackCenter, BSideWaist)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        DrawAlternateCenterBack(NeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        AddLineBP(NeckPt, ShoulderLeft)
        AddLineBP(ShoulderLeft, WaistLeftDart)
        AddLineBP(BackCenter, WaistLeftDart)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(ShoulderLeft, ArmscyeTop)
        AddLineBP(ShoulderLeft, WaistRightDart)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25

        AddArcBP(ArmscyeTop, dpP1, BArmDepth)

        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        ' A filled circle marks the back notch, where the front uses a filled rectangle.
        FilledCircleMarking(ArmscyeTop)

        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, BSideWaist)

        ' The grainline runs 3 inside the side seam, from arm depth to 3 above the hem.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y

        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3

        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = ShoulderLeft.Y - 2

        gsPieceName = "Back"

        DrawText(dpP0, 104)

        dpP0.X = ShoulderLeft.X + 0.5
        dpP0.Y = ShoulderLeft.Y - 2

        gsPieceName = "Side Back"

        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then

            AddSeams(104, colUBack, True)
            AddSeams(105, colUSBack, True)

        End If

        ' Side Back is separated first and Back 3 further left; both X offsets are kept in
        ' globals.
        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(105, dpP0)

        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3

        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

        ' Overwrites the waistband width setting before the waistband is drawn; the change stays
        ' in udtSetting after this method returns.
        udtSetting.WaistbandWidth = 1.5

        JeansJacketWaistband()

    End Sub

    ''' <summary>
    ''' Drafts a one-piece shrug front with the sleeve cut in: a neck arc down to the body, a
    ''' straight overarm from the neck to the sleeve hem, the hem, an underarm line and a curve back
    ''' to the body at StartY. It then draws the back.
    ''' </summary>
    Friend Sub ShrugFront()
        Dim SleeveLen As Double

        Try

            With gActiveCAD
                .SetLayer(-1, 100)
                .SetColor(-1, colUFront)
            End With

            CalcNeckline()

            CalcNeckShoulderPoints()

            ' FChest is set here without GetChest, and ShrugBack reads this value, so the front
            ' has to run first.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            Depth = udtMeas.Cf / 3 * 2

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The neck point is repositioned by Locate with NeckWidth, toward the shoulder point,
            ' before any line is drawn.
            Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)

            Dim StartY As Double

            Dim SleeveCirc As Double

            SleeveCirc = udtSetting.SleeveHemCir / 2

            ' A zero sleeve length is replaced by the default wrist length and written back into
            ' udtSetting, so ShrugBack, which reads the setting without this check, gets the same
            ' length.
            If udtSetting.SleeveLength = 0 Then udtSetting.SleeveLength = udtDefault.SleeveWristLen

            SleeveLen = udtSetting.SleeveLength

            ' The body ends at a quarter of the neck height; a neck point at Y 16 gives 4.
            StartY = NeckPt.Y / 4

            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y - 0.25
            dpP2.X = -FChest
            dpP2.Y = StartY

            AddArcBP(NeckPt, dpP1, dpP2)

            ' The overarm reaches ShLth plus the sleeve length left of the neck point, e.g. 5 + 10
            ' places the sleeve hem 15 away; gdSleeveOverarmLength records that span.
            dpP1.X = NeckPt.X - (udtMeas.ShLth + SleeveLen)
            dpP1.Y = NeckPt.Y

            AddLineBP(NeckPt, dpP1)

            gdSleeveOverarmLength = LINELENGTH(NeckPt, dpP1)

            dpP0.X = NeckPt.X - (udtMeas.ShLth + SleeveLen)
            dpP0.Y = NeckPt.Y

            dpP1.X = NeckPt.X - (udtMeas.ShLth + SleeveLen)
            dpP1.Y = NeckPt.Y - SleeveCirc

            AddLineBP(dpP0, dpP1)

            dpP0.X = NeckPt.X - (udtMeas.ShLth + SleeveLen)
            dpP0.Y = NeckPt.Y - SleeveCirc

            ' With SleeveHemCir 12 (SleeveCirc 6) and FChest 10, the underarm runs from the sleeve
            ' hem to X -20, 6 below the neck height.
            dpP1.X = -(FChest + 4 + SleeveCirc)
            dpP1.Y = NeckPt.Y - SleeveCirc

            AddLineBP(dpP0, dpP1)

            dpP0.X = -(FChest + 4 + SleeveCirc)
            dpP0.Y = NeckPt.Y - SleeveCirc

            dpP1.X = -FChest
            dpP1.Y = StartY + 0.25

            dpP1.X = -(FChest + 4 + SleeveCirc - 0.25)
            dpP1.Y = NeckPt.Y - SleeveCirc

            dpP2.X = -FChest
            dpP2.Y = StartY

            ' The closing curve runs from the body point at (-FChest, StartY) through a point 0.25
            ' in from the underarm end.
            AddArcBP(dpP2, dpP1, dpP0)


            If udtSetting.SeamAll > 0 Then

                AddSeams(100, colUFront, True)

            End If

            dpP0.X = -8
            dpP0.Y = gdpBNeckPt.Y - 4

            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            ShrugBack()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the shrug back, mirroring the front about gdBodyWidth. It recomputes the neckline
    ''' points but takes FChest from the module field, so it relies on a front routine having set
    ''' it.
    ''' </summary>
    Friend Sub ShrugBack()
        Dim BackCenter As Double
        Dim StartY, SleeveCirc, SleeveLen, CbHeight As Double

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        CalcNeckline()

        CalcNeckShoulderPoints()

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Computed from the back neck point before Locate repositions it.
        StartY = NeckPt.Y / 4

        SleeveCirc = udtSetting.SleeveHemCir / 2

        SleeveLen = udtSetting.SleeveLength

        Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)

        ' BackCenter comes out as zero, so CbHeight equals the Cb measurement, and the center-back
        ' neck sits BNeckDepth below it.
        BackCenter = NeckPt.Y - NeckPt.Y
        CbHeight = udtMeas.Cb - BackCenter

        ' Center back runs vertically from StartY up to the back neck depth.
        dpP0.X = -gdBodyWidth
        dpP0.Y = StartY

        dpP1.X = -gdBodyWidth
        dpP1.Y = CbHeight - udtSetting.BNeckDepth

        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbHeight - udtSetting.BNeckDepth

        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = CbHeight - udtSetting.BNeckDepth

        AddArcBP(dpP0, dpP1, NeckPt)

        ' The overarm goes right from the neck point by ShLth plus SleeveLen, mirroring the front.
        dpP1.X = NeckPt.X + (udtMeas.ShLth + SleeveLen)
        dpP1.Y = NeckPt.Y

        AddLineBP(NeckPt, dpP1)

        dpP0.X = NeckPt.X + (udtMeas.ShLth + SleeveLen)
        dpP0.Y = NeckPt.Y

        dpP1.X = NeckPt.X + (udtMeas.ShLth + SleeveLen)
        dpP1.Y = NeckPt.Y - SleeveCirc

        AddLineBP(dpP0, dpP1)

        dpP0.X = NeckPt.X + (udtMeas.ShLth + SleeveLen)
        dpP0.Y = NeckPt.Y - SleeveCirc

        ' The underarm end lies FChest + 4 + SleeveCirc to the right of center back, mirroring the
        ' front's -(FChest + 4 + SleeveCirc).
        dpP1.X = -(gdBodyWidth - (FChest + 4 + SleeveCirc))
        dpP1.Y = NeckPt.Y - SleeveCirc

        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - (FChest + 4 + SleeveCirc))
        dpP0.Y = NeckPt.Y - SleeveCirc

        dpP1.X = -(gdBodyWidth - (FChest + 4 + SleeveCirc - 0.25))
        dpP1.Y = NeckPt.Y - SleeveCirc

        dpP2.X = -(gdBodyWidth - FChest)
        dpP2.Y = StartY

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(gdBodyWidth - FChest)
        dpP0.Y = StartY

        dpP1.X = -gdBodyWidth
        dpP1.Y = StartY

        ' A horizontal line at StartY closes the piece from the side back to center back.
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)

        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = NeckPt.Y - 4

        gsPieceName = "Back"

        DrawText(dpP0, 104)

        ' The back is shifted left by the body width plus the sleeve length plus 3, with no
        ' vertical shift.
        dpP0.X = -(gdBodyWidth + (SleeveLen + 3))
        dpP0.Y = 0

        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Shrug front whose neckline crosses center front by NeckExtension to form an overlap, with
    ''' markings down center front; the back comes from ShrugBack.
    ''' </summary>
    Friend Sub OverlapShrugFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            CalcNeckline()

            CalcNeckShoulderPoints()

            Dim SleeveLen As Double

            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            Depth = udtMeas.Cf / 3 * 2

            Dim SleeveCirc As Double

            SleeveCirc = udtSetting.SleeveHemCir / 2

            If udtSetting.SleeveLength = 0 Then udtSetting.SleeveLength = udtDefault.SleeveWristLen

            SleeveLen = udtSetting.SleeveLength

            Dim StartY As Double

            Dim NeckExtension As Double

            StartY = gdpFNeckPt.Y / 4

            ' UClosure 1 extends the overlap 2 and UClosure 2 extends it 4; any other value leaves
            ' NeckExtension at 0, so the edge starts on center front.
            Select Case udtStyle.UClosure
                Case 1

                    NeckExtension = 2
                Case 2

                    NeckExtension = 4

            End Select

            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            dpP0.X = 0
            dpP0.Y = CfNeckPt.Y

            dpP1.X = 0
            dpP1.Y = CfNeckPt.Y - 5

            ' DrawMarkings runs down center front from the neck for 5.
            DrawMarkings(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = CfNeckPt.Y

            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y

            dpP2.X = NeckPt.X + 0.6875
            dpP2.Y = CfNeckPt.Y + 0.8125

            ' The neck arc runs from center front through a point 0.25 left of it to the neck
            ' point, and its length becomes gdFNeckLength.
            AddArcBP(dpP0, dpP1, NeckPt)

            gdFNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)

            dpP0.X = 0
            dpP0.Y = CfNeckPt.Y

            ' The overlap edge leaves center front, goes out to X = NeckExtension 0.75 lower, then
            ' curves back through the body to (-FChest, StartY).
            dpP1.X = NeckExtension
            dpP1.Y = CfNeckPt.Y - 0.75

            AddLineBP(dpP0, dpP1)

            dpP0.X = NeckExtension
            dpP0.Y = CfNeckPt.Y - 0.75

            dpP1.X = -(FChest - 0.25)
            dpP1.Y = StartY

            dpP2.X = -FChest
            dpP2.Y = StartY

            AddArcBP(dpP0, dpP1, dpP2)

            dpP1.X = NeckPt.X - (udtMeas.ShLth + SleeveLen)
            dpP1.Y = NeckPt.Y

            AddLineBP(NeckPt, dpP1)

            dpP0.X = NeckPt.X - (udtMeas.ShLth + SleeveLen)
            dpP0.Y = NeckPt.Y

            dpP1.X = NeckPt.X - (udtMeas.ShLth + SleeveLen)
            dpP1.Y = NeckPt.Y - SleeveCirc

            AddLineBP(dpP0, dpP1)

            dpP0.X = NeckPt.X - (udtMeas.ShLth + SleeveLen)
            dpP0.Y = NeckPt.Y - SleeveCirc

            dpP1.X = -(FChest + 4 + SleeveCirc)
            dpP1.Y = NeckPt.Y - SleeveCirc

            AddLineBP(dpP0, dpP1)

            dpP0.X = -(FChest + 4 + SleeveCirc)
            dpP0.Y = NeckPt.Y - SleeveCirc

            dpP1.X = -FChest
            dpP1.Y = StartY + 0.25

            dpP1.X = -(FChest + 4 + SleeveCirc - 0.25)
            dpP1.Y = NeckPt.Y - SleeveCirc

            dpP2.X = -FChest
            dpP2.Y = StartY

            AddArcBP(dpP2, dpP1, dpP0)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = -8
            dpP0.Y = gdpBNeckPt.Y - 4

            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            ShrugBack()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a waist-length bolero front with a curved front edge, then the back, passing the
    ''' front side seam length so both side seams match.
    ''' </summary>
    Friend Sub BoleroJacketFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetChest(FChest, BChest)

            GetHip(FHip, BHip)

            GetWaist(FWaist, BWaist)

            ' A fin length of 0 puts the hem on the Y 0 line.
            FrontFinLength = 0

            Depth = udtMeas.Cb * 0.44

            ' Only this point's Y, Depth, is used below, as the height where the front edge turns.
            SideDartPt.X = -udtMeas.BustPoint
            SideDartPt.Y = Depth

            dpP0.X = -FChest
            dpP0.Y = Depth

            dpP1.X = -FHip
            dpP1.Y = FrontFinLength

            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            FArmDepth.Y = FArmDepth.Y + 0.5

            CalcNeckShoulderPoints()

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            ' The front edge arcs from the neck point down to (-0.5, Depth); its middle point is 2
            ' from that end toward the neck, pushed 0.25 right.
            dpP0.X = -0.5
            dpP0.Y = SideDartPt.Y

            Locate(dpP0, gdpFNeckPt, 2, dpP1)

            dpP1.X = dpP1.X + 0.25

            AddArcBP(gdpFNeckPt, dpP1, dpP0)

            AddLineBP(gdpFNeckPt, ShoulderPt)

            ' BoleroJacketBack measures its shoulder with this length.
            gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)

            ' The side waist is 1 in from the arm depth X, so the side seam slants inward toward
            ' the hem.
            FSideWaist.X = FArmDepth.X + 1
            FSideWaist.Y = 0

            AddLineBP(FArmDepth, FSideWaist)

            ' The hem curves from the front edge at (-0.5, Depth) through a point 0.25 right of
            ' the side waist, ending at the side waist.
            dpP0.X = -0.5
            dpP0.Y = SideDartPt.Y

            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y

            AddArcBP(dpP0, dpP1, FSideWaist)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = -2
            dpP0.Y = ShoulderPt.Y - 1

            dpP1.X = dpP0.X
            dpP1.Y = 2

            DrawGrainline(dpP0, dpP1)

            dpP0.X = ShoulderPt.X + 1
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            BoleroJacketBack(gdFSideseamLength)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The parameter carries the front side seam length and hides the global of the same name
    ''' inside this method; it sets the back arm depth so the back side seam matches.
    ''' </summary>
    Friend Sub BoleroJacketBack(ByVal gdFSideseamLength As Double)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BackFinLength = 0

        Depth = udtMeas.Cb * 0.44

        CalcNeckline()

        CalcNeckShoulderPoints()

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        BArmDepth.X = -(gdBodyWidth - BChest)
        ' A first arm depth, replaced below once the side seam length is applied.
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        DrawNecklineBack(0, 0, 104, colUBack)

        ' Layer and colour are set again after DrawNecklineBack so the lines below land on layer
        ' 104.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        AddLineBP(BNeckPt, ShoulderPt)

        ' The side waist moves 1 toward center back from the arm depth, matching the front's
        ' inward slant.
        BSideWaist.X = BArmDepth.X - 1
        BSideWaist.Y = 0

        ' Locate gets the front side seam length as the distance from BSideWaist toward the first
        ' BArmDepth; the notch Y below uses this final point.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        AddLineBP(BArmDepth, BSideWaist)

        ' The hem runs along Y 0 from center back to the side waist.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength

        AddLineBP(dpP0, BSideWaist)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y

        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)

        End If

        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Drafts a boxy cover-up front placed on the fold, with a horizontal shoulder and a side line
    ''' notched at GussetDepth. It then draws the back and the hood, which uses neck lengths
    ''' recorded by both.
    ''' </summary>
    Friend Sub HoodedCoverupFront()
        Dim GussetDepth, ShldLen As Double

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Shoulder by right triangles. With gdFSlope 17 and FWidth 14: FSw = 7, FShHt = √(289
            ' - 49) ≈ 15.49. Cf 15 gives Ff 16.5 and RiseA ≈ 1.01; ShLth 5 gives RiseB ≈ 23.98 and
            ' FShRise = 7 - 4.90 ≈ 2.10, the neck point's distance from center front. If FSw
            ' exceeds gdFSlope or RiseA exceeds ShLth, Math.Sqrt returns NaN and the points are
            ' undefined.
            Ff = udtMeas.Cf + 1.5

            FSw = udtMeas.FWidth / 2

            FShHt = Math.Sqrt(gdFSlope ^ 2 - FSw ^ 2)

            RiseA = Ff - FShHt

            RiseB = udtMeas.ShLth ^ 2 - RiseA ^ 2

            FShRise = FSw - Math.Sqrt(RiseB)

            Depth = udtMeas.Cb * 0.44

            FinLength = -udtSetting.FinLength

            ' FHip is not drawn with here; HoodedCoverupBack uses it in its separation offset.
            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 1.5
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 1.5

            ' This halves Ff, the neck-point height that gdpFNeckPt is given below, so the
            ' gusset matches the one HoodedCoverupBack draws.
            GussetDepth = Ff / 2

            ' FChest (36 + 4) / 4 + 1.5 = 11.5 with NeckWidth 1 gives a shoulder of 8, running
            ' horizontally from the neck point; the side line hangs from its end.
            ShldLen = FChest - 2.5 - udtSetting.NeckWidth

            ' The global neck and shoulder points are overwritten here, and HoodedCoverupBack
            ' copies this neck height.
            gdpFNeckPt.X = -FShRise
            gdpFNeckPt.Y = Ff

            gdpFShldPt.X = gdpFNeckPt.X - ShldLen
            gdpFShldPt.Y = gdpFNeckPt.Y

            ' The center-front line spans Cf / 3 down to the hem and is extended by SeamAll at
            ' both ends.
            dpP0.X = 0
            dpP0.Y = udtMeas.Cf / 3 + udtSetting.SeamAll

            dpP1.X = 0
            dpP1.Y = FinLength - udtSetting.SeamAll

            DrawCF(dpP0, dpP1)

            ' The handle of the most recently added entity is fetched into glEHandle0, and it is
            ' tagged as a mirror line only when that succeeds.
            bReturnVal = gActiveCAD.Last(glEHandle0)

            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -0.125
            dpP0.Y = 1

            DrawPlaceOnFoldText(dpP0, gdRAngle)

            ' The neckline runs straight from the neck point to (-2, Cf / 3), then horizontally to
            ' center front; its triangle notch pairs with the one at the matching point of the
            ' hood.
            dpP1.X = -2
            dpP1.Y = udtMeas.Cf / 3

            AddLineBP(gdpFNeckPt, dpP1)

            gdFNeckLength = LINELENGTH(gdpFNeckPt, dpP1)

            DrawTriangleMarking(dpP1)

            dpP0.X = -2
            dpP0.Y = udtMeas.Cf / 3
            dpP1.X = 0
            dpP1.Y = udtMeas.Cf / 3

            AddLineBP(dpP0, dpP1)

            dpP1.X = gdpFNeckPt.X - ShldLen
            dpP1.Y = gdpFNeckPt.Y

            AddLineBP(gdpFNeckPt, dpP1)

            CircleMarking(gdpFNeckPt)

            dpP0.X = gdpFNeckPt.X - ShldLen
            dpP0.Y = gdpFNeckPt.Y

            dpP1.X = gdpFNeckPt.X - ShldLen
            dpP1.Y = gdpFNeckPt.Y - GussetDepth

            ' The upper part of the side line, GussetDepth long, is recorded as gdFArmLength.
            AddLineBP(dpP0, dpP1)

            gdFArmLength = LINELENGTH(dpP0, dpP1)

            dpP0.X = gdpFNeckPt.X - ShldLen
            dpP0.Y = gdpFNeckPt.Y - GussetDepth

            dpP1.X = gdpFNeckPt.X - ShldLen
            dpP1.Y = FinLength

            AddLineBP(dpP0, dpP1)

            dpP0.X = gdpFNeckPt.X - ShldLen
            dpP0.Y = FinLength

            dpP1.X = 0
            dpP1.Y = FinLength

            AddLineBP(dpP0, dpP1)

            gdFHemline = LINELENGTH(dpP0, dpP1)

            dpP1.X = gdpFNeckPt.X - ShldLen
            dpP1.Y = gdpFNeckPt.Y - GussetDepth

            FilledRectangleMarking(dpP1)

            dpP0.X = -8
            dpP0.Y = Depth

            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' The hood runs after the back because it needs gdBNeckLength from the back and
            ' gdFNeckLength from this front.
            HoodedCoverupBack()

            CoverUpHood()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the cover-up back on the fold at center back. It reads Depth, FHip and gdpFNeckPt from
    ''' HoodedCoverupFront, so it depends on that method running first.
    ''' </summary>
    Friend Sub HoodedCoverupBack()
        Dim NeckExtension, BackExt As Double

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625

        Fb = Cb + 1.625

        Dim Neckw As Double

        ' NeckCir 15 gives Neckw 8 and NeckExtension 3.5, so the back neck point sits 3.75 right
        ' of center back.
        Neckw = (udtMeas.NeckCir + 1) / 2

        NeckExtension = ((Neckw - 1) / 2)

        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 1.5

        BHip = gdpBNeckPt.X + BackExt

        FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 1.5

        Dim GussetDepth As Double

        ' Half the front neck Y; with Ff 16.5 the notch falls 8.25 below the shoulder.
        GussetDepth = gdpFNeckPt.Y / 2

        FinLength = -udtSetting.FinLength

        Dim ShldLen As Double

        ShldLen = FChest - 2.5 - udtSetting.NeckWidth

        gdpBNeckPt.X = -(gdBodyWidth - NeckExtension - 0.25)

        ' Neck and shoulder heights copy the front's, so the horizontal shoulder seams sit at the
        ' same height on both pieces.
        gdpBNeckPt.Y = gdpFNeckPt.Y

        gdpBShldPt.X = gdpBNeckPt.X + ShldLen

        gdpBShldPt.Y = gdpBNeckPt.Y

        dpP0.X = -gdBodyWidth
        dpP0.Y = gdpBNeckPt.Y - 1 + udtSetting.SeamAll

        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - udtSetting.SeamAll

        DrawCB(dpP0, dpP1)


        bReturnVal = gActiveCAD.Last(glEHandle0)

        If bReturnVal Then SetMirrorLineXData(glEHandle0)

        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = gdpBNeckPt.Y - 5

        DrawPlaceOnFoldText(dpP0, gdRAngle)

        ' The back neck arc starts 1 below the neck height at center back and passes 0.5 in; its
        ' length, gdBNeckLength, sizes the hood.
        dpP0.X = -gdBodyWidth
        dpP0.Y = gdpBNeckPt.Y - 1
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = gdpBNeckPt.Y - 1

        AddArcBP(dpP0, dpP1, gdpBNeckPt)

        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, gdpBNeckPt)

        dpP1.X = gdpBNeckPt.X + ShldLen
        dpP1.Y = gdpBNeckPt.Y

        AddLineBP(gdpBNeckPt, dpP1)

        dpP0.X = gdpBNeckPt.X + ShldLen
        dpP0.Y = gdpBNeckPt.Y

        dpP1.X = gdpBNeckPt.X + ShldLen
        dpP1.Y = gdpBNeckPt.Y - GussetDepth

        AddLineBP(dpP0, dpP1)

        gdBArmLength = LINELENGTH(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength
        dpP1.X = gdpBNeckPt.X + ShldLen
        dpP1.Y = FinLength

        AddLineBP(dpP0, dpP1)

        ' Back hem length from center back to the side line.
        gdBHemline = LINELENGTH(dpP0, dpP1)


        dpP0.X = gdpBNeckPt.X + ShldLen
        dpP0.Y = gdpBNeckPt.Y - GussetDepth
        dpP1.X = gdpBNeckPt.X + ShldLen
        dpP1.Y = FinLength

        AddLineBP(dpP0, dpP1)

        dpP1.X = gdpBNeckPt.X + ShldLen
        dpP1.Y = gdpBNeckPt.Y - GussetDepth

        FilledCircleMarking(dpP1)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth

        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then

            AddSeams(104, colUBack, True)
        End If

        ' The back moves left by 12 plus the chest-hip difference, with no vertical shift.
        dpP0.X = -(12 + Math.Abs(FChest - FHip))
        dpP0.Y = 0

        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the cover-up hood on layer 116 as a fixed shape 8 wide and 10 high, whose neck edge is
    ''' sized from the neckline lengths recorded by the front and back.
    ''' </summary>
    Friend Sub CoverUpHood()
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Dim Shldht As Double

        Dim HoodW As Double

        Shldht = 10

        HoodW = 8

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = -0.5
        dpP1.Y = Shldht / 2

        ' The lower half of the back hood edge runs from the origin to (-0.5, 5).
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = gdBNeckLength
        dpP1.Y = 0


        ' P0 lies gdBNeckLength from the origin at -30 degrees, converted by DEG2RAD; the arc
        ' through a point 0.25 along and nudged 0.1 right gives this stretch about the back
        ' neckline's length.
        LinePt(dpP0, dpP1, gdBNeckLength, DEG2RAD(-30), P0)

        Locate(dpP0, P0, 0.25, dpP1)

        dpP1.X = dpP1.X + 0.1

        AddArcBP(dpP0, dpP1, P0)

        ' The circle at P0 pairs with the one at the front neck point.
        CircleMarking(P0)

        ' P1 is placed gdFNeckLength from P0 toward (4, P0.Y - gdFNeckLength), so this segment
        ' carries the front neckline length; its triangle pairs with the front neckline's.
        dpP1.X = HoodW - 4
        dpP1.Y = P0.Y - gdFNeckLength
        Locate(P0, dpP1, gdFNeckLength, P1)

        AddLineBP(P0, P1)

        DrawTriangleMarking(P1)

        dpP0.X = HoodW
        dpP0.Y = P1.Y

        dpP1.X = HoodW
        dpP1.Y = Shldht

        DrawCF(dpP0, dpP1)

        dpP0.X = HoodW
        dpP0.Y = Shldht
        dpP1.X = HoodW / 2
        dpP1.Y = Shldht

        ' The top edge runs from the front edge to the middle, then arcs down to (-0.5, 5),
        ' forming the crown.
        AddLineBP(dpP0, dpP1)

        dpP0.X = HoodW / 2
        dpP0.Y = Shldht

        dpP1.X = HoodW / 2 - 0.25
        dpP1.Y = Shldht

        dpP2.X = -0.5
        dpP2.Y = Shldht / 2

        AddArcBP(dpP0, dpP1, dpP2)

        ' A strip 1 wide beyond the front edge, from the top down to P1's height, closes the
        ' outline.
        dpP0.X = HoodW
        dpP0.Y = Shldht

        dpP1.X = HoodW + 1
        dpP1.Y = Shldht

        AddLineBP(dpP0, dpP1)

        dpP0.X = HoodW + 1
        dpP0.Y = Shldht

        dpP1.X = HoodW + 1
        dpP1.Y = P1.Y

        AddLineBP(dpP0, dpP1)

        dpP0.X = HoodW + 1
        dpP0.Y = P1.Y

        AddLineBP(P1, dpP0)

        dpP0.X = 4
        dpP0.Y = Shldht / 2

        gsPieceName = "Hood"

        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then

            AddSeams(116, colUCollar, True)
        End If

        ' The hood moves 2.5 body widths left and 6 up.
        dpP0.X = -(gdBodyWidth * 2.5)
        dpP0.Y = 6

        SeparatePieces(116, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts a hooded jacket front with a sleeve cut in one with the body and an extension above
    ''' the neck. It then calls HoodedJacketBack, which takes the shoulder points and length left
    ''' here.
    ''' </summary>
    Friend Sub HoodedJacketFront()
        Dim SleeveEnd, SleeveHem As Point2d

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            CalcNeckline()

            CalcNeckShoulderPoints()

            FinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.HemWidth

            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
            Depth = udtMeas.Cb * 0.44

            ' Chest and hip both take the larger value, so the side line is straight: chest 10 and
            ' hip 10.5 both become 10.5.
            If FChest > FHip Then
                FHip = FChest
            Else
                FChest = FHip
            End If

            ' The global shoulder point is raised 0.5 before the shoulder length is measured, and
            ' the back copies this raised height.
            gdpFShldPt.Y = gdpFShldPt.Y + 0.5

            gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)

            FArmDepth.X = -FHip
            FArmDepth.Y = Depth

            dpP0.X = 0
            dpP0.Y = udtMeas.Cf + 17

            dpP1.X = 0
            dpP1.Y = FinLength

            DrawCF(dpP0, dpP1)

            ' A parallel edge 5 beyond center front, from 0.25 above the center-front top down to
            ' the hem, forms a front extension; a line joins its top to (-2.25, Cf + 17).
            dpP0.X = 5
            dpP0.Y = udtMeas.Cf + 17.25

            dpP1.X = 5
            dpP1.Y = FinLength

            AddLineBP(dpP0, dpP1)

            dpP0.X = -2.25
            dpP0.Y = udtMeas.Cf + 17

            dpP1.X = 5
            dpP1.Y = udtMeas.Cf + 17.25

            AddLineBP(dpP0, dpP1)

            ' Upper front edge: an arc from (-2.25, Cf + 17) down to 8 above the neck point, a
            ' vertical line down to 2 above it, then an arc into the shoulder 2 along from the
            ' neck; triangles mark the 2 and 8 points.
            dpP0.X = -2.25
            dpP0.Y = udtMeas.Cf + 17
            dpP1.X = gdpFNeckPt.X
            dpP1.Y = gdpFNeckPt.Y + 8.25
            dpP2.X = gdpFNeckPt.X
            dpP2.Y = gdpFNeckPt.Y + 8

            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = gdpFNeckPt.X
            dpP0.Y = gdpFNeckPt.Y + 2

            dpP1.X = gdpFNeckPt.X
            dpP1.Y = gdpFNeckPt.Y + 8

            AddLineBP(dpP0, dpP1)

            dpP0.X = gdpFNeckPt.X
            dpP0.Y = gdpFNeckPt.Y + 2

            dpP1.X = gdpFNeckPt.X
            dpP1.Y = gdpFNeckPt.Y + 1.75

            Locate(gdpFNeckPt, gdpFShldPt, 2, dpP2)

            AddArcBP(dpP0, dpP1, dpP2)

            AddLineBP(dpP2, gdpFShldPt)

            dpP0.X = gdpFNeckPt.X
            dpP0.Y = gdpFNeckPt.Y + 2

            DrawTriangleMarking(dpP0)

            dpP0.X = gdpFNeckPt.X
            dpP0.Y = gdpFNeckPt.Y + 8

            DrawTriangleMarking(dpP0)

            RectangleMarking(gdpFShldPt)

            ' The distance passed is the neck-to-shoulder length plus the sleeve length, measured
            ' from gdpFNeckPt along the shoulder direction.
            Locate(gdpFNeckPt, gdpFShldPt, gdFShLth + udtSetting.SleeveLength, SleeveEnd)

            AddLineBP(gdpFShldPt, SleeveEnd)

            ' SleeveHem comes from Locate and then LinePt with half the hem circumference and
            ' -gdRAngle; the back uses +gdRAngle because its sleeve extends the other way.
            Locate(SleeveEnd, gdpFShldPt, udtSetting.SleeveHemCir / 2, SleeveHem)

            LinePt(SleeveEnd, SleeveHem, udtSetting.SleeveHemCir / 2, -gdRAngle, SleeveHem)

            AddLineBP(SleeveEnd, SleeveHem)

            LinePt(SleeveHem, SleeveEnd, udtSetting.SleeveHemCir / 2, -gdRAngle, P0)

            dpP1.X = -FHip
            dpP1.Y = FinLength

            FindInt(SleeveHem, P0, FArmDepth, dpP1, P1)

            ' The underarm corner at FArmDepth is rounded: P1 is 6 along the side, P2 is 6 toward
            ' the sleeve hem, and P0 is 2.5 out, turned by half of -gdRAngle. The straight lines
            ' stop at P1 and P2.
            Locate(FArmDepth, dpP1, 2.5, P0)

            LinePt(FArmDepth, P0, 2.5, -gdRAngle / 2, P0)

            Locate(FArmDepth, dpP1, 6, P1)

            Locate(FArmDepth, SleeveHem, 6, P2)

            AddArcBP(P1, P0, P2)

            AddLineBP(dpP1, P1)

            AddLineBP(SleeveHem, P2)

            ' The hem runs from the extension edge at X 5 to the side at -FHip.
            dpP0.X = 5
            dpP0.Y = FinLength

            dpP1.X = -FHip
            dpP1.Y = FinLength

            AddLineBP(dpP0, dpP1)

            dpP0.X = -(FHip - 2)
            dpP0.Y = Depth

            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            HoodedJacketBack()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the hooded jacket back on layer 104 and the hood on layer 132. It reads gdFShLth,
    ''' gdpFNeckPt and gdpFShldPt from HoodedJacketFront and rewrites gdpBNeckPt, gdpBShldPt and
    ''' gdBNeckLength.
    ''' </summary>
    Friend Sub HoodedJacketBack()
        FinLength = -udtSetting.FinLength
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        Depth = udtMeas.Cb * 0.44

        If BChest > BHip Then
            BHip = BChest
        Else
            BChest = BHip
        End If


        ' Reduces to Depth + Cb / 2 + 0.375; with Cb 16, Depth is 7.04 and this gives 15.415, and
        ' Fb below is 17.04.
        Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625

        Fb = Cb + 1.625

        Bsw = udtMeas.BWidth / 2 + gdDesignEase

        ' Vertical shoulder height from the slope and half the back width; Math.Sqrt returns NaN
        ' if Bsw exceeds gdBSlope.
        BShHt = Math.Sqrt(gdBSlope ^ 2 - Bsw ^ 2)

        ' NeckCir 15 gives 8, then 3.5.
        Neck = (udtMeas.NeckCir + 1) / 2
        Neck = (Neck - 1) / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ShldNeck.X = -(gdBodyWidth - (Neck - 0.25))
        ShldNeck.Y = Fb

        ShldArm.X = -(gdBodyWidth - Bsw)
        ShldArm.Y = BShHt

        ' The neck point is placed NeckWidth along the ShldNeck–ShldArm line and the shoulder
        ' gdFShLth + 0.75 from it. Both Y values are then replaced by the front's so the shoulder
        ' heights match, and the neck point moves 0.75 along the shoulder.
        Locate(ShldNeck, ShldArm, udtSetting.NeckWidth, gdpBNeckPt)
        Locate(gdpBNeckPt, ShldArm, gdFShLth + 0.75, gdpBShldPt)

        gdpBNeckPt.Y = gdpFNeckPt.Y
        gdpBShldPt.Y = gdpFShldPt.Y

        Locate(gdpBNeckPt, gdpBShldPt, 0.75, gdpBNeckPt)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb + udtSetting.SeamAll

        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - udtSetting.SeamAll

        DrawCB(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)

        If bReturnVal Then SetMirrorLineXData(glEHandle0)

        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = Cb / 2

        DrawCBText(dpP0)

        ' The back neck arc rises from center back at Cb to 0.5 above the neck point; its length
        ' is kept in gdBNeckLength and sets the hood's neck span.
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb

        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = Cb

        dpP2.X = gdpBNeckPt.X
        dpP2.Y = gdpBNeckPt.Y + 0.5

        AddArcBP(dpP0, dpP1, dpP2)

        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)

        dpP0.X = gdpBNeckPt.X
        dpP0.Y = gdpBNeckPt.Y + 0.5

        Locate(gdpBShldPt, gdpBNeckPt, 0.25, dpP1)

        AddArcBP(dpP0, dpP1, gdpBShldPt)

        RectangleMarking(gdpBShldPt)

        Dim SleeveEnd As Point2d

        ' The sleeve mirrors the front's construction, with gdRAngle in place of -gdRAngle.
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth + udtSetting.SleeveLength, SleeveEnd)

        AddLineBP(gdpBShldPt, SleeveEnd)

        Dim SleeveHem As Point2d

        Locate(SleeveEnd, gdpBShldPt, udtSetting.SleeveHemCir / 2, SleeveHem)

        LinePt(SleeveEnd, SleeveHem, udtSetting.SleeveHemCir / 2, gdRAngle, SleeveHem)

        AddLineBP(SleeveEnd, SleeveHem)

        LinePt(SleeveHem, SleeveEnd, udtSetting.SleeveHemCir / 2, gdRAngle, P0)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength

        FindInt(SleeveHem, P0, BArmDepth, dpP1, P1)

        ' Rounds the underarm corner as on the front, with the half angle turned the other way.
        Locate(BArmDepth, dpP1, 2.5, P0)

        LinePt(BArmDepth, P0, 2.5, gdRAngle / 2, P0)

        Locate(BArmDepth, dpP1, 6, P1)

        Locate(BArmDepth, SleeveHem, 6, P2)

        AddArcBP(P1, P0, P2)

        AddLineBP(dpP1, P1)

        AddLineBP(SleeveHem, P2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength

        AddLineBP(dpP0, dpP1)

        ' Hood

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        ' Hood neck seam: an arc from center back at height Cb ending gdBNeckLength to its right
        ' and 0.5 higher.
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = Cb
        dpP2.X = -(gdBodyWidth - gdBNeckLength)
        dpP2.Y = Cb + 0.5

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = -gdBodyWidth
        dpP1.Y = Cb + 0.25
        dpP2.X = -(gdBodyWidth + 0.75)
        dpP2.Y = Cb + 8

        ' The back seam rises to 0.75 beyond center back at Cb + 8, then the crown arcs to 5.5 in
        ' at Cb + 14.5.
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(gdBodyWidth + 0.75)
        dpP0.Y = Cb + 8
        dpP1.X = -(gdBodyWidth - 5.25)
        dpP1.Y = Cb + 14.5
        dpP2.X = -(gdBodyWidth - 5.5)
        dpP2.Y = Cb + 14.5

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(gdBodyWidth - 5.5)
        dpP0.Y = Cb + 14.5

        ' The front edge drops to Cb + 8, marked with a triangle, then arcs back to the end of the
        ' neck seam.
        dpP1.X = -(gdBodyWidth - 5.5)
        dpP1.Y = Cb + 8

        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 5.5)
        dpP0.Y = Cb + 8

        DrawTriangleMarking(dpP0)

        dpP0.X = -(gdBodyWidth - 5.5)
        dpP0.Y = Cb + 8

        dpP1.X = -(gdBodyWidth - 5.5)
        dpP1.Y = Cb + 7.75
        dpP2.X = -(gdBodyWidth - gdBNeckLength)
        dpP2.Y = Cb + 0.5

        AddArcBP(dpP0, dpP1, dpP2)

        ' P0 is 6 along that last arc, marked with a triangle.
        LocatePtArc(dpP0, dpP1, dpP2, 6, P0)

        DrawTriangleMarking(P0)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Cb / 2

        gsPieceName = "Back"

        DrawText(dpP0, 104)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Cb + 7.75

        gsPieceName = "Hood"

        DrawText(dpP0, 132)

        If udtSetting.SeamAll > 0 Then

            AddSeams(104, colUBack, True)
            AddSeams(132, colYBack, True)
        End If

        ' The back moves left by twice the sleeve length; the hood moves left by twice gdShWrist
        ' and up 2.
        dpP0.X = -(udtSetting.SleeveLength * 2)
        dpP0.Y = 0

        SeparatePieces(104, dpP0)

        dpP0.X = -(gdShWrist * 2)
        dpP0.Y = 2

        SeparatePieces(132, dpP0)


    End Sub

    ''' <summary>
    ''' Drafts a capelet front and back that end at the arm depth line: both hem heights equal
    ''' Depth, so the shoulder arc from the neck meets the hem directly.
    ''' </summary>
    Friend Sub Capelet()
        Dim HipWidths As Double

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' With Cb 16 this is 5.04, and a chest of (36 + 4) / 4 + 0.5 = 10.5 gives HipWidths
            ' 13.125.
            Depth = udtMeas.Cb * 0.44 - 2

            Chest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 0.5

            HipWidths = Chest + Chest / 4
            FrontFinLength = Depth
            BackFinLength = FrontFinLength

            FArmDepth.X = -HipWidths
            FArmDepth.Y = Depth

            HemAllowance = udtSetting.HemWidth

            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)

            dpP1.X = -(HipWidths - 0.25)
            dpP1.Y = Depth + 1

            AddArcBP(gdpFNeckPt, dpP1, FArmDepth)

            ' HemShape 1 ends the front hem at center front and 6 ends it 3 short of center front;
            ' any other value draws no front hemline here.
            Select Case udtStyle.HemShape

                Case 1

                    FCenterHem.X = 0
                    FCenterHem.Y = FrontFinLength

                    DrawHemline(FArmDepth, FCenterHem)

                Case 6
                    FCenterHem.X = -3
                    FCenterHem.Y = FrontFinLength

                    DrawHemline(FArmDepth, FCenterHem)


            End Select

            ' With seam allowances on, the straight front hemline routine is called before seams
            ' are added to layer 100.
            If udtSetting.SeamAll > 0 Then
                DrawStraightFrontHemline(FArmDepth)

                AddSeams(100, colUFront, True)
            End If

            dpP0.X = -(HipWidths - 2)
            dpP0.Y = Depth + 3

            gsPieceName = "Capelet Front"

            DrawStyleText(dpP0, 100)

            DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)

            ' The back arm depth point is 0.5 closer to center back than the front's is to center
            ' front.
            BArmDepth.X = -(gdBodyWidth - (HipWidths - 0.5))
            BArmDepth.Y = Depth

            dpP1.X = -(gdBodyWidth - (HipWidths - 0.75))
            dpP1.Y = Depth + 1

            AddArcBP(gdpBNeckPt, dpP1, BArmDepth)

            BCenterHem.X = -gdBodyWidth
            BCenterHem.Y = FrontFinLength

            ' The back hemline is drawn for every HemShape, ending at center back.
            DrawHemline(BArmDepth, BCenterHem)

            If udtSetting.SeamAll > 0 Then
                DrawStraightBackHemline(BArmDepth)

                AddSeams(104, colUBack, True)
            End If

            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Depth + 3

            gsPieceName = "Capelet Back"

            DrawText(dpP0, 104)

            GetSeparatePiecesBackOffset(dpP0)

            SeparatePieces(104, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub


End Module
