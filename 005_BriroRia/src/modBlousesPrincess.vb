' Drafts princess-seam blouse bodices as CAD geometry, with a front and a back routine for a seam
' that rises to the shoulder and another pair for a seam that rises to the armhole. Each routine
' gathers finished lengths and chest, waist and hip widths, builds points in the shared module
' fields, and draws the centre piece and the side piece on separate layers. It then hands the dart
' and side-waist points to the sheath skirt code, adds seams and moves the side piece apart. The
' front routines store the front shoulder length in gdFShLth, and the back routines reuse it, so
' the front is drafted before the back.
Imports CADEngineCameo.NET

Module modBlousesPrincess

    ''' <summary>
    ''' Total waist dart width. Half goes each side of the upper dart point to give the two waist
    ''' ends of the princess seam.
    ''' </summary>
    Dim FWDart As Double
    Dim BWDart As Double

    ''' <summary>
    ''' Waist-line ends of the princess seam, always at Y = 0. They are recomputed by every routine,
    ''' so front and back values never coexist.
    ''' </summary>
    Dim WaistLeftDart As modStructures.Point2d
    Dim WaistRightDart As modStructures.Point2d
    Dim NeckPt As modStructures.Point2d
    Dim BNeckPt As modStructures.Point2d
    Dim ShoulderPt As modStructures.Point2d

    ''' <summary>
    ''' Filled by GetSkirtFinLength at the start of every routine, together with HemAllowance.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double

    Dim FUDartPoint As modStructures.Point2d
    Dim FLDartPoint As modStructures.Point2d
    Dim BUDartPoint As modStructures.Point2d
    Dim BLDartPoint As modStructures.Point2d
    Dim FSideWaist As modStructures.Point2d
    Dim BSideWaist As modStructures.Point2d

    ''' <summary>
    ''' Scratch points reused for arc midpoints, label anchors, grainline ends and the separation
    ''' offset. Each use sets them again before reading them.
    ''' </summary>
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d

    ''' <summary>
    ''' Armhole depth factor, 44% of Cb. For example, Cb = 16 gives 7.04.
    ''' </summary>
    Dim Depth As Double
    Dim FChest As Double
    Dim BChest As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FHip As Double
    Dim BHip As Double

    Dim FArmDepth As modStructures.Point2d
    Dim BArmDepth As modStructures.Point2d

    Dim ArmscyeTop As modStructures.Point2d
    Dim UArmMid As modStructures.Point2d
    Dim LArmMid As modStructures.Point2d

    Dim HemAllowance As Double

    ''' <summary>
    ''' Where the princess seam meets the shoulder line. The centre piece and the side piece both
    ''' pass through it, so the two pieces join on one curve.
    ''' </summary>
    Dim ShoulderRight As modStructures.Point2d
    Dim LegLength As Double

    ''' <summary>
    ''' Draws the centre front (lyrFShape) and the side front (lyrFSideShape). Both pieces share one
    ''' curve from ShoulderRight down to FUDartPoint, then split to opposite waist dart legs. Errors
    ''' are reported under the method name, and the rest of the drawing is abandoned.
    ''' </summary>
    Friend Sub BlouseShoulderPrincessFront()

        Try

            modSheathHemlineShapes.GetSkirtFinLength(FrontFinLength,
                         BackFinLength, SideFrontFinLength,
                         SideBackFinLength, HemAllowance)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            FWDart = GetFrontDartWidth(FWaist, FHip)

            'Calculate shoulder dart location

            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            ' Arm depth is measured below Cf by Depth plus Armdrop. With Cf = 17, Depth = 7.04 and
            ' Armdrop = 1, Y = 8.96, at X = -FChest.
            FArmDepth.Y = (udtMeas.Cf - Depth) - udtSetting.Armdrop

            ' Example: a dart point at X = -4 with FWDart = 1 gives a right leg at -3.5 and a left
            ' leg at -4.5.
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0

            ' gdpFNeckPt and gdpFShldPt are read only after the neckline is drawn, so this call
            ' must stay ahead of those reads.
            modNecklines.DrawNecklineFront(FrontFinLength, HemAllowance, modLayerConstants.lyrFShape, modLayerConstants.colUFront)

            gActiveCAD.SetLayer(-1, lyrFShape)
            gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A set shoulder length first lifts the shoulder point by 0.25 before it is relocated
            ' along the neck–shoulder line.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' Kept globally so the back routines can give the back shoulder the same length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The seam lands past the shoulder midpoint by ShoulderDartPos. A 5-unit shoulder with
            ' ShoulderDartPos = 0.5 puts ShoulderRight 3 units from the neck.
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            AddLineBP(NeckPt, ShoulderRight)

            ' The arc's middle point sits 0.25 above the dart point, which gives the seam a slight
            ' curve into it.
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            modFunctionCalls.AddArcBP(ShoulderRight, dpP1, FUDartPoint)
            modFunctionCalls.AddLineBP(FUDartPoint, WaistRightDart)

            dpP0.X = -2
            dpP0.Y = Depth + 2
            ' gsPieceName is set before each text call because the text routine labels whatever
            ' name is current.
            gsPieceName = "Front"
            modText.DrawStyleText(dpP0, lyrFShape)


            gActiveCAD.SetLayer(-1, lyrFSideShape)
            gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
            ' The side piece takes the outer part of the shoulder and repeats the same seam curve,
            ' but it ends at the opposite (left) dart leg.
            AddLineBP(ShoulderRight, ShoulderPt)

            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            modFunctionCalls.AddArcBP(ShoulderRight, dpP1, FUDartPoint)
            modFunctionCalls.AddLineBP(FUDartPoint, WaistLeftDart)

            ' Armhole guides: UArmMid sits 0.125 out and 0.75 below the shoulder point. ArmscyeTop
            ' lies halfway between shoulder and arm-depth heights, shifted by FChestLevel and
            ' inset by FChestWidth. With shoulder Y 16 and arm depth 8.96, the base height is
            ' 12.48.
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UArmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)

            ' Grainline runs 2 units right of the side waist, from 4 beyond the finished length up
            ' to arm-depth height.
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = FrontFinLength + 4
            dpP1.X = FSideWaist.X + 2
            dpP1.Y = FArmDepth.Y

            modMarkings.DrawGrainline(dpP0, dpP1)

            ' For WaistFit 3 with HemlineSweep 2, no bodice side seam is drawn. The side waist
            ' collapses onto the arm depth, so the recorded side seam length becomes zero and the
            ' skirt starts from the underarm.
            If (udtStyle.WaistFit = 3) And (udtStyle.HemlineSweep = 2) Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                AddLineBP(FArmDepth, FSideWaist)
            End If

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then
                modSheathWaistDarts.SheathFrontWaistDarts()
            End If

            ' Garment type 5 gets no skirt and no seams.
            If giGarmentType <> 5 Then
                modSheathSkirts.DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If

            ' Seams are added per layer, so each piece gets its own outline.
            If (giGarmentType <> 5) And (udtSetting.SeamAll > 0) Then
                modMarkings.AddSeams(modLayerConstants.lyrFShape, modLayerConstants.colUFront, True)
            End If
            If (giGarmentType <> 5) And (udtSetting.SeamAll > 0) Then
                modMarkings.AddSeams(modLayerConstants.lyrFSideShape, modLayerConstants.colUSFront, True)
            End If

            dpP0.X = FUDartPoint.X - 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, lyrFSideShape)

            ' The offset routine fills dpP0, and the whole side-front layer is moved by it.
            modMarkings.GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(lyrFSideShape, dpP0)

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of the front shoulder variant for the back, with no local error handling. The centre
    ''' back ends at the left dart leg and the side back at the right, the reverse of the front.
    ''' </summary>
    Friend Sub BlouseShoulderPrincessBack()

        modSheathHemlineShapes.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cb * 0.44

        ' Back arm depth is placed from the far edge. A body width of 20 with BChest = 9 puts it
        ' at X = -11.
        Dim iBackWidth As Double = gdBodyWidth - BChest
        BArmDepth.X = -iBackWidth
        BArmDepth.Y = (udtMeas.Cf - Depth) - udtSetting.Armdrop

        modNecklines.DrawNecklineBack(BackFinLength, HemAllowance, modLayerConstants.lyrBShape, modLayerConstants.colUBack)

        gActiveCAD.SetLayer(-1, lyrBShape)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0

        'Calculate shoulder dart location

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        If udtSetting.ShoulderLength > 0 Then
            ' Same 0.25 lift as the front before the length is applied.
            ShoulderPt.Y = ShoulderPt.Y + 0.25
        End If

        ' The back shoulder is made gdFShLth long from the back neck point, matching the front
        ' shoulder drafted earlier.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        LegLength = LINELENGTH(BNeckPt, ShoulderPt)
        ' Seam position on the back shoulder uses the same half-plus-ShoulderDartPos rule as the
        ' front.
        LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
        Locate(BNeckPt, ShoulderPt, LegLength, ShoulderRight)
        AddLineBP(BNeckPt, ShoulderRight)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25

        modFunctionCalls.AddArcBP(ShoulderRight, dpP1, BUDartPoint)
        modFunctionCalls.AddLineBP(BUDartPoint, WaistLeftDart)

        gActiveCAD.SetLayer(-1, lyrBSideShape)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)
        AddLineBP(ShoulderRight, ShoulderPt)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        modFunctionCalls.AddArcBP(ShoulderRight, dpP1, BUDartPoint)
        modFunctionCalls.AddLineBP(BUDartPoint, WaistRightDart)

        ' Back guides mirror the front offsets, with signs flipped and BChestWidth and BChestLevel
        ' in place of the front settings.
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = (UArmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        modArmholeCalculations.DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop)

        dpP0.X = BSideWaist.X - 2
        dpP0.Y = BArmDepth.Y

        dpP1.X = BSideWaist.X - 2
        dpP1.Y = BackFinLength + 4

        modMarkings.DrawGrainline(dpP0, dpP1)

        ' Same side-seam collapse rule as the front.
        If (udtStyle.WaistFit = 3) And (udtStyle.HemlineSweep = 2) Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            AddLineBP(BArmDepth, BSideWaist)
        End If

        If udtStyle.NumBTorsoDarts > 0 Then
            modSheathWaistDarts.SheathBackWaistDarts()
        End If

        If giGarmentType <> 5 Then
            modSheathSkirts.DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, lyrBShape)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Side Back"
        DrawText(dpP0, lyrBSideShape)

        If (giGarmentType <> 5) And (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(modLayerConstants.lyrBShape, modLayerConstants.colUBack, True)
        End If
        If (giGarmentType <> 5) And (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(modLayerConstants.lyrBSideShape, modLayerConstants.colUSBack, True)
        End If

        ' The side back is moved first, and its X is kept in gdSideBackXOffset. The back is then
        ' placed 3 units further left at Y = 0, so an offset X of 30 puts the back at 27.
        modMarkings.GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(lyrBSideShape, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(modLayerConstants.lyrBShape, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Armhole variant of the front: the princess seam starts at ArmscyeTop on the armhole instead
    ''' of on the shoulder. The armhole is drawn as an upper arc on the centre piece and a lower arc
    ''' on the side piece. Their lengths add up to gdFArmLength, with a square notch at the join.
    ''' </summary>
    Friend Sub BlouseArmscyePrincessFront()

        Try

            modSheathHemlineShapes.GetSkirtFinLength(FrontFinLength,
                                     BackFinLength, SideFrontFinLength,
                                     SideBackFinLength, HemAllowance)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            FWDart = GetFrontDartWidth(FWaist, FHip)

            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = (udtMeas.Cf - Depth) - udtSetting.Armdrop

            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0

            modNecklines.DrawNecklineFront(FrontFinLength, HemAllowance, modLayerConstants.lyrFShape, modLayerConstants.colUFront)

            gActiveCAD.SetLayer(-1, lyrFShape)
            gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' The centre piece keeps the whole shoulder because the seam no longer reaches it.
            modFunctionCalls.AddLineBP(NeckPt, ShoulderPt)

            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UArmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            modFunctionCalls.AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
            ' Upper armhole length, later added to the lower part.
            gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
            modMarkings.FilledRectangleMarking(ArmscyeTop)

            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            ' Both pieces use the same seam arc from ArmscyeTop to the dart point, so their edges
            ' match.
            modFunctionCalls.AddArcBP(ArmscyeTop, dpP1, FUDartPoint)
            modFunctionCalls.AddLineBP(FUDartPoint, WaistRightDart)

            dpP0.X = -2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            modText.DrawStyleText(dpP0, lyrFShape)

            gActiveCAD.SetLayer(-1, lyrFSideShape)
            gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            modFunctionCalls.AddArcBP(ArmscyeTop, dpP1, FUDartPoint)
            modFunctionCalls.AddLineBP(FUDartPoint, WaistLeftDart)

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The lower armhole belongs to the side piece and runs from ArmscyeTop to the arm
            ' depth, bowing through a point 0.25 below the notch.
            modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            ' For example, an upper arc of 4.2 and a lower arc of 3.8 give a total of 8.0.
            gdFArmLength = gdFArmTop + gdFArmBot
            modMarkings.FilledRectangleMarking(ArmscyeTop)

            dpP0.X = FSideWaist.X + 2
            dpP0.Y = FrontFinLength + 4
            dpP1.X = FSideWaist.X + 2
            dpP1.Y = FArmDepth.Y

            modMarkings.DrawGrainline(dpP0, dpP1)

            If (udtStyle.WaistFit = 3) And (udtStyle.HemlineSweep = 2) Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)
            End If

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then
                modSheathWaistDarts.SheathFrontWaistDarts()
            End If

            If giGarmentType <> 5 Then
                modSheathSkirts.DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If

            If (giGarmentType <> 5) And (udtSetting.SeamAll > 0) Then
                modMarkings.AddSeams(modLayerConstants.lyrFShape, modLayerConstants.colUFront, True)
            End If
            If (giGarmentType <> 5) And (udtSetting.SeamAll > 0) Then
                modMarkings.AddSeams(modLayerConstants.lyrFSideShape, modLayerConstants.colUSFront, True)
            End If

            ' The side-front label is anchored just inside the underarm rather than by the dart
            ' point.
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            modText.DrawText(dpP0, lyrFSideShape)

            modMarkings.GetSeparatePiecesFrontOffset(dpP0)
            modMarkings.SeparatePieces(lyrFSideShape, dpP0)

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Armhole variant of the back, matching the front armhole variant. Its armhole notch is a
    ''' filled circle where the front uses a square.
    ''' </summary>
    Friend Sub BlouseArmscyePrincessBack()

        modSheathHemlineShapes.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cb * 0.44

        Dim iBackWidth As Double = gdBodyWidth - BChest
        BArmDepth.X = -iBackWidth
        BArmDepth.Y = (udtMeas.Cf - Depth) - udtSetting.Armdrop

        modNecklines.DrawNecklineBack(BackFinLength, HemAllowance, modLayerConstants.lyrBShape, modLayerConstants.colUBack)

        gActiveCAD.SetLayer(-1, lyrBShape)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        If udtSetting.ShoulderLength > 0 Then
            ' Here a set shoulder length places the shoulder height 0.5 below the back neck point.
            ' The shoulder variant instead lifts the current shoulder by 0.25.
            ShoulderPt.Y = gdpBNeckPt.Y - 0.5
        End If

        ' The shoulder length again comes from the front's gdFShLth.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        modFunctionCalls.AddLineBP(BNeckPt, ShoulderPt)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = (UArmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        modFunctionCalls.AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
        modMarkings.FilledCircleMarking(ArmscyeTop)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        modFunctionCalls.AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        modFunctionCalls.AddLineBP(BUDartPoint, WaistLeftDart)

        gActiveCAD.SetLayer(-1, lyrBSideShape)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        modFunctionCalls.AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        modFunctionCalls.AddLineBP(BUDartPoint, WaistRightDart)

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        ' Total back armhole, the sum of the upper and lower arcs.
        gdBArmLength = gdBArmTop + gdBArmBot
        modMarkings.FilledCircleMarking(ArmscyeTop)

        dpP0.X = BSideWaist.X - 2
        dpP0.Y = BArmDepth.Y

        dpP1.X = BSideWaist.X - 2
        dpP1.Y = BackFinLength + 4

        modMarkings.DrawGrainline(dpP0, dpP1)

        ' WaistFit 3 with HemlineSweep 2 drops the side seam, as in the other routines.
        If (udtStyle.WaistFit = 3) And (udtStyle.HemlineSweep = 2) Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)
        End If

        If udtStyle.NumBTorsoDarts > 0 Then
            modSheathWaistDarts.SheathBackWaistDarts()
        End If

        If giGarmentType <> 5 Then
            modSheathSkirts.DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If (giGarmentType <> 5) And (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(modLayerConstants.lyrBShape, modLayerConstants.colUBack, True)
        End If

        If (giGarmentType <> 5) And (udtSetting.SeamAll > 0) Then
            modMarkings.AddSeams(modLayerConstants.lyrBSideShape, modLayerConstants.colUSBack, True)
        End If

        ' Same separation order as the shoulder variant: side back first, then the back 3 units
        ' left of it.
        modMarkings.GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(modLayerConstants.lyrBSideShape, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(modLayerConstants.lyrBShape, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
