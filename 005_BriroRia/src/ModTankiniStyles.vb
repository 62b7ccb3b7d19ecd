''' <summary>
''' Drafts the front and back bodice pieces of three tankini tops (tank, halter and bandeau) in the
''' active CAD drawing, with the front on layer 100 and the back on layer 104. Each front routine
''' gets chest and waist widths and builds key points, with centre front at x = 0 and the piece
''' extending to negative x. It draws the CF, neckline, shoulder, armhole, side seam and waist,
''' stores their lengths in global values, then calls its matching back routine. The back routines
''' work from centre back at x = -gdBodyWidth; for example, gdBodyWidth 20 and BWaist 7 put the back
''' side waist at x -13. All routines share the module-level points, so each back routine recomputes
''' chest, waist and depth, and reads only the lengths the front stored, such as gdFSideseamLength.
''' </summary>
Module modTankiniStyles
    ''' <summary>
    ''' These points live at module level, so a back routine overwrites whatever its front left in
    ''' them; each routine that uses a point reassigns it before reading it.
    ''' </summary>
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim ArmscyeTop As Point2d
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d
    Dim CfNeckPt As Point2d
    Dim CbNeckPt As Point2d
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    ''' <summary>
    ''' Holds a neck arc length only until it is added into the neck-length total.
    ''' </summary>
    Dim LegLength As Double
    Dim FArmDepth As Point2d
    Dim BArmDepth As Point2d
    Dim P0 As Point2d
    ''' <summary>
    ''' Scratch points reused for many unrelated positions; each group of steps sets them just
    ''' before the call that reads them.
    ''' </summary>
    Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Dim FWaist As Double, BWaist As Double, FChest As Double, BChest As Double
    Dim FSw As Double
    Dim Depth As Double
    Dim Cb As Double
    ''' <summary>
    ''' Result of gActiveCAD.Last; the fetched handle is tagged with mirror-line data only when this
    ''' is True.
    ''' </summary>
    Dim bReturnVal As Boolean
    '----------------------------------------------------------------------
    ''' <summary>
    ''' Draws the front of a Tankini
    ''' </summary>
    Friend Sub TankiniTankFront()

        ' Any exception here is reported through GeneralError with this method's name. That
        ' includes one raised inside TankiniTankBack, which has no handler of its own.
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            '
            '"Swimwear front"
            GetSwimwearChest(FChest, BChest)
            GetSwimwearWaist(FWaist, BWaist)
            '
            CalcNeckline()
            CalcNeckShoulderPoints()
            '
            '-- The neck is drawn from the letter F to the letter D of the
            '     "FSw Diagram", and is 1/3 of the "BNL"...Ie. BNL = BNW + BNH
            '-- The shoulders slope is defined as the line from the letter D to
            '     the letter C, then drawn a "3/8" vertical line to point B (waist)
            '-- Depth of armscye is 2cm from below the level of the waist on the
            '     "FCir" Line
            '----------------------------------------------------------------------------------
            Depth = udtMeas.Cb * 0.44
            '
            CfNeckPt.X = 0
            ' The centre front neck sits FNeckDepth below the full front length; e.g. Cf 14 with
            ' FNeckDepth 3 puts it at y 11.
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

            CfWaistPt.X = 0
            CfWaistPt.Y = 0
            '
            '--- FArmDepth
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FWaist
            dpP1.Y = 0
            ' FArmDepth comes from Locate, working from the chest point (-FChest, Depth) toward
            ' the waist point (-FWaist, 0) with distance 1. It becomes the bottom end of the
            ' armhole arc and the top of the side seam.
            Locate(dpP0, dpP1, 1, FArmDepth)
            '
            '-- FSideWaist
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            '
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            '
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            '
            LocateMid(NeckPt, ShoulderPt, P0)
            ' The neck and shoulder points are each re-placed StrapWidth/2 from their original
            ' midpoint P0, so the shoulder line spans the strap width. P0 must be taken before
            ' either point moves, and gdFShLth is later set to StrapWidth for this reason.
            Locate(P0, NeckPt, udtSetting.StrapWidth / 2, NeckPt)
            Locate(P0, ShoulderPt, udtSetting.StrapWidth / 2, ShoulderPt)

            DrawCF(CfNeckPt, CfWaistPt)

            ' After DrawCF, the handle of the last drawn entity is fetched and passed to
            ' SetMirrorLineXData.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)


            If udtSetting.SeamAll > 0 Then
                dpP1.X = CfNeckPt.X
                dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                DrawMarkings(CfNeckPt, dpP1)
            End If

            '-- Draw The Neckline
            dpP0.X = 0
            dpP0.Y = CfNeckPt.Y
            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y
            ' The neckline end is offset 0.6875 toward centre front and 1.8125 up from the
            ' narrowed neck point, plus the user adjustments. With zero adjustments and CfNeckPt.Y
            ' 11, it sits at y 12.8125.
            dpP2.X = NeckPt.X + 0.6875 + udtSetting.FNeckWidth
            dpP2.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
            AddArcBP(dpP2, dpP1, dpP0)
            ' The same three points, measured as an arc, give the curved part of the neck length.
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            '
            dpP1.X = NeckPt.X + 0.6875 + udtSetting.FNeckWidth
            dpP1.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
            '
            AddLineBP(NeckPt, dpP1)

            ' The front neck length is the straight segment plus the arc length held in LegLength.
            gdFNeckLength = LINELENGTH(NeckPt, dpP1) + LegLength
            '
            AddLineBP(NeckPt, ShoulderPt)
            '
            Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - FArmDepth.Y) / 2, P0)
            ' LinePt first places ArmscyeTop from ShoulderPt at half the drop from shoulder to arm
            ' depth. Only its Y survives, because the next line replaces X.
            LinePt(ShoulderPt, P0, (ShoulderPt.Y - FArmDepth.Y) / 2, -gdRAngle, ArmscyeTop)
            ArmscyeTop.X = ShoulderPt.X + 0.25 + udtSetting.FChestWidth
            ' FChestLevel shifts the armhole top up or down. FChestWidth, added to the 0.25 base,
            ' sets its X distance from the shoulder.
            ArmscyeTop.Y = ArmscyeTop.Y + udtSetting.FChestLevel
            '
            AddLineBP(ShoulderPt, ArmscyeTop)
            '
            gdFArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)
            dpP1.X = ArmscyeTop.X
            ' A point 0.25 straight below ArmscyeTop is the middle of the three points that define
            ' the armhole arc ending at FArmDepth.
            dpP1.Y = ArmscyeTop.Y - 0.25
            AddArcBP(ArmscyeTop, dpP1, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, dpP1, FArmDepth)
            ' The armhole length is the straight top segment plus the arc.
            gdFArmLength = gdFArmTop + gdFArmBot
            gdFShLth = udtSetting.StrapWidth
            '
            AddLineBP(FArmDepth, FSideWaist)
            '
            dpP0.X = 0
            dpP0.Y = 0
            AddLineBP(dpP0, FSideWaist)
            ' The front waist length runs from centre front (0,0) to the side waist, so it equals
            ' FWaist while the side point stays at y 0.
            gdUFWaistLength = LINELENGTH(dpP0, FSideWaist)
            '
            '-- Draw Side Seam Warp & Weft Arrow
            '----------------------------------------------------------
            dpP0.X = FSideWaist.X + 1
            ' The grain arrow sits 3 above the waist line and runs from 1 inside the side seam to
            ' 1 short of centre front.
            dpP0.Y = FSideWaist.Y + 3
            dpP1.X = -1
            dpP1.Y = FSideWaist.Y + 3
            DrawDOGS(dpP0, dpP1)
            '
            '-- Draw Piece Name
            '---------------------------------------------
            dpP0.X = FSideWaist.X / 2
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            '
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            '
            '-- Draw The Separate Pieces
            '-------------------------------
            dpP0.X = 0
            ' (0, 3) is the offset handed to SeparatePieces for layer 100.
            dpP0.Y = 3
            SeparatePieces(100, dpP0)

            ' The back is drafted last and overwrites the shared module points, so nothing after
            ' this call may rely on front values held in them.
            TankiniTankBack()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try


    End Sub
    '----------------------------------------------------------------------------
    ''' <summary>
    ''' Draws the back of a Tankini...This sub is called from TankiniTankFront sub
    ''' </summary>
    Friend Sub TankiniTankBack()

        ' This routine has no handler of its own, so any failure surfaces in the calling front
        ' routine's Catch.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        '
        '"Swimwear Back"
        GetSwimwearChest(FChest, BChest)
        GetSwimwearWaist(FWaist, BWaist)
        '
        Cb = udtMeas.Cb - 1.5
        Depth = udtMeas.Cb * 0.44
        '
        '--- BArmDepth
        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = Depth
        dpP1.X = -(gdBodyWidth - BChest)
        dpP1.Y = 0
        Locate(dpP0, dpP1, 1, BArmDepth)
        ' BArmDepth is placed 1 from the chest-depth point toward the waist, along the vertical at
        ' -(gdBodyWidth - BChest). It is then moved 0.5 further toward centre back, where x
        ' decreases.
        BArmDepth.X = BArmDepth.X - 0.5
        '
        '-- Neckline and shoulder points
        '----------------------------------------------
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        '
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        '
        LocateMid(NeckPt, ShoulderPt, P0)
        ' This is the same strap narrowing as the front: each point ends StrapWidth/2 from the
        ' original midpoint.
        Locate(P0, NeckPt, udtSetting.StrapWidth / 2, NeckPt)
        Locate(P0, ShoulderPt, udtSetting.StrapWidth / 2, ShoulderPt)
        '
        '-- BSideWaist
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        '
        '-- CB Waist and Neck
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = Cb - udtSetting.BNeckDepth
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = 0
        '
        '-- Armscye
        Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - BArmDepth.Y) / 2, ArmscyeTop)
        LinePt(ShoulderPt, ArmscyeTop, (ShoulderPt.Y - BArmDepth.Y) / 2, gdRAngle, ArmscyeTop)
        ' ArmscyeTop is set outright here. X is the shoulder X - 0.25 + BChestWidth. Y is halfway
        ' down from the shoulder to BArmDepth, plus BChestLevel; e.g. shoulder y 20 and arm depth
        ' y 7 give 13.5 before the level adjustment.
        ArmscyeTop.X = ShoulderPt.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        '
        '-- Draw The Neckline
        dpP1.X = CbNeckPt.X + 0.25
        dpP1.Y = CbNeckPt.Y
        ' The back neck end uses -0.6875 in X where the front used +0.6875, since the back extends
        ' from centre back the other way.
        dpP2.X = NeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP2.Y = CbNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        AddArcBP(dpP2, dpP1, CbNeckPt)
        LegLength = LENGTHOFARC(CbNeckPt, dpP1, dpP2)
        '
        dpP0.X = NeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP0.Y = CbNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        '
        AddLineBP(dpP0, NeckPt)
        ' The back neck length is the arc plus the straight piece, as on the front.
        gdBNeckLength = LegLength + LINELENGTH(dpP0, NeckPt)
        '
        '------- CB Dimensions ------
        DrawCB(CbNeckPt, CbWaistPt)
        '
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        '
        If udtSetting.SeamAll > 0 Then
            '-- Neck CB Seam
            dpP1.X = CbNeckPt.X
            ' Short CB segments extend SeamAll above the neck and below the waist to mark the
            ' allowance.
            dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
            DrawCB(CbNeckPt, dpP1)
            '-- Waist CB Seam
            dpP1.X = CbWaistPt.X
            dpP1.Y = CbWaistPt.Y - udtSetting.SeamAll
            DrawCB(CbWaistPt, dpP1)
        End If
        '
        AddLineBP(NeckPt, ShoulderPt)
        AddLineBP(ShoulderPt, ArmscyeTop)
        '
        gdBArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        '
        AddLineBP(BArmDepth, BSideWaist)
        '
        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        AddLineBP(dpP0, BSideWaist)
        ' The back waist length runs from centre back to the side waist; e.g. gdBodyWidth 20 and
        ' BWaist 7 give 7.
        gdUBWaistLength = LINELENGTH(dpP0, BSideWaist)
        '
        '-- Draw Side Seam Warp & Weft Arrow
        '-----------------------------------------------
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BSideWaist.Y + 2
        dpP1.X = BSideWaist.X - 1
        dpP1.Y = BSideWaist.Y + 2
        DrawDOGS(dpP0, dpP1)
        '
        '-- Draw Piece Name
        '---------------------------------------------
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y

        gsPieceName = "Back"
        DrawText(dpP0, 104)
        '
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        '
        GetSeparatePiecesBackOffset(dpP0)
        ' Y is set to 3 after the offset lookup, giving the back the same vertical offset as the
        ' front.
        dpP0.Y = 3
        SeparatePieces(104, dpP0)
        '
    End Sub
    '------------------------------------------------------------------
    Friend Sub TankiniHalterFront()

        ' HalterBack runs inside this Try, so its errors are also reported under this method's
        ' name.
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            '
            '"Swimwear front"
            GetSwimwearChest(FChest, BChest)
            GetSwimwearWaist(FWaist, BWaist)
            '
            Depth = udtMeas.Cb * 0.44
            ' FSw is half the front width, and the neckline ends at 67% of it; e.g. FWidth 12
            ' gives FSw 6 and an end at x -4.02.
            FSw = udtMeas.FWidth / 2
            '
            '--- FArmDepth
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FWaist
            dpP1.Y = 0
            ' Here Locate uses a distance of 2, where the tank front used 1.
            Locate(dpP0, dpP1, 2, FArmDepth)
            '
            '-- FSideWaist
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            '
            CfNeckPt.X = 0
            ' The halter centre front neck is fixed 2 below the full front length instead of using
            ' FNeckDepth.
            CfNeckPt.Y = udtMeas.Cf - 2
            '
            CfWaistPt.X = 0
            CfWaistPt.Y = 0
            '
            DrawCF(CfWaistPt, CfNeckPt)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

            If udtSetting.SeamAll > 0 Then
                '
                '-- Center Neck Seam
                dpP1.X = CfNeckPt.X
                dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                DrawCF(CfNeckPt, dpP1)

                '-- Center Waist Seam
                dpP1.X = CfWaistPt.X
                dpP1.Y = CfWaistPt.Y - udtSetting.SeamAll
                DrawCF(CfWaistPt, dpP1)
            End If
            '-- Draw The Neckline "Arc-center-to"
            dpP1.X = -0.25
            dpP1.Y = udtMeas.Cf - 2
            '-- Draw The Neckline "Arc-center-through"
            dpP2.X = -(FSw * 0.67)
            dpP2.Y = udtMeas.Cf - 1.75
            ' The neck arc runs from CF neck through a point 0.25 out to the neckline end. That
            ' end sits 0.25 higher than CF neck (Cf - 1.75 against Cf - 2).
            AddArcBP(CfNeckPt, dpP1, dpP2)

            gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, dpP2)
            '-- Draw The Armscye
            dpP0.X = -(FSw * 0.67)
            dpP0.Y = udtMeas.Cf - 1.75
            '
            Locate(FArmDepth, dpP0, 0.25, dpP1)

            dpP1.X = dpP1.X + 0.1
            AddArcBP(dpP0, dpP1, FArmDepth)

            ' The whole halter armhole is this one arc, so gdFArmLength is just its length.
            gdFArmLength = LENGTHOFARC(dpP0, dpP1, FArmDepth)


            AddLineBP(FArmDepth, FSideWaist)
            ' gdFSideseamLength must be set here before TankiniHalterBack runs, because the back
            ' sizes its side seam from it.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            '
            dpP0.X = 0
            dpP0.Y = 0

            AddLineBP(dpP0, FSideWaist)
            gdUFWaistLength = LINELENGTH(dpP0, FSideWaist)

            '-- Draw Side Seam Warp & Weft Arrow
            '----------------------------------------------------------
            dpP0.X = FSideWaist.X + 1
            dpP0.Y = FSideWaist.Y + 3
            dpP1.X = -1
            dpP1.Y = FSideWaist.Y + 3
            DrawDOGS(dpP0, dpP1)
            '
            '-- Draw Piece Name
            '---------------------------------------------
            dpP0.X = FSideWaist.X / 2
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            '
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' The back is drafted before the front pieces are separated. The back reuses dpP0, so
            ' dpP0 is refilled by GetSeparatePiecesFrontOffset afterwards.
            TankiniHalterBack()

            GetSeparatePiecesFrontOffset(dpP0)
            dpP0.Y = 3
            SeparatePieces(100, dpP0)

            ' Pieces on layer 131 are offset FChest + 3 along x, with no vertical shift.
            dpP0.X = FChest + 3
            dpP0.Y = 0
            SeparatePieces(131, dpP0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub
    '-----------------------------------------------------------------------------
    Friend Sub TankiniHalterBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        '"Swimwear Back"
        GetSwimwearChest(FChest, BChest)
        GetSwimwearWaist(FWaist, BWaist)
        '
        Cb = udtMeas.Cb - 1.5
        Depth = udtMeas.Cb * 0.44
        '
        '--- BArmDepth
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        '
        '-- BSideWaist
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        '
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        '
        '-- CB Waist and Neck
        CbNeckPt.X = -gdBodyWidth
        ' The CB neck is 2 below the relocated arm depth. The back neck is then a single arc from
        ' CB to the armhole point, with no shoulder line.
        CbNeckPt.Y = BArmDepth.Y - 2
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = 0
        '
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BArmDepth)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BArmDepth)
        '
        '------- CB Dimensions ------
        DrawCB(CbNeckPt, CbWaistPt)
        '
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        '
        If udtSetting.SeamAll > 0 Then
            '-- Neck CB Seam
            dpP1.X = CbNeckPt.X
            dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
            DrawCB(CbNeckPt, dpP1)
            '-- Waist CB Seam
            dpP1.X = CbWaistPt.X
            dpP1.Y = CbWaistPt.Y - udtSetting.SeamAll
            DrawCB(CbWaistPt, dpP1)
        End If
        '
        '-- Must allow for straps
        '----------------------------------------------------------------
        AddLineBP(BArmDepth, BSideWaist)

        AddLineBP(BSideWaist, CbWaistPt)
        ' The back waist length is measured from centre back to the side waist.
        gdUBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        '-- Draw Side Seam Warp & Weft Arrow
        '-----------------------------------------------
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BSideWaist.Y + 1
        dpP1.X = BSideWaist.X - 1
        dpP1.Y = BSideWaist.Y + 1
        DrawDOGS(dpP0, dpP1)
        '
        '-- Draw Piece Name
        '---------------------------------------------
        dpP0.X = -(gdBodyWidth - 2)
        ' The label sits 2 inside centre back and 1 above the waist.
        dpP0.Y = 1
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        '
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        '
        GetSeparatePiecesBackOffset(dpP0)
        dpP0.Y = 3
        SeparatePieces(104, dpP0)

    End Sub
    '----------------------------------------------------------------------------------------------------
    Friend Sub TankiniBandeauFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            '
            '"Swimwear front"
            GetSwimwearChest(FChest, BChest)
            GetSwimwearWaist(FWaist, BWaist)
            '
            Depth = udtMeas.Cb * 0.44
            '
            '--- FArmDepth
            FArmDepth.X = -FChest
            ' FArmDepth is the chest point itself, with no Locate adjustment.
            FArmDepth.Y = Depth
            '-- FSideWaist
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0

            Select Case udtStyleText.UStyle
                Case "Bikini"
                    ' For Bikini, the side waist is moved to BustRadius - 0.5 from FArmDepth along
                    ' the line toward the waist point; e.g. BustRadius 4 gives a 3.5 side seam.
                    Locate(FArmDepth, FSideWaist, udtMeas.BustRadius - 0.5, FSideWaist)

                Case Else
                    FSideWaist.X = -FWaist
                    FSideWaist.Y = 0
            End Select

            dpP0.X = 0
            ' The CF line is drawn with the seam allowance built in, from SeamAll below the
            ' side-waist level to 2 + SeamAll above FArmDepth, so no separate seam marks are
            ' drawn.
            dpP0.Y = FSideWaist.Y - udtSetting.SeamAll

            dpP1.X = 0
            dpP1.Y = FArmDepth.Y + 2 + udtSetting.SeamAll
            DrawCF(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

            dpP0.X = 0
            dpP0.Y = FArmDepth.Y + 2

            dpP1.X = -1
            dpP1.Y = FArmDepth.Y + 2
            ' The neckline is an arc from CF, 2 above the arm depth, through a point 1 out, ending
            ' at FArmDepth.
            AddArcBP(dpP0, dpP1, FArmDepth)

            gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FArmDepth)

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            '
            dpP0.X = 0
            ' The waist line is drawn at the side waist's height, which is no longer necessarily 0
            ' in the Bikini case.
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)
            gdUFWaistLength = LINELENGTH(dpP0, FSideWaist)
            '
            '-- Draw Piece Name
            '---------------------------------------------
            dpP0.X = FSideWaist.X / 2
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            '
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' The back must follow the front, because its Bikini case reads gdFSideseamLength set
            ' above.
            TankiniBandeauBack()

            StraightStraps()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub
    '-------------------------------------------------------------------------
    Friend Sub TankiniBandeauBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        '"Swimwear Back"
        GetSwimwearChest(FChest, BChest)
        GetSwimwearWaist(FWaist, BWaist)
        '
        Cb = udtMeas.Cb - 1.5
        Depth = udtMeas.Cb * 0.44
        '
        '--- BArmDepth
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        '
        '-- BSideWaist
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0

        ' BArmDepth is nudged 0.5 from the chest point toward the waist point before either style
        ' branch uses it.
        Locate(BArmDepth, BSideWaist, 0.5, BArmDepth)
        Select Case udtStyleText.UStyle
            ' In Bikini, the CB neck is 1 below the arm depth, and the side waist is placed
            ' gdFSideseamLength from BArmDepth so the front and back side seams match. Other
            ' styles keep the CB neck 2 below and the side waist at y 0.
            Case "Bikini"
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = BArmDepth.Y - 1
                BSideWaist.X = -(gdBodyWidth - BWaist)
                Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)


            Case Else
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = BArmDepth.Y - 2
                BSideWaist.X = -(gdBodyWidth - BWaist)
                BSideWaist.Y = 0
        End Select
        '
        AddLineBP(BArmDepth, BSideWaist)
        '
        dpP1.X = CbNeckPt.X + 0.25
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BArmDepth)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BArmDepth)
        '
        dpP0.X = CbNeckPt.X
        ' The CB line includes the seam allowance at both ends. Its bottom follows BSideWaist.Y,
        ' so in the Bikini case it stops at the raised side-waist height.
        dpP0.Y = CbNeckPt.Y + udtSetting.SeamAll
        '
        dpP1.X = CbNeckPt.X
        dpP1.Y = BSideWaist.Y - udtSetting.SeamAll
        '
        DrawCB(dpP0, dpP1)
        '
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        '
        dpP1.X = CbNeckPt.X
        dpP1.Y = BSideWaist.Y
        '
        AddLineBP(dpP1, BSideWaist)
        ' The back waist runs horizontally from centre back at the side waist's height.
        gdUBWaistLength = LINELENGTH(dpP1, BSideWaist)
        '
        '-- Draw Piece Name
        '---------------------------------------------
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = BSideWaist.Y + 1

        gsPieceName = "Back"
        DrawText(dpP0, 104)
        '
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        '
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        ' gdBackXOffset keeps the X of the back offset point after this routine returns.
        gdBackXOffset = dpP0.X

    End Sub

End Module
