' modDressBodices routines of modDressBodices.vb that 004 also compile (linked).

Partial Module modDressBodices

    ''' <summary>
    ''' Draws the cowl front in two halves on layer 100 in colUFront: first the front half with
    ''' giFBodySide 0, then a copy mirrored across X=0 with giFBodySide 1, plus neck and armhole
    ''' facing outlines, a bias grainline and seams. Any exception goes to GeneralError under this
    ''' routine's name and the sub exits.
    ''' </summary>
    Friend Sub DressCowlFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength)

            'empire dress, measurements taken when torsos lifted
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Half the front width plus design ease. Chest sits a quarter inch inside that, plus
            ' the chest width setting, and its negative becomes the armscye top X.
            FSw = udtMeas.FWidth / 2 + gdDesignEase
            Chest = FSw - QTR_INCH + udtSetting.FChestWidth 'Override to torso depth sleeve styles
            Depth = udtMeas.Cf / 3 * 2

            FChest = FChest

            ' Arm shelf is 15% of the gap between FChest and Chest, with a quarter-inch floor; a 1
            ' inch gap gives 0.15, which is raised to 0.25.
            ArmShelf = Math.Abs((FChest - Chest) * 0.15)
            If ArmShelf < QTR_INCH Then ArmShelf = QTR_INCH

            'calculate the dart positions when the torsos are lifted
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            'esentially dropping neck and waistline, right shoulder
            'calculating side waist with blousing
            FSideWaist.Y -= udtSetting.Blousing
            ' Runs before DrawNecklineFront, which receives FrontFinLength.
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            ' The neck and shoulder points are read from the globals gdpFNeckPt and gdpFShldPt
            ' right after DrawNecklineFront.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ArmscyeTop.X = -Chest
            ' The armscye top Y is halfway between Depth (two thirds of Cf) and Cf, plus the chest
            ' level, minus the arm drop; Cf 15 gives Depth 10 and (15-10)/2+10 = 12.5 before the
            ' settings. The armscye bottom takes the same point.
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel - udtSetting.Armdrop
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            UarmMid.X = ShoulderPt.X + EIGHTH_INCH
            UarmMid.Y = ShoulderPt.Y - (HALF_INCH + QTR_INCH)

            LArmMid.X = FArmDepth.X + ArmShelf
            LArmMid.Y = FArmDepth.Y

            ' This front shoulder length is reused below as the leg length for both facing lines.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            Depth = udtMeas.Cf / 3 * 2

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeBottom)
            DrawLowerFrontArmhole(ArmscyeBottom, LArmMid, FArmDepth)

            'adding line from the DataBase
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            EmpireFrontWaistline()

            'place piece name
            dpP0.X = FArmDepth.X + HALF_INCH * 12
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Layer and colour are set again before the mirrored half, and giFBodySide switches to
            ' 1.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 1

            '----------------------------------------------
            'drawning mirror shape inside of cowl front
            '----------------------------------------------

            FSideWaist.Y -= udtSetting.Blousing

            'creating mirror ShoulderPt
            Dim dpNeckPt1 As Point2d
            Dim dpShldPt1 As Point2d
            ' Negating X reflects each point across the centre line X=0, so the same line and arc
            ' calls draw the opposite half.
            dpNeckPt1.X = -NeckPt.X
            dpNeckPt1.Y = NeckPt.Y
            dpShldPt1.X = -ShoulderPt.X
            dpShldPt1.Y = ShoulderPt.Y

            ArmscyeBottom.X = -ArmscyeBottom.X
            FArmDepth.X = -FArmDepth.X
            FSideWaist.X = -FSideWaist.X
            WaistRightDart.X = -WaistRightDart.X
            WaistLeftDart.X = -WaistLeftDart.X
            WaistDartPt.X = -WaistDartPt.X
            WaistDartCenter.X = -WaistDartCenter.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            'start drawning
            DrawFrontShoulderLine(dpNeckPt1, dpShldPt1, ShoulderRight, ShoulderLeft)

            AddArcBP(dpShldPt1, UarmMid, ArmscyeBottom)
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            FilledRectangleMarking(ArmscyeBottom)

            AddLineBP(FArmDepth, FSideWaist)
            EmpireFrontWaistline()

            'grainline and facing at neck and armhole
            DrawMarkings(NeckPt, dpNeckPt1)

            'facing at neckline
            'This pt should be the unsoften pt
            LegLength = gdFShLth
            dpP1.X = NeckPt.X - LegLength
            dpP1.Y = NeckPt.Y
            ' P0 is the NeckPt-to-shoulder direction found from the angle against a horizontal
            ' leg, placed one shoulder length from NeckPt. The facing then curves to centre at
            ' twice the facing width below the neck.
            dAngle = CalcAngle(NeckPt, dpP1, ShoulderPt)
            LinePt(NeckPt, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, NeckPt)
            dpP0.X = -QTR_INCH
            dpP0.Y = NeckPt.Y + udtSetting.FacingWidth * 2

            dpP1.X = 0
            dpP1.Y = NeckPt.Y + udtSetting.FacingWidth * 2
            AddArcBP(P0, dpP0, dpP1)

            'facing at armhole
            dpP1.X = dpNeckPt1.X + LegLength
            dpP1.Y = dpNeckPt1.Y
            dAngle = CalcAngle(dpNeckPt1, dpP1, dpShldPt1)
            LinePt(dpNeckPt1, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, dpNeckPt1)
            dpP0.X = QTR_INCH
            dpP0.Y = dpNeckPt1.Y + udtSetting.FacingWidth * 2

            dpP1.X = 0
            dpP1.Y = dpNeckPt1.Y + udtSetting.FacingWidth * 2
            AddArcBP(P0, dpP0, dpP1)

            'draw grainline
            dpP0.X = -(FChest - 2)
            dpP0.Y = FSideWaist.Y + 1
            dpP1.X = FChest + 2
            dpP1.Y = FSideWaist.Y + 1
            ' The grainline end is rotated 45 degrees from its start to give a bias line, and both
            ' ends then shift one unit right.
            LinePt(dpP0, dpP1, -(FChest * 2), -DEG2RAD(-45), dpP1)
            dpP0.X += 1
            dpP1.X += 1
            DrawGrainline(dpP0, dpP1)

            'add seams to markings
            If udtSetting.SeamAll > 0 Then
                ' Seams are added only when SeamAll is positive, and they use the same layer and
                ' colour as the piece.
                AddSeams(100, colUFront, True)
            End If

            'Flip the darts back for the peplum
            gdpEmpireFRDart.X = -gdpEmpireFRDart.X
            gdpEmpireFLDart.X = -gdpEmpireFLDart.X

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(ProcName, ex)
            Exit Sub
        End Try

    End Sub

End Module
