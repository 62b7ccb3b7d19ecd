''' <summary>
''' Drafts the bodice front and back pieces of an empire-waist sundress, in a plain form and a yoked
''' form. It reads measurements from udtMeas and options from udtSetting and udtStyle, and emits
''' lines, arcs, labels and seams onto numbered CAD layers. Each front routine ends by calling its
''' matching back routine, so calling DressSundressFront or DressSundressYokedFront draws both
''' pieces. The module-level fields are shared scratch state: the front routine sets HemAllowance
''' and the global gdFSideseamLength, and the back routine reads them, so a back routine called
''' alone uses whatever the last front call left. Front pieces run toward negative X from center
''' front at X = 0, and back pieces run from center back at X = -gdBodyWidth toward the side.
''' </summary>
Module modDressSundresses
    Dim CfNeckPt As Point2d

    Dim CbNeckPt As Point2d
    Dim YokeDepth#
    Dim BNeckPt As Point2d
    Dim BLDartPoint As Point2d
    Dim BArmDepth As Point2d
    Dim BUDartPoint As Point2d
    Dim ArmscyeTop As Point2d
    Dim ShoulderPt As Point2d
    Dim LArmMid As Point2d
    Dim UarmMid As Point2d
    Dim BackFinLength#

    Dim BSideWaist As Point2d
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FChest#
    Dim BChest#
    Dim Depth#
    Dim FWaist#
    Dim FSideWaist As Point2d
    Dim FUDartPoint As Point2d
    Dim LegLength#
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim FrontFinLength#
    Dim FHip#
    Dim BHip#
    Dim dAngle#
    Dim FArmDepth As Point2d
    Dim BWaist#
    Dim HemAllowance#
    Dim FExtension#
    Dim BExtension#

    Friend Sub DressSundressFront()
        Try
            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontDartPoint(FUDartPoint, dpP0)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' HemAllowance is only assigned in the front routines; both back routines pass it on
            ' unchanged, so the front must run first.
            HemAllowance# = udtSetting.SeamAll
            ' Armhole depth is 44% of the Cb measurement; with Cb = 16 and Cf = 15 and Armdrop =
            ' 0.5, Depth = 7.04 and FArmDepth.Y below becomes 15 - 7.04 - 0.5 = 7.46.
            Depth# = udtMeas.Cb * 0.44
            ' The 0.5 reduction comes after GetFrontSideWaist, so the side waist is placed from
            ' the full chest value and only the armhole point uses the reduced one.
            FChest# = FChest - 0.5
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' Blousing is subtracted after the darts are calculated, so CalcEmpireFrontDarts works
            ' with the side waist before it is raised.
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' Any front neckline other than style 3 or 22 is overwritten in udtStyle itself, so
            ' the change persists after this routine returns.
            If (udtStyle.FNeckline <> 3) And (udtStyle.FNeckline <> 22) Then udtStyle.FNeckline = 3
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            ' The top edge runs from CfNeckPt at armhole level to this point at the dart's X and 2
            ' units further in Y, and then out to the armhole point.
            Dim gActivecfDepthPoint As Point2d
            gActivecfDepthPoint.X = FUDartPoint.X
            gActivecfDepthPoint.Y = FArmDepth.Y + 2
            CfNeckPt.X = 0
            CfNeckPt.Y = FArmDepth.Y
            GetExtensions(FExtension, BExtension)
            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
            AddLineBP(CfNeckPt, gActivecfDepthPoint)
            AddLineBP(gActivecfDepthPoint, FArmDepth)
            ' Closures 1 and 2 get a button extension, so the top edge is carried out from center
            ' front to X = FExtension.
            Select Case udtStyle.UClosure
                Case 1, 2
                    dpP1.X = FExtension
                    dpP1.Y = CfNeckPt.Y
                    AddLineBP(CfNeckPt, dpP1)
            End Select
            ' The front side-seam length is stored globally so that DressSundressBack can fit its
            ' side seam to it through Locate.
            gdFSideseamLength# = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            EmpireFrontWaistline()
            dpP0.X = -4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtStyle.ULength = 2 Or udtStyle.BeltedFront Then
                BeltFront()
            End If
            ' The back is drawn inside this Try, so an exception raised while drafting the back is
            ' also reported under this method's name.
            DressSundressBack()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the front: the center back sits at X = -gdBodyWidth and the side seam toward zero,
    ''' and it depends on gdFSideseamLength and HemAllowance left by DressSundressFront.
    ''' </summary>
    Friend Sub DressSundressBack()
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth# = udtMeas.Cb * 0.44
        ' With gdBodyWidth = 20 and BChest = 9, the armhole point lands at X = -(20 - 8.5) =
        ' -11.5, i.e. 8.5 in from center back.
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing
        ' BArmDepth is moved using the front side-seam length measured from the raised side waist,
        ' so the back must be drafted after the front and after blousing is applied.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength#, BArmDepth)
        CbNeckPt.X = -gdBodyWidth
        ' The center back top sits 2 units lower in Y than the armhole point, and the arc at 116
        ' joins the two.
        CbNeckPt.Y = (BArmDepth.Y) - 2
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
        ' Layer 104 and the back colour are set again after DrawAlternateCenterBack, so the arc
        ' and side seam that follow go to the back layer whatever that call left active.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = -gdBodyWidth
        dpP0.Y = CbNeckPt.Y
        ' The arc's middle point is 0.25 in from center back at the same height, which makes the
        ' curve leave center back level.
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = CbNeckPt.Y
        AddArcBP(dpP0, dpP1, BArmDepth)
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        AddLineBP(BArmDepth, BSideWaist)
        EmpireBackWaistline()
        If udtStyle.ULength = 2 Or udtStyle.BeltedBack Then
            BeltBack()
        End If
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = (BArmDepth.Y) - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' GetSeparatePiecesBackOffset returns the shift for layer 104, and its X is kept in
        ' gdBackXOffset for later use.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    Friend Sub DressSundressYokedFront()

        Try
            Dim ArcCenter As Point2d
            Dim DartPoint As Point2d
            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetExtensions(FExtension, BExtension)
            ' CalcNeckShoulderPoints supplies gdpFShldPt, which is read at 155, so it must run
            ' before the armhole construction.
            CalcNeckline()
            CalcNeckShoulderPoints()
            HemAllowance# = udtSetting.SeamAll
            Depth# = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ' The armhole top sits midway in Y between shoulder and armhole depth, adjusted by
            ' chest level and armdrop; with shoulder Y = 2, FArmDepth.Y = 9, FChestLevel = 0 and
            ' Armdrop = 0.5 it lands at 2 + 3.5 - 0.5 = 5.0.
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ' ArcCenter is the point LocateMidArc finds on the three-point armhole, and it becomes
            ' the side end of the yoke seam.
            LocateMidArc(ArmscyeTop, LArmMid, FArmDepth, ArcCenter)
            LegLength = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            ' Yoke styles 1 and 4 put the yoke seam at ArcCenter's level; other styles shift it by
            ' FYokeDepth, and P0 at 182 follows the same rule.
            Select Case udtStyle.YokeStyle
                Case 1, 4
                    YokeDepth = ArcCenter.Y
                Case Else
                    YokeDepth = ArcCenter.Y - udtSetting.FYokeDepth
            End Select
            Dim CfNeckPt As Point2d
            CfNeckPt.X = 0
            CfNeckPt.Y = (udtMeas.Cf - udtSetting.FNeckDepth)
            Dim CfWaist As Point2d
            CfWaist.X = 0
            CfWaist.Y = FrontFinLength - udtSetting.CfExtension
            DartPoint.X = 0
            DartPoint.Y = YokeDepth
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            P0.X = 0
            Select Case udtStyle.YokeStyle
                Case 1, 4
                    P0.Y = ArmscyeTop.Y
                Case Else
                    P0.Y = ArmscyeTop.Y - udtSetting.FYokeDepth
            End Select
            ' Closure 3 gets a plain center-front line on the yoke, and every other closure goes
            ' through DrawCF.
            Select Case udtStyle.UClosure
                Case 3
                    AddLineBP(P0, DartPoint)
                Case Else
                    DrawCF(P0, DartPoint)
            End Select
            ' For closures 1 and 2 the extension is drawn as a box: a vertical line at X =
            ' FExtension between the yoke seam and the yoke top, plus horizontal lines at both
            ' levels.
            Select Case udtStyle.UClosure
                Case 1, 2
                    dpP0.X = FExtension
                    dpP0.Y = DartPoint.Y
                    dpP1.X = FExtension
                    dpP1.Y = P0.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = P0.Y
                    dpP1.X = FExtension
                    dpP1.Y = P0.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = YokeDepth
                    dpP1.X = FExtension
                    dpP1.Y = YokeDepth
                    AddLineBP(dpP0, dpP1)
            End Select
            P1.X = ArmscyeTop.X + 1
            P1.Y = ArmscyeTop.Y
            AddLineBP(ArmscyeTop, P1)
            ' Yoke style 2 curves the top edge through a point 0.25 off center front; other styles
            ' keep it straight.
            Select Case udtStyle.YokeStyle
                Case 2
                    dpP1.X = -0.25
                    dpP1.Y = P0.Y
                    AddArcBP(P1, dpP1, P0)
                Case Else
                    AddLineBP(P0, P1)
            End Select
            Dim ArmHem As Point2d
            ' The yoke's armhole arc passes through a point 0.25 short of half the armhole length,
            ' and the body's arc at 236 passes through a point 0.25 past half, so each piece
            ' covers its own part of the armhole.
            LocatePtArc(ArmscyeTop, LArmMid, FArmDepth, (LegLength / 2) - 0.25, ArmHem)
            AddArcBP(ArmscyeTop, ArmHem, ArcCenter)
            Select Case udtStyle.YokeStyle
                Case 2
                    dpP1.X = -0.25
                    dpP1.Y = DartPoint.Y
                    AddArcBP(ArcCenter, dpP1, DartPoint)
                Case Else
                    AddLineBP(DartPoint, ArcCenter)
            End Select
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            LocatePtArc(ArmscyeTop, LArmMid, FArmDepth, (LegLength / 2) + 0.25, ArmHem)
            ' The body's upper edge is widened by YokeGathers to give fullness. Waist fit 3 shifts
            ' the three upper points sideways; other fits rotate each one about FSideWaist by
            ' dAngle, remeasuring its distance first so the radius is kept.
            Select Case udtStyle.WaistFit
                Case 3
                    ArcCenter.X = ArcCenter.X - udtSetting.YokeGathers
                    ArmHem.X = ArmHem.X - udtSetting.YokeGathers
                    FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers
                Case Else
                    dAngle# = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
                    LegLength = LINELENGTH(ArcCenter, FSideWaist)
                    LinePt(FSideWaist, ArcCenter, LegLength, dAngle, ArcCenter)
                    LegLength = LINELENGTH(ArmHem, FSideWaist)
                    LinePt(FSideWaist, ArmHem, LegLength, dAngle, ArmHem)
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
            End Select

            ' The extension line is repeated on the body layer at the yoke seam level so the body
            ' carries its own extension edge.
            Select Case udtStyle.UClosure
                Case 1, 2
                    dpP0.X = 0
                    dpP0.Y = DartPoint.Y
                    dpP1.X = FExtension
                    dpP1.Y = DartPoint.Y
                    AddLineBP(dpP0, dpP1)
            End Select
            ' The body's center front starts at the yoke seam (DartPoint), not at the neck.
            DrawAlternateCenterFront(DartPoint, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            ' The yoke seam is redrawn on layer 100 with the moved ArcCenter, so the body's top
            ' edge is longer than the yoke's bottom by the gathers.
            Select Case udtStyle.YokeStyle
                Case 2
                    dpP1.X = -0.25
                    dpP1.Y = DartPoint.Y
                    AddArcBP(ArcCenter, dpP1, DartPoint)
                Case Else
                    AddLineBP(DartPoint, ArcCenter)
            End Select
            AddArcBP(FArmDepth, ArmHem, ArcCenter)
            ' gdFSideseamLength is measured after the gathering shift, so the back side seam is
            ' fitted to this final length.
            gdFSideseamLength# = LINELENGTH(FSideWaist, FArmDepth)
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            AddLineBP(FSideWaist, FArmDepth)
            EmpireFrontWaistline()
            dpP0.X = -4
            dpP0.Y = FArmDepth.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = -4
            dpP0.Y = P0.Y - 0.25
            gsPieceName = "Yoke Front"
            DrawText(dpP0, 131)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)
            ' Only the yoke is moved, by 4 in Y, so that it does not lie on top of the body.
            dpP0.X = 0
            dpP0.Y = 4
            SeparatePieces(131, dpP0)
            If udtStyle.ULength = 2 Or udtStyle.BeltedFront Then
                BeltFront()
            End If
            DressSundressYokedBack()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the yoked front with X directions reversed, so its gathering shift is +YokeGathers
    ''' or -dAngle, and it relies on HemAllowance and gdFSideseamLength from
    ''' DressSundressYokedFront.
    ''' </summary>
    Friend Sub DressSundressYokedBack()
        Dim ArcCenter As Point2d
        Dim ArmHem As Point2d
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth# = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The back shoulder point is moved along the shoulder line using the front shoulder length
        ' gdFShLth, tying the back shoulder to the front.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel - udtSetting.Armdrop
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        ' ArcCenter and YokeDepth come from BArmDepth before the darts and the side-seam fitting
        ' at 331 move it, while the body's armhole arc at 405 ends at the fitted point.
        LocateMidArc(ArmscyeTop, LArmMid, BArmDepth, ArcCenter)
        LegLength = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        Select Case udtStyle.YokeStyle
            Case 1, 4
                YokeDepth = ArcCenter.Y
            Case Else
                YokeDepth = ArcCenter.Y - udtSetting.BYokeDepth
        End Select
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing
        Locate(BSideWaist, BArmDepth, gdFSideseamLength#, BArmDepth)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        Dim CbNeckPt As Point2d
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = YokeDepth
        Dim CbWaist As Point2d
        CbWaist.X = -gdBodyWidth
        CbWaist.Y = BackFinLength - udtSetting.CbExtension
        Dim DartPoint As Point2d
        DartPoint.X = -gdBodyWidth
        DartPoint.Y = YokeDepth
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        P0.X = -gdBodyWidth
        Select Case udtStyle.YokeStyle
            Case 1, 4
                P0.Y = ArmscyeTop.Y
            Case Else
                P0.Y = ArmscyeTop.Y - udtSetting.BYokeDepth
        End Select
        ' Back closures 1, 2 and 3 get a plain center-back line on the yoke, and any other closure
        ' goes through DrawCB.
        Select Case udtStyle.BClosure
            Case 1, 2, 3
                AddLineBP(P0, DartPoint)
            Case Else
                DrawCB(P0, DartPoint)
        End Select
        P1.X = ArmscyeTop.X - 1
        P1.Y = ArmscyeTop.Y
        AddLineBP(ArmscyeTop, P1)
        Select Case udtStyle.YokeStyle
            Case 2
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y
                AddArcBP(P1, dpP1, P0)
            Case Else
                AddLineBP(P0, P1)
        End Select
        LocatePtArc(ArmscyeTop, LArmMid, BArmDepth, (LegLength / 2) - 0.25, ArmHem)
        AddArcBP(ArmscyeTop, ArmHem, ArcCenter)
        Select Case udtStyle.YokeStyle
            Case 2
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = DartPoint.Y
                AddArcBP(ArcCenter, dpP1, DartPoint)
            Case Else
                AddLineBP(DartPoint, ArcCenter)
        End Select

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The body's armhole arc point lies 0.5 further along the armhole than the yoke's point
        ' found at 368.
        LocatePtArc(ArmscyeTop, LArmMid, BArmDepth, (LegLength / 2) + 0.25, ArmHem)
        Select Case udtStyle.WaistFit
            Case 3
                ArcCenter.X = ArcCenter.X + udtSetting.YokeGathers
                ArmHem.X = ArmHem.X + udtSetting.YokeGathers
                BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
            Case Else
                dAngle# = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
                LegLength = LINELENGTH(ArcCenter, BSideWaist)
                LinePt(BSideWaist, ArcCenter, LegLength, -dAngle, ArcCenter)
                LegLength = LINELENGTH(ArmHem, BSideWaist)
                LinePt(BSideWaist, ArmHem, LegLength, -dAngle, ArmHem)
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)
        End Select
        DrawAlternateCenterBack(DartPoint, BackFinLength, HemAllowance, BExtension, 104, colUBack)
        Select Case udtStyle.YokeStyle
            Case 2
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = DartPoint.Y
                AddArcBP(ArcCenter, dpP1, DartPoint)
            Case Else
                AddLineBP(DartPoint, ArcCenter)
        End Select
        AddArcBP(ArcCenter, ArmHem, BArmDepth)
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        AddLineBP(BArmDepth, BSideWaist)
        EmpireBackWaistline()
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = (BArmDepth.Y) - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = P0.Y - 0.25
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)
        ' The back body and back yoke share the same X shift; the yoke only gets Y = 4 in place of
        ' the returned Y, and that X is kept in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        dpP0.Y = 4
        SeparatePieces(132, dpP0)
        gdBackXOffset = dpP0.X

        If udtStyle.ULength = 2 Or udtStyle.BeltedBack Then
            BeltBack()
        End If
    End Sub

End Module
