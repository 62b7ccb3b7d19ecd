''' <summary>
''' Drafts princess-seamed dress bodice pieces. The seam runs either from the armhole or from the
''' shoulder. The front routines draw the Front on layer 100 and the Side Front on layer 102. The
''' back routines draw the Back on layer 104 and the Side Back on layer 105. Each routine fills the
''' module fields with measurements, places the arm-depth point and runs the empire dart
''' calculation. It then draws the neckline, shoulder, princess curve, armhole, side seam,
''' grainline, waistline, labels and seams, separates the pieces and dispatches to a peplum routine.
''' The back routines read gdFShLth, HemAllowance and WaistRightDart, which only the front routines
''' assign, so the matching front routine must run first.
''' </summary>
Module modDressSheathsPrincess

    ''' <summary>
    ''' Working points and lengths shared by all four routines; each routine overwrites most of
    ''' them, so values left behind by one routine are visible to the next.
    ''' </summary>
    Dim ShoulderRight As Point2d
    Dim BLDartPoint As Point2d
    Dim FUDartPoint As Point2d
    Dim BArmDepth As Point2d
    Dim BackFinLength As Double
    Dim BUDartPoint As Point2d
    Dim UarmMid As Point2d
    Dim ArmscyeTop As Point2d
    Dim BNeckPt As Point2d
    Dim FArmDepth As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim WaistRightDart As Point2d
    Dim WaistLeftDart As Point2d
    Dim LArmMid As Point2d
    Dim BSideWaist As Point2d
    Dim FHip As Double
    Dim BHip As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FChest As Double
    Dim HemAllowance As Double
    Dim Depth As Double
    Dim BChest As Double
    Dim FWaist As Double
    Dim FSideWaist As Point2d
    Dim LegLength As Double
    Dim FrontFinLength As Double
    Dim BWaist As Double

    ''' <summary>
    ''' Drafts the Front and Side Front with the princess seam starting at the armhole; any
    ''' exception is reported through GeneralError under this method's name instead of reaching the
    ''' caller.
    ''' </summary>
    Friend Sub DressArmscyePrincessFront()
        Try
            ' Everything drawn before the switch to layer 102 belongs to the Front piece.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' The three measurement calls must come before GetFrontSideWaist, which takes the
            ' chest, waist and hip values they fill; dpP0 only receives a throwaway second output
            ' here.
            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, dpP0)
            ' Arm depth is found from the measurements. Example: Cb 16, Cf 17, Armdrop 0.5 gives
            ' Depth 7.04 and FArmDepth.Y 9.46, with X set left of the origin by the front chest
            ' width.
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            ' HemAllowance is set only in the front routines, and the back routines reuse whatever
            ' value is left here.
            HemAllowance = udtSetting.SeamAll
            ' The waist dart ends are read back from gdpEmpireFRDart and gdpEmpireFLDart just
            ' after this call.
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' Blousing is subtracted after the dart calculation, so only the side-seam end of the
            ' waist drops (0.5 blousing moves it 0.5 lower) while the dart positions stay as
            ' computed.
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y
            ' The finished lengths are fetched again after the dart step and before the neckline
            ' uses FrontFinLength.
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' With a custom shoulder length the shoulder point is raised 0.25 before Locate is
            ' given the negated length; gdFShLth then stores the resulting front shoulder length
            ' for both back routines.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            AddLineBP(NeckPt, ShoulderPt)
            ' The upper armhole controls are offset from the shoulder. ArmscyeTop sits FChestWidth
            ' left of a point 0.375 right of the shoulder. Its height is midway between the
            ' shoulder and arm depth, plus FChestLevel. Example: shoulder Y 15, arm depth Y 9.46
            ' and level 0 give 12.23.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            FilledRectangleMarking(ArmscyeTop)

            ' The princess curve is drawn twice, once per layer, with a control point 0.25 above
            ' the bust dart point. On layer 100 it continues to the right waist dart and on layer
            ' 102 to the left one, so each piece gets its own closed edge.
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            AddArcBP(ArmscyeTop, dpP1, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            AddArcBP(ArmscyeTop, dpP1, FUDartPoint)
            AddLineBP(FUDartPoint, WaistLeftDart)

            ' The lower armhole belongs to the Side Front only; its arc length is added to the
            ' upper arc to give gdFArmLength, and the marking is repeated so this layer also
            ' carries it.
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot
            FilledRectangleMarking(ArmscyeTop)

            ' The grainline runs 1 right of ArmscyeTop, from 1 above arm depth down to 0.25 above
            ' the right waist dart.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP0.X = ArmscyeTop.X + 1
            dpP0.Y = FArmDepth.Y + 1
            dpP1.X = dpP0.X
            dpP1.Y = WaistRightDart.Y + 0.25

            DrawGrainline(dpP0, dpP1)
            AddLineBP(FArmDepth, FSideWaist)
            EmpirePrincessFrontWaistline()
            ' The Front label goes through DrawStyleText while the Side Front uses plain DrawText.
            dpP0.X = -2
            dpP0.Y = FArmDepth.Y + 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y + 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)
            ' Seam allowances are added only for a positive SeamAll, each layer with its own
            ' colour.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If

            ' Only the Side Front layer is moved by the computed offset; the Front stays where it
            ' was drafted.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

            ' Peplum dispatch; "Tail Coat" does nothing on the front, and a PeplumStyle not listed
            ' here makes no call.
            Select Case udtStyleText.UStyle
                Case Is = "Tail Coat"
                Case Is = "Peplum"
                    Select Case udtStyleText.PeplumStyle
                        Case Is = "Straight"
                            Call StraightPeplumFront(FSideWaist, FHip)
                        Case Is = "Gathered"
                            GatheredPeplum()
                        Case Is = "Flounce"
                            CircularPeplum()
                        Case Is = "Graduated"
                            GraduatedPeplumFront(FSideWaist, FHip)
                        Case Is = "Split"
                            Call StraightPeplumFront(FSideWaist, FHip)
                        Case Is = "Pleated"
                            Call PeplumKnifePleatedSkirt()
                        Case Is = "Petal"
                            Call PetalPeplumFront(FSideWaist, FHip)
                        Case Is = "Handkerchief"
                            Call HandkerchiefSkirt()
                        Case Is = "Waistband"
                            Call PeplumWaistband()
                        Case Is = "Scarf Hem"
                            Call ScarfPeplumFront(FSideWaist)
                    End Select

            End Select
        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the Back and Side Back with the armhole princess seam; it has no Try block, so
    ''' exceptions go to the caller.
    ''' </summary>
    Friend Sub DressArmscyePrincessBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb * 0.44
        ' The back arm depth mirrors the front from the far edge of the body width. Example:
        ' gdBodyWidth 20 and BChest 9 give X −11 at the same Y as the front.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        ' The layer and colour are set again after the neckline, so the shoulder and upper armhole
        ' land on layer 104.
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ' With a custom shoulder length, the shoulder Y is set 0.5 below the back neck point
        ' before Locate applies the front shoulder length gdFShLth, so both shoulder seams match.
        If udtSetting.ShoulderLength > 0 Then
            ShoulderPt.Y = gdpBNeckPt.Y - 0.5
        End If
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        AddLineBP(BNeckPt, ShoulderPt)
        ' The offsets mirror the front, with ArmscyeTop moving right by BChestWidth.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        FilledCircleMarking(ArmscyeTop)

        ' The princess curve is drawn on both back layers; unlike the front, no line to a waist
        ' dart follows, and the waistline is left to EmpirePrincessBackWaistline.
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25

        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        ' The lower armhole lies on the Side Back; gdBArmLength is the sum of both arc lengths.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(ArmscyeTop)
        ' The side waist is published after the blousing drop, so later users get the lowered
        ' point.
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = ArmscyeTop.X - 1
        dpP0.Y = BArmDepth.Y + 1
        dpP1.X = dpP0.X
        ' The grainline end uses WaistRightDart, which only the front routine assigns.
        dpP1.Y = WaistRightDart.Y + 0.25

        DrawGrainline(dpP0, dpP1)
        EmpirePrincessBackWaistline()
        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = BArmDepth.Y + 1
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 0.5
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If
        ' The Side Back is moved first, and its offset is saved in gdSideBackXOffset. The Back
        ' then goes 3 further left, and that offset is saved in gdBackXOffset.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        ' The back handles "Tail Coat" itself, and a "Petal" peplum uses the straight back piece.
        Select Case udtStyleText.UStyle
            Case Is = "Tail Coat"
                Call TailCoatPeplum()
            Case Is = "Peplum"
                Select Case udtStyleText.PeplumStyle
                    Case Is = "Straight"
                        Call StraightPeplumBack(BSideWaist, BHip)
                    Case Is = "Graduated"
                        Call GraduatedPeplumBack(BSideWaist, BHip)
                    Case Is = "Split"
                        Call StraightPeplumBack(BSideWaist, BHip)
                    Case Is = "Petal"
                        Call StraightPeplumBack(BSideWaist, BHip)

                    Case Is = "Scarf Hem"
                        Call ScarfPeplumBack(BSideWaist)

                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Drafts the Front and Side Front with the princess seam starting on the shoulder line instead
    ''' of the armhole.
    ''' </summary>
    Friend Sub DressShoulderPrincessFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, dpP0)
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            HemAllowance = udtSetting.SeamAll
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' The seam point sits half the shoulder length from the neck, shifted by
            ' ShoulderDartPos. Example: shoulder 5 and pos 0.25 put ShoulderRight 2.75 from
            ' NeckPt.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' The shoulder is split at ShoulderRight: the neck side goes on the Front, and after
            ' the switch to layer 102 the remainder goes on the Side Front.
            AddLineBP(NeckPt, ShoulderRight)
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            AddArcBP(ShoulderRight, dpP1, FUDartPoint)
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(ShoulderRight, ShoulderPt)
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            AddArcBP(ShoulderRight, dpP1, FUDartPoint)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ' The whole armhole is drawn while layer 102 is active, so it belongs only to the Side
            ' Front.
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)
            ' Here the grainline starts level with arm depth and ends 0.5 above the right waist
            ' dart; both labels sit 1 below arm depth.
            dpP0.X = ArmscyeTop.X + 1
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = WaistRightDart.Y + 0.5

            DrawGrainline(dpP0, dpP1)
            EmpirePrincessFrontWaistline()
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

            Select Case udtStyleText.UStyle
                Case Is = "Tail Coat"
                Case Is = "Peplum"
                    Select Case udtStyleText.PeplumStyle
                        Case Is = "Straight"
                            Call StraightPeplumFront(FSideWaist, FHip)
                        Case Is = "Gathered"
                            GatheredPeplum()
                        Case Is = "Flounce"
                            CircularPeplum()
                        Case Is = "Graduated"
                            GraduatedPeplumFront(FSideWaist, FHip)
                        Case Is = "Split"
                            Call StraightPeplumFront(FSideWaist, FHip)
                        Case Is = "Pleated"
                            Call PeplumKnifePleatedSkirt()
                        Case Is = "Petal"
                            Call PetalPeplumFront(FSideWaist, FHip)
                        Case Is = "Handkerchief"
                            Call HandkerchiefSkirt()
                        Case Is = "Waistband"
                            Call PeplumWaistband()
                        Case Is = "Scarf Hem"
                            Call ScarfPeplumFront(FSideWaist)
                    End Select

            End Select
        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the Back and Side Back with the shoulder princess seam, using the same front-derived
    ''' shoulder length.
    ''' </summary>
    Friend Sub DressShoulderPrincessBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Any nonzero ShoulderLength raises the back shoulder 0.25, measured from its own shoulder
        ' point.
        If udtSetting.ShoulderLength <> 0.0 Then
            ShoulderPt.Y = ShoulderPt.Y + 0.25
        End If
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ' The seam point is measured along the back shoulder after Locate, so it splits the length
        ' that matches the front.
        LegLength = LINELENGTH(BNeckPt, ShoulderPt)
        LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
        Locate(BNeckPt, ShoulderPt, LegLength, ShoulderRight)
        AddLineBP(BNeckPt, ShoulderRight)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ShoulderRight, dpP1, BUDartPoint)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        AddLineBP(ShoulderRight, ShoulderPt)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ShoulderRight, dpP1, BUDartPoint)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        ' The armhole is drawn on layer 105, so it goes only on the Side Back.
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = ArmscyeTop.X - 1
        dpP0.Y = BArmDepth.Y
        dpP1.X = dpP0.X
        dpP1.Y = WaistRightDart.Y + 0.5

        DrawGrainline(dpP0, dpP1)
        EmpirePrincessBackWaistline()
        ' The Back label's height is Depth itself, not a level taken from arm depth.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If
        ' The pieces are separated in the same order and offsets as in the armhole back.
        GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        ' This is the same peplum dispatch as the armhole back routine.
        Select Case udtStyleText.UStyle
            Case Is = "Tail Coat"
                Call TailCoatPeplum()
            Case Is = "Peplum"
                Select Case udtStyleText.PeplumStyle
                    Case Is = "Straight"
                        Call StraightPeplumBack(BSideWaist, BHip)
                    Case Is = "Graduated"
                        Call GraduatedPeplumBack(BSideWaist, BHip)
                    Case Is = "Split"
                        Call StraightPeplumBack(BSideWaist, BHip)
                    Case Is = "Petal"
                        Call StraightPeplumBack(BSideWaist, BHip)
                    Case Is = "Scarf Hem"
                        Call ScarfPeplumBack(BSideWaist)
                End Select

        End Select
    End Sub
End Module
