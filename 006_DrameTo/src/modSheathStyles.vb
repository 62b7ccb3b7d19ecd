''' <summary>
''' Drafts the front and back bodice pattern pieces for woven sheath, knit sheath, men's knit shirt
''' and plain dress styles on the active CAD drawing. Fronts go on layer 0 and backs on layer 1.
''' Each routine splits chest, waist and hip into front and back parts, places the arm-depth point,
''' then draws the neckline, shoulder, armhole, side seam and either the waist line or the skirt,
''' then seams and a label. SheathFront and DressFront store the front side-seam length in
''' gdFSideseamLength, and the sheath, knit and men's back routines read it to place the back arm
''' depth, so a front must run before its back. The private fields are scratch state that each
''' routine overwrites, and each back routine ends by shifting the back piece with SeparatePieces
''' and saving that shift in gdBackXOffset.
''' </summary>
Friend Module modSheathStyles
    Private FLDartPoint As Point2d
    ''' <summary>
    ''' Horizontal shelf between the arm-depth point and the lower armhole point, never less than
    ''' 0.25.
    ''' </summary>
    Private ArmShelf As Double
    ''' <summary>
    ''' SideTopLength and SideBottomLength are the front side seam above and below the bust dart,
    ''' and their sum leaves out the dart intake.
    ''' </summary>
    Private SideBottomLength As Double
    Private SideTopLength As Double
    Private BArmDepth As Point2d
    Private BNeckPt As Point2d
    Private FUDartPoint As Point2d
    Private FArmDepth As Point2d
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private BChest As Double
    Private BSideWaist As Point2d
    ''' <summary>
    ''' Shared scratch point, reused for marking starts, label anchors and the piece-separation
    ''' offset.
    ''' </summary>
    Private dpP0 As Point2d
    Private FChest As Double
    Private Depth As Double
    Private Chest As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private FHip As Double
    Private BHip As Double
    Private BustAdj As Double
    Private BWaist As Double
    Private HemAllowance As Double

    ''' <summary>
    ''' Drafts the woven sheath front with a side bust dart, optional waist darts and a skirt unless
    ''' the style is "Dress". Sets gdFSideseamLength, which SheathBack needs, so this routine must
    ''' run first.
    ''' </summary>
    Friend Sub SheathFront()
        Try

            gActiveCAD.SetLayer(-1, 0)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0

            GetSkirtFinLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2
            ' Chest is half of FWidth plus design ease, less 0.25, plus the chest-width setting.
            Chest = udtMeas.FWidth / 2 + gdDesignEase - 0.25 + udtSetting.FChestWidth
            ' The shelf is 15% of the gap between FChest and Chest, whichever is larger. For
            ' example, FChest 10 and Chest 8 give 0.3. FChest 9 and Chest 8.5 give 0.075, which is
            ' then raised to the 0.25 floor.
            ArmShelf = Math.Abs((FChest - Chest) * 0.15)
            If ArmShelf < 0.25 Then ArmShelf = 0.25
            'Get Start Points
            CalcSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' Raised after the dart points are computed, so the dart points keep the unraised
            ' level. A BustAdj of 0.5 lifts the arm depth by 1.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            'Draw Necklines
            SheathNecklines(FrontFinLength, BackFinLength, BustAdj, HemAllowance)
            ' Neck and shoulder points are read from the globals only after SheathNecklines has
            ' run.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Call DrawBustPt(BustAdj)
            ' Marking lines run from centre front (X 0) out to the arm depth and to the side
            ' waist.
            dpP0.X = 0.0 : dpP0.Y = FArmDepth.Y
            Call DrawMarkings(dpP0, FArmDepth)
            dpP0.X = 0.0 : dpP0.Y = 0.0
            Call DrawMarkings(dpP0, FSideWaist)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt)

            'Draw Armhole
            UarmMid.X = ShoulderPt.X + 0.125
            ' The upper armhole point sits 0.125 to the right in X and 0.75 below the shoulder
            ' point.
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' Halfway between shoulder and arm depth, then shifted by the chest-level setting. For
            ' example, shoulder Y 16 and arm depth Y 8 give 12 plus FChestLevel.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + ArmShelf
            LArmMid.Y = FArmDepth.Y
            ' The bottom armscye point starts equal to the top point before both are passed to the
            ' armhole routine.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            DrawFrontUpperDarts(SideTop, SideBottom, SideDartCenter, SideDartPt)
            AddLineBP(FArmDepth, SideTop)

            ' For WaistFit 3 the side waist drops to the waist line (Y 0). It goes straight below
            ' the arm depth when there are no front darts, otherwise below the lower dart leg.
            ' Other fits keep the point from CalcSheathSideBustDart.
            If udtStyle.WaistFit = 3 Then
                If udtStyle.FDarts = 0 Then
                    FSideWaist.X = FArmDepth.X
                    FSideWaist.Y = 0.0
                Else
                    FSideWaist.X = SideBottom.X
                    FSideWaist.Y = 0.0
                End If
            End If
            AddLineBP(SideBottom, FSideWaist)
            ' The two seam pieces are summed. For example, 3 above the dart plus 5 below gives 8,
            ' which SheathBack matches on the back.
            SideTopLength = LINELENGTH(FArmDepth, SideTop)
            SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
            gdFSideseamLength = SideTopLength + SideBottomLength

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            ' "Dress" closes the piece with a waist line from centre front. Any other style text
            ' draws the sheath skirt from the side waist.
            Select Case udtStyleText.UStyle
                Case "Dress"
                    'Draw Side Waist/Hip
                    dpP0.X = 0.0 : dpP0.Y = 0.0
                    AddLineBP(dpP0, FSideWaist)
                Case Else
                    Call DrawSheathFrontSkirt(FSideWaist, FHip)
            End Select

            ' Seam allowances are added only when SeamAll is positive. The 0 matches this piece's
            ' layer.
            If udtSetting.SeamAll > 0 Then AddSeams(0, modLayerConstants.colUFront, True)

            'Add Label
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y
            ' The label is anchored 4 units right of the arm-depth point, at the same height.
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 0)
        Catch ex As Exception
            ' The current method name is passed so the error report names this routine.
            Dim st = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts the sheath back on layer 1, sizing its side seam from gdFSideseamLength, which
    ''' SheathFront must have set. It then shifts the piece beside the front according to the
    ''' hemline sweep.
    ''' </summary>
    Friend Sub SheathBack()
        gActiveCAD.SetLayer(-1, 1)
        gActiveCAD.SetColor(-1, colUBack)
        giBBodySide = 0
        GetSkirtFinLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf / 3 * 2
        ' Back X is measured from centre back at -gdBodyWidth. For example, gdBodyWidth 20 and
        ' BChest 9 put the arm depth at -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' The side waist starts 0.75 less than BHip in from centre back.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0
        ' Both branches reposition BArmDepth from BSideWaist using the front side-seam length, so
        ' the seams pair up.
        If udtStyle.WaistFit = 3 And udtStyle.FDarts = 0 Then
            Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        End If
        ' The side waist is reset after the arm depth is placed. WaistFit 3 puts it straight below
        ' the arm depth; other fits restore the hip-based X.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0.0
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0.0
        End If
        Dim ShLngnd As Point2d
        ' The shoulder line starts at a copy of the global back neck point.
        ShLngnd.X = gdpBNeckPt.X : ShLngnd.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Marking lines start at centre back rather than at X 0.
        dpP0.X = -gdBodyWidth : dpP0.Y = BArmDepth.Y
        Call DrawMarkings(dpP0, BArmDepth)
        dpP0.X = -gdBodyWidth : dpP0.Y = 0.0
        Call DrawMarkings(dpP0, BSideWaist)
        DrawBackShoulderLine(ShLngnd, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        DrawBackArmhole(ShLngnd, ShoulderPt, BArmDepth)
        ' The back side seam joins the arm depth to the side waist.
        AddLineBP(BArmDepth, BSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        Select Case udtStyleText.UStyle
            Case "Dress"
                'Draw Side Waist/Hip
                dpP0.X = -gdBodyWidth : dpP0.Y = 0.0
                AddLineBP(dpP0, BSideWaist)
            Case Else
                Call DrawSheathBackSkirt(BSideWaist, BHip)
        End Select
        If udtSetting.SeamAll > 0 Then AddSeams(1, modLayerConstants.colUBack, True)

        'Add Label
        dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 1)
        ' This is the offset that moves the back beside the front. For HemlineSweep 2 with
        ' HemFlare 2, it is -10. For any value not listed, the back is moved by -FHip with no
        ' vertical offset.
        Select Case udtStyle.HemlineSweep
            ' With FDarts 3 or 13 the back moves 5 further than the hip. For example, FHip 10
            ' gives -15.
            Case 1, 3 'open flare so back has less flare than front
                If udtStyle.FDarts = 3 Then
                    dpP0.X = -(FHip + 5) : dpP0.Y = 0.0
                ElseIf udtStyle.FDarts = 13 Then
                    dpP0.X = -(FHip + 5) : dpP0.Y = 0.0
                Else
                    dpP0.X = -FHip : dpP0.Y = 0
                End If
            Case 2
                ' This offset depends only on HemFlare and ignores the hip.
                dpP0.X = (-udtSetting.HemFlare * 5) : dpP0.Y = 0.0
            Case Else
                dpP0.X = -FHip : dpP0.Y = 0.0
        End Select
        ' The 1 matches the back's layer set at the top of this routine.
        Call SeparatePieces(1, dpP0)
        gdBackXOffset = dpP0.X   'save offset of Back pattern for Shoulder Drape method 10082017
    End Sub
    ''' <summary>
    ''' Drafts a dartless knit sheath front. The arm depth is set directly from FChest and Cb, and
    ''' the skirt is always drawn. Unlike SheathFront, it does not assign gdFSideseamLength itself.
    ''' </summary>
    Friend Sub KnitSheathFront()
        Try

            giFBodySide = 0
            gActiveCAD.SetLayer(-1, 0)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            ' Half of Cb, less armdrop, plus twice the bust adjustment. For example, Cb 16,
            ' Armdrop 1 and BustAdj 0.25 give 8 − 1 + 0.5 = 7.5.
            FArmDepth.Y = Depth - udtSetting.Armdrop + BustAdj * 2
            'Draw Necklines
            SheathNecklines(FrontFinLength, BackFinLength, BustAdj, HemAllowance)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            dpP0.X = 0.0 : dpP0.Y = FArmDepth.Y
            Call DrawMarkings(dpP0, FArmDepth)
            dpP0.X = 0.0 : dpP0.Y = 0.0
            Call DrawMarkings(dpP0, FSideWaist)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            ' Draws the side seam between the side waist and the arm depth with an extra value of
            ' 0.
            Call DrawFrontSideWaist(FSideWaist, FArmDepth, 0.0)

            Call DrawSheathFrontSkirt(FSideWaist, FHip)
            If udtSetting.SeamAll > 0 Then AddSeams(0, modLayerConstants.colUFront, True)

            'Add Label
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 0)
        Catch ex As Exception
            Dim st = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts the knit sheath back, placing the arm depth from the side waist and
    ''' gdFSideseamLength, then separating it by a fixed amount.
    ''' </summary>
    Friend Sub KnitSheathBack()
        gActiveCAD.SetLayer(-1, 1)
        gActiveCAD.SetColor(-1, colUBack)
        giBBodySide = 0
        GetSkirtFinLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' Overwrites the arm depth computed just above, using the front side-seam length, so a
        ' front routine must run first.
        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        dpP0.X = -gdBodyWidth : dpP0.Y = BArmDepth.Y
        Call DrawMarkings(dpP0, BArmDepth)
        ' The waist marking starts gdCbIndent in from centre back, unlike the arm-depth marking.
        dpP0.X = -(gdBodyWidth - gdCbIndent) : dpP0.Y = BSideWaist.Y
        Call DrawMarkings(dpP0, BSideWaist)
        Dim ShLngnd As Point2d
        DrawBackShoulderLine(ShLngnd, ShoulderPt)

        DrawBackArmhole(ShLngnd, ShoulderPt, BArmDepth)
        Call DrawBackSideWaist(BSideWaist, BArmDepth, 0.0)


        Call DrawSheathBackSkirt(BSideWaist, BHip)
        If udtSetting.SeamAll > 0 Then AddSeams(1, modLayerConstants.colUBack, True)

        'Add Label
        dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 1)
        'Separate Back
        dpP0.X = -7 : dpP0.Y = 0.0
        ' The fixed offset of -7 applies whatever the hip or hem settings.
        Call SeparatePieces(1, dpP0)
        gdBackXOffset = dpP0.X   'save offset of Back pattern for Shoulder Drape method 10082017
    End Sub
    ''' <summary>
    ''' Men's version of the knit sheath front, using GetMenChest and passing a zero bust cup to the
    ''' necklines.
    ''' </summary>
    Friend Sub MensKnitShirtFront()
        Try

            giFBodySide = 0
            gActiveCAD.SetLayer(-1, 0)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength)
            GetMenChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' Depth is half of Cb. For example, Cb 18 gives 9, and Armdrop 1 puts the arm depth at
            ' 8.
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            ' Men's styles have no bust cup adjustment, so the arm depth is not raised.
            FArmDepth.Y = Depth - udtSetting.Armdrop
            'Draw Necklines
            SheathNecklines(FrontFinLength, BackFinLength, 0, HemAllowance)       'set Bustcup to zero
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            dpP0.X = 0.0 : dpP0.Y = FArmDepth.Y
            Call DrawMarkings(dpP0, FArmDepth)

            dpP0.X = 0.0 : dpP0.Y = 0.0
            Call DrawMarkings(dpP0, FSideWaist)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt)
            'Draw Armhole
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop,
                         ArmscyeBottom)
            Call DrawFrontSideWaist(FSideWaist, FArmDepth, 0.0)

            Call DrawSheathFrontSkirt(FSideWaist, FHip)
            If udtSetting.SeamAll > 0 Then AddSeams(0, modLayerConstants.colUFront, True)

            'Add Label
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 0)
        Catch ex As Exception
            Dim st = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Men's version of the knit back, using GetMenChest. Its waist marking starts at centre back
    ''' itself, with no gdCbIndent.
    ''' </summary>
    Friend Sub MensKnitShirtBack()
        gActiveCAD.SetLayer(-1, 1)
        gActiveCAD.SetColor(-1, colUBack)
        giBBodySide = 0
        GetSkirtFinLength(FrontFinLength, BackFinLength)
        GetMenChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        'get Point at Shoulder Line
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'draw CenterBack vertical Line
        dpP0.X = -gdBodyWidth : dpP0.Y = BArmDepth.Y
        Call DrawMarkings(dpP0, BArmDepth)
        dpP0.X = -gdBodyWidth : dpP0.Y = BSideWaist.Y
        Call DrawMarkings(dpP0, BSideWaist)

        'draw ShoulderLine
        Dim ShLngnd As Point2d
        DrawBackShoulderLine(ShLngnd, ShoulderPt)

        'draw Armhole
        Call DrawBackArmhole(ShLngnd, ShoulderPt, BArmDepth)
        Call DrawBackSideWaist(BSideWaist, BArmDepth, 0.0)
        'bodice back Skirt
        Call DrawSheathBackSkirt(BSideWaist, BHip)

        If udtSetting.SeamAll > 0 Then AddSeams(1, modLayerConstants.colUBack, True)
        'Add Label
        dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 1)
        'Separate Back
        dpP0.X = -7 : dpP0.Y = 0.0
        Call SeparatePieces(1, dpP0)
        gdBackXOffset = dpP0.X      'save offset of Back pattern for Shoulder Drape method 10082017
    End Sub

    ''' <summary>
    ''' Trues the side dart ends and then draws both legs from the dart point. Parameters are ByRef,
    ''' so any change TrueSideDartEnd makes reaches SheathFront's fields.
    ''' </summary>
    Friend Sub DrawFrontUpperDarts(ByRef SideTop As Point2d, ByRef SideBottom As Point2d, ByRef SideDartCenter As Point2d, ByRef DartPt As Point2d)
        Call TrueSideDartEnd(SideDartCenter, DartPt, SideTop, SideBottom)
        Call DrawDartLeg(DartPt, SideTop)
        Call DrawDartLeg(DartPt, SideBottom)
    End Sub

    ''' <summary>
    ''' Drafts a bodice-only dress front with zero fin lengths and no skirt. It records the front
    ''' side-seam length and side waist X in globals.
    ''' </summary>
    Friend Sub DressFront()
        Try

            gActiveCAD.SetLayer(-1, 0)
            gActiveCAD.SetColor(-1, colUFront)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            FrontFinLength = 0.0 : BackFinLength = 0.0
            'layout Top Portion
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            ' Depth is 0.44 of Cb. For example, Cf 17, Cb 16 and Armdrop 1 give 17 − 7.04 − 1 =
            ' 8.96.
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            HemAllowance = udtSetting.SeamAll
            'draw Necklines
            SheathNecklines(FrontFinLength, BackFinLength, 0, HemAllowance)    'set BustCup to zero
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The shoulder is lifted 0.25 only when ShoulderLength is positive. Locate then runs
            ' in either case with the negated ShoulderLength.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' Unlike SheathFront, armdrop is also subtracted here. For example, shoulder 17 and
            ' arm depth 9 give 13 + FChestLevel − Armdrop.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            AddLineBP(FArmDepth, FSideWaist)
            gdpFSideWaist.X = FSideWaist.X
            ' Here the side seam is one straight line with no dart, so its length is just the
            ' distance between the two points.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP0.X = 0.0 : dpP0.Y = 0.0 'this is the distal point of the skirt with hemflare at zero
            AddLineBP(dpP0, FSideWaist)

            ' The label sits at a fixed X of -4, not relative to the arm depth.
            dpP0.X = -4 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 0)

            If udtSetting.SeamAll > 0 Then AddSeams(0, modLayerConstants.colUFront, True)
        Catch ex As Exception
            Dim st = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts the dress back bodice with the same arm-depth height formula as DressFront. It draws
    ''' its own shoulder line and shifts the piece by the hip width.
    ''' </summary>
    Friend Sub DressBack()

        gActiveCAD.SetLayer(-1, 1)
        gActiveCAD.SetColor(-1, colUBack)

        'note (-) x on board, subtract x on Back
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        FrontFinLength = 0.0 : BackFinLength = 0.0
        'layout Top Portion
        Depth = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        HemAllowance = udtSetting.SeamAll
        'draw top half of Pattern
        BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' When ShoulderLength is positive, the shoulder Y is set 0.5 below the back neck point
        ' before Locate applies gdFShLth.
        If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpBNeckPt.Y - 0.5
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        AddLineBP(BNeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' Armdrop is subtracted, matching DressFront.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)

        ' Records the side waist X globally, then closes the bodice with a waist line from centre
        ' back.
        gdpBSideWaist.X = BSideWaist.X : dpP0.X = -gdBodyWidth : dpP0.Y = 0.0
        AddLineBP(dpP0, BSideWaist)    'Draw Top of Back
        'Add Label
        dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        Call DrawText(dpP0, 1)
        If udtSetting.SeamAll > 0 Then AddSeams(1, modLayerConstants.colUBack, True)
        'Separate Back
        dpP0.X = -FHip : dpP0.Y = 0.0
        Call SeparatePieces(1, dpP0)

        ' The same hip offset is saved in both gdSloperXOffset and gdBackXOffset.
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X
    End Sub
End Module
