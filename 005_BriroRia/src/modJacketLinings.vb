''' <summary>
''' Drafts lining and facing pieces for princess, no-dart and box jackets and for capes and capelets
''' on the active CAD drawing, giving each piece its own facing layer and colour. Each front routine
''' takes measurements and dart points from the calculation modules and works out key points in
''' module-level fields. It then draws lines and arcs, adds seam allowances when SeamAll is
''' positive, titles the pieces and offsets the side piece. Three of the fronts then draw the
''' matching back. The back routines read gdFShLth, which the jacket fronts set first, so each back
''' must run after its front.
''' </summary>
Module modJacketLinings
    Private FCenterHem As modStructures.Point2d
    Private BCenterHem As modStructures.Point2d
    ''' <summary>
    ''' Facing width used by the current routine. Most branches cap it at half the shoulder length
    ''' less 0.25: a shoulder of 5 gives 2.25 whenever the FacingWidth setting is larger.
    ''' </summary>
    Private dFacingWidth As Double

    Private FSideHem As modStructures.Point2d
    ''' <summary>
    ''' Front extension from GetExtensions. Only the box front uses it, as the start X on the waist
    ''' line for the UClosure 11 line.
    ''' </summary>
    Private FExtension As Double
    Private BSideHem As modStructures.Point2d
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private FUDartPoint As modStructures.Point2d
    Private BArmDepth As modStructures.Point2d
    Private BackFinLength As Double
    Private UarmMid As modStructures.Point2d
    Private ArmscyeTop As modStructures.Point2d
    Private BNeckPt As modStructures.Point2d
    Private FArmDepth As modStructures.Point2d
    Private FLDartPoint As modStructures.Point2d
    Private ArmscyeBottom As modStructures.Point2d

    Private ShoulderLeft As modStructures.Point2d
    Private ShoulderRight As modStructures.Point2d
    Private NeckPt As modStructures.Point2d
    Private ShoulderPt As modStructures.Point2d
    Private WaistRightDart As modStructures.Point2d
    Private WaistLeftDart As modStructures.Point2d
    Private LArmMid As modStructures.Point2d
    Private BSideWaist As modStructures.Point2d
    ''' <summary>
    ''' Front waist dart width, split evenly on each side of FUDartPoint along the waist line Y = 0.
    ''' </summary>
    Private FWDart As Double
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' Scratch points reused by every routine for notches, grainlines, hem seams, title positions
    ''' and piece offsets; each step overwrites what the previous one left.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d

    Private FChest As Double
    Private HemAllowance As Double
    ''' <summary>
    ''' Body depth as 0.44 of the Cb measurement (Cb 16 gives 7.04). Arm depth Y is Cf less this
    ''' less Armdrop, and the cape routines take a further 2 off it.
    ''' </summary>
    Private Depth As Double
    Private Chest As Double
    Private BChest As Double
    Private FWaist As Double
    Private FSideWaist As modStructures.Point2d
    ''' <summary>
    ''' Scratch length reused for several unrelated segment lengths in the princess front.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Scratch points for dart markers and arc middle points, overwritten by each routine.
    ''' </summary>
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P2 As modStructures.Point2d
    ''' <summary>
    ''' Y of the front hem. The box and cape routines set it to -FinLength, which puts the hem that
    ''' far below the waist line Y = 0; the other routines take it from GetSkirtFinLength or from
    ''' Depth.
    ''' </summary>
    Private FrontFinLength As Double
    ''' <summary>
    ''' Facing edge points shared by the front and back code and overwritten by each routine, so a
    ''' back routine never sees the front's values.
    ''' </summary>
    Private FacingTopPt As modStructures.Point2d
    Private FacingMidPt As modStructures.Point2d
    Private FacingBotPt As modStructures.Point2d
    Private BWaist As Double
    ''' <summary>
    ''' Drafts the shoulder-princess front lining. The centre-front piece, with its
    ''' shoulder-to-waist dart edge, goes on the facing-front layer. The side-front piece, with its
    ''' armhole and side seam, goes on the facing-side-front layer. The skirt, seams, titles and the
    ''' back follow. Any exception, including one from JacketLiningBack (which has no handler), is
    ''' reported under this routine's name.
    ''' </summary>
    Friend Sub JacketLiningShoulderPrincessFront()
        Try
            modLIBGlobals.giComponentFlag = 2
            '**** Front Princess piece ****
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_FRONT)
            ' Lines added after this go to the facing-front layer until the next SetLayer, so the
            ' order of SetLayer and Add calls decides which piece owns each edge.
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
            '** get cf to hem line
            modSheathHemlineShapes.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            'Now locate the front dart point at the waist
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            modDartCalculations.GetChest(FChest, BChest) '* get F Chest  ' * get B Chest
            modDartCalculations.GetWaist(FWaist, BWaist) 'get waist
            modDartCalculations.GetHip(FHip, BHip)
            ' The front side waist is computed from the chest, waist and hip just fetched, so this
            ' call has to stay after those three.
            modDartCalculations.GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            FWDart = modSheathWaistDarts.GetFrontDartWidth(FWaist, FHip) 'get dart width

            HemAllowance = modStructures.udtSetting.SeamAll
            '**** BEGIN USER DROP def ****
            Depth = modStructures.udtMeas.Cb * 0.44
            ' Arm depth sits FChest to the left of centre front (X = 0). With Cf 14, Cb 16 and
            ' Armdrop 1, Y is 14 - 7.04 - 1 = 5.96.
            FArmDepth.X = -FChest
            FArmDepth.Y = modStructures.udtMeas.Cf - Depth - modStructures.udtSetting.Armdrop
            ' The dart legs meet the waist line half the dart width on each side of the dart
            ' point. FUDartPoint.X of -4 with FWDart of 1 gives -3.5 on the right and -4.5 on the
            ' left.
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0

            ' The front neck and shoulder globals are copied only after this neckline call, not
            ' before it.
            modJacketLiningNecklines.LiningNecklines(FrontFinLength, BackFinLength, HemAllowance)

            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y
            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y
            ' Any positive ShoulderLength setting first raises the shoulder point by 0.25. Zero or
            ' a negative value leaves the height unchanged.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y + 0.25
            End If
            ' ShoulderLength is negated and passed as the distance, with NeckPt as the reference;
            ' ShoulderPt is both input and output.
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)  ' add shoulder length at the shoulder line
            ' Front shoulder length is stored globally, after the extension. JacketLiningBack
            ' sizes the back shoulder from it, so this must be set before the back is drawn.
            modLIBGlobals.gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' Upper armhole control point, 0.125 toward +X and 0.75 below the shoulder: a shoulder
            ' at (-6, 16) gives (-5.875, 15.25).
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ' Armscye top is 0.25 further toward +X, less FChestWidth, at half the height between
            ' shoulder and arm depth plus FChestLevel. FChestWidth 1 gives X -6.625; shoulder Y 16
            ' with arm depth Y 6 gives Y 11 at zero level.
            ArmscyeTop.X = UarmMid.X + 0.25 - modStructures.udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + modStructures.udtSetting.FChestLevel
            ' The bottom and lower-middle armhole points start at the armscye top, with the lower
            ' point 0.25 lower. Both are recomputed against the dart point below.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            '** draw Center Front line
            'first calculate leg length
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The dart reaches the shoulder at half the neck-to-shoulder length plus
            ' ShoulderDartPos: a shoulder of 5 with 0.5 puts it 3 from the neck point.
            LegLength = LegLength / 2 + modStructures.udtSetting.ShoulderDartPos

            'calculate the position of the waist right dart
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' Each armhole point is passed through LinePt with the dart point as origin, its own
            ' distance from the dart point and a 0 argument, and the result is written back. These
            ' calls must follow the final placement of the points above.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, 0, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, 0, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, 0, FArmDepth)

            ' The armscye top is copied from the recomputed bottom, so the upper and lower armhole
            ' curves share one point.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, 0, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, 0, ShoulderPt)

            ' ShoulderLeft is derived from ShoulderRight in the same way and becomes the
            ' side-front piece's dart end on the shoulder.
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, 0, ShoulderLeft)

            'draw center front to shoulder
            AddLineBP(NeckPt, ShoulderRight)
            'draw right dart
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            ' A notch 0.25 long toward +X at the right waist dart point; the left notch further
            ' down points toward -X.
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)
            ' Filled markers sit 2 along each leg of the right dart, measured from the dart point.
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            ''' draw facing begin at shoulder
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_SIDE_FRONT)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingSideFront)
            ' From here on, edges belong to the side-front piece: first the shoulder from the dart
            ' end to the shoulder point, then the armhole.
            AddLineBP(ShoulderLeft, ShoulderPt)
            ' ArmholeType 3 draws the whole armhole in one call, which also uses FChest and the
            ' neck point. Any other value draws upper and lower curves that meet at the shared
            ' armscye point.
            Select Case modStructures.udtStyle.ArmholeType
                Case 3
                    DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
                Case Else
                    DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                    DrawLowerFrontArmhole(ArmscyeBottom, LArmMid, FArmDepth)
            End Select
            '''** draw the short dart on the left front
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)  ' P2 is the point at angle 90
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            ' The left notch points 0.25 toward -X, mirroring the right notch.
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            'draw a 90 degree angle from shoulder to waist left dart
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' WaistFit 1 or 2 draws the side seam to the computed side waist. WaistFit 3 first
            ' moves the side waist under the arm depth, changing X only. Any other value draws no
            ' side seam here.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                AddLineBP(FArmDepth, FSideWaist)
            ElseIf udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
                AddLineBP(FArmDepth, FSideWaist)
            End If
            ' The grainline runs 3 to the right of the arm depth, from arm depth height down to 3
            ' above the front hem.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)
            ''* draw the front skirt
            DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            '***** DRAW SEAMS *****
            If modStructures.udtSetting.SeamAll > 0 Then
                ' Seams are added only after both front layers are complete, and only when SeamAll
                ' is positive.
                AddSeams(LAY_FACING_FRONT, colFacingFront, True)
                AddSeams(LAY_FACING_SIDE_FRONT, colFacingSideFront, True)
            End If

            '*** Put Title
            dpP0.X = ShoulderRight.X + 2
            ' gsPieceName is set right before each text call, so each name stays paired with the
            ' call that places it.
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Lining Front"
            modText.DrawStyleText(dpP0, LAY_FACING_FRONT)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Lining Side Front"
            modText.DrawText(dpP0, LAY_FACING_SIDE_FRONT)

            ' GetSeparatePiecesFrontOffset writes the offset into dpP0, replacing the title
            ' position; only the side-front layer is then moved by it.
            modMarkings.GetSeparatePiecesFrontOffset(dpP0)
            modMarkings.SeparatePieces(modLayerConstants.LAY_FACING_SIDE_FRONT, dpP0)

            ''draw the back
            JacketLiningBack()
        Catch ex As Exception

            ' The exception goes to GeneralError with this routine's name and is not rethrown
            ' here.
            Dim sproc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sproc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the back lining and the back neck facing. It has no error handler of its own, so it
    ''' runs under the calling front's Try block. It reads gdFShLth, which that front sets first.
    ''' </summary>
    Friend Sub JacketLiningBack()
        modLIBGlobals.giComponentFlag = 2
        modLIBGlobals.giBBodySide = 0
        modSheathHemlineShapes.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        modDartCalculations.GetChest(FChest, BChest) '* get F Chest  ' * get B Chest
        modDartCalculations.GetWaist(FWaist, BWaist) 'get waist
        modDartCalculations.GetHip(FHip, BHip)
        ' The back side waist is derived from the back chest, waist and hip fetched just above.
        modDartCalculations.GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        HemAllowance = modStructures.udtSetting.SeamAll
        '**** BEGIN BACK INITIAL MEAS ****
        Depth = modStructures.udtMeas.Cb * 0.44
        ' The back is measured from X = -gdBodyWidth, where FacingBotPt and the centre-back points
        ' sit. A body width of 20 with a BChest of 9 gives X = -11.
        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        BArmDepth.Y = modStructures.udtMeas.Cf - Depth - modStructures.udtSetting.Armdrop

        Dim BNeckPt As modStructures.Point2d
        BNeckPt.X = modLIBGlobals.gdpBNeckPt.X
        BNeckPt.Y = modLIBGlobals.gdpBNeckPt.Y
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y
        ' The front shoulder length gdFShLth is the distance from the back neck point, so the back
        ' shoulder is sized from the front one; gdFShLth must already be set.
        Locate(BNeckPt, ShoulderPt, modLIBGlobals.gdFShLth, ShoulderPt)
        ' The back armhole offsets have the opposite sign from the front: UarmMid steps -0.125 in
        ' X, and ArmscyeTop steps -0.25 plus BChestWidth.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + modStructures.udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + modStructures.udtSetting.BChestLevel

        modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_SIDE_BACK)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingSideBack)
        '** draw the facing neck line side back
        Select Case udtStyle.FDarts
            ' FDarts 1 or 2 take half the front shoulder length with no cap. Other values cap
            ' FacingWidth at half the shoulder less 0.25: a shoulder of 5 gives 2.25 when
            ' FacingWidth is 3.
            Case 1, 2
                dFacingWidth = (modLIBGlobals.gdFShLth / 2)
            Case Else
                If (modLIBGlobals.gdFShLth / 2) - 0.25 < modStructures.udtSetting.FacingWidth Then
                    dFacingWidth = (modLIBGlobals.gdFShLth / 2) - 0.25
                Else
                    dFacingWidth = modStructures.udtSetting.FacingWidth
                End If

        End Select
        ' FacingTopPt lies on the shoulder line, dFacingWidth from the back neck point, and the
        ' facing arc runs from it to centre back.
        Locate(BNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        AddLineBP(BNeckPt, FacingTopPt)
        Select Case modStructures.udtStyle.BNeckline
            ' BNeckline 10 or 11 puts the facing bottom FacingWidth below Cb. Every other neckline
            ' also subtracts BNeckDepth: Cb 16, BNeckDepth 1 and FacingWidth 3 give Y 12.
            Case 10, 11
                FacingBotPt.X = -modLIBGlobals.gdBodyWidth
                FacingBotPt.Y = modStructures.udtMeas.Cb - udtSetting.FacingWidth
            Case Else
                FacingBotPt.X = -modLIBGlobals.gdBodyWidth
                FacingBotPt.Y = modStructures.udtMeas.Cb - udtSetting.FacingWidth - modStructures.udtSetting.BNeckDepth
        End Select

        ' The arc's middle point is 0.25 toward +X from the centre-back end, at the same height.
        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        ' The facing arc is drawn on the side-back layer now and again on the back layer below, so
        ' both pieces carry the shared edge.
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_BACK)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingBack)
        AddLineBP(FacingTopPt, ShoulderPt)
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
        ' WaistFit 1 or 2 draws a back side seam to the side waist. Any other value moves
        ' BSideWaist onto the arm depth, which the back skirt then receives as its side start.
        Select Case modStructures.udtStyle.WaistFit
            Case 1, 2
                AddLineBP(BArmDepth, BSideWaist)
            Case Else
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BArmDepth.Y
        End Select
        '' back  skirt
        DrawLiningBackSkirt(BSideWaist, BHip)

        '***** DRAW SEAMS *****
        If modStructures.udtSetting.SeamAll > 0 Then
            AddSeams(LAY_FACING_BACK, colFacingBack, True)
            AddSeams(LAY_FACING_SIDE_BACK, colFacingSideBack, True)
        End If
        '*** Put Title
        dpP0.X = -(modLIBGlobals.gdBodyWidth - 1)
        ' The facing title sits 2 above the facing bottom and the lining title 2 above Depth, both
        ' inset from centre back.
        dpP0.Y = FacingBotPt.Y + 2
        modLIBGlobals.gsPieceName = "Facing Back"
        modText.DrawText(dpP0, LAY_FACING_SIDE_BACK)
        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        modLIBGlobals.gsPieceName = "Lining Back"
        modText.DrawText(dpP0, LAY_FACING_BACK)

        ' The back layer takes the computed offset. The side-back layer reuses that X but with Y
        ' forced to 3.
        modMarkings.GetSeparatePiecesBackOffset(dpP0)
        modMarkings.SeparatePieces(LAY_FACING_BACK, dpP0)
        dpP0.Y = 3
        modMarkings.SeparatePieces(LAY_FACING_SIDE_BACK, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts a front lining without darts. The front facing has a straight inner edge from the
    ''' shoulder to the hem, and the side-front lining shares that edge. The skirt, seams, titles
    ''' and JacketLiningBack follow.
    ''' </summary>
    Friend Sub JacketLiningNoDartsFront()
        Try
            modLIBGlobals.giComponentFlag = 2
            '*** Front Princess piece ****
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_FRONT)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
            '** get cf to hem line
            modSheathHemlineShapes.GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetHip(FHip, BHip)
            '*** get waist
            modDartCalculations.GetWaist(FWaist, BWaist)  'get the waist
            ' The side waist needs chest, waist and hip, so this call follows those three.
            modDartCalculations.GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)     'get the side waist
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)

            '**** BEGIN FERONT USER drop def ****
            Depth = modStructures.udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = modStructures.udtMeas.Cf - Depth - modStructures.udtSetting.Armdrop

            HemAllowance = modStructures.udtSetting.SeamAll
            ' The side seam length from arm depth to side waist is stored globally before any
            ' drawing.
            modLIBGlobals.gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' As in the princess front, the neck and shoulder globals are copied only after this
            ' neckline call.
            modJacketLiningNecklines.LiningNoDartNecklines(FrontFinLength, BackFinLength, HemAllowance)
            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y
            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)  ' add shoulder length at the shoulder line

            ' Front shoulder length is saved for JacketLiningBack, measured after the shoulder
            ' extension.
            modLIBGlobals.gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - modStructures.udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + modStructures.udtSetting.FChestLevel
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' A "Rounded" hem text fixes the facing at 3 wide. Any other hem caps FacingWidth at
            ' half the shoulder less 0.25: a shoulder of 8 allows 3.75, so a setting of 3 stays 3.
            Select Case udtStyleText.HemShape
                Case "Rounded"
                    dFacingWidth = 3
                Case Else
                    If (modLIBGlobals.gdFShLth / 2) - 0.25 < modStructures.udtSetting.FacingWidth Then
                        dFacingWidth = (modLIBGlobals.gdFShLth / 2) - 0.25
                    Else
                        dFacingWidth = modStructures.udtSetting.FacingWidth
                    End If
            End Select

            ' Facing edge: from the shoulder, down to X = -dFacingWidth at dart point height, then
            ' straight down to the hem.
            Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
            AddLineBP(NeckPt, FacingTopPt)
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y
            AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            AddLineBP(FacingMidPt, FacingBotPt)

            ''' draw facing begin at shoulder
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_SIDE_FRONT)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingSideFront)
            ' The same facing lines are drawn again on the side-front layer, so both pieces hold
            ' the shared edge.
            AddLineBP(FacingTopPt, FacingMidPt)
            AddLineBP(FacingMidPt, FacingBotPt)
            AddLineBP(FacingTopPt, ShoulderPt)
            DrawLiningFrontArmhole(NeckPt, ShoulderPt, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            ' HemlineSweep 1 draws the side seam. HemlineSweep 2 with WaistFit 3 only moves the
            ' side waist onto the arm depth. Other combinations draw no side seam here.
            If udtStyle.HemlineSweep = 1 Then
                AddLineBP(FArmDepth, FSideWaist)
            ElseIf udtStyle.HemlineSweep = 2 Then
                If udtStyle.WaistFit = 3 Then
                    FSideWaist.X = FArmDepth.X
                    FSideWaist.Y = FArmDepth.Y
                End If
            End If
            '*** draw the front skirt
            DrawLiningFrontSkirt(FacingBotPt, FSideWaist, FHip)

            '***** DRAW SEAMS *****
            If modStructures.udtSetting.SeamAll > 0 Then
                AddSeams(LAY_FACING_FRONT, colFacingFront, True)
                AddSeams(LAY_FACING_SIDE_FRONT, colFacingSideFront, True)
            End If

            '*** Put Title
            dpP0.X = -2
            ' Titles sit 1 below arm depth height: the facing title 2 from centre front, the
            ' lining title 4 in from the arm depth.
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Facing Front"
            modText.DrawText(dpP0, LAY_FACING_FRONT)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Lining Front"
            modText.DrawText(dpP0, LAY_FACING_SIDE_FRONT)

            ' As in the princess front, the offset overwrites dpP0 and moves only the side-front
            ' layer.
            modMarkings.GetSeparatePiecesFrontOffset(dpP0)
            modMarkings.SeparatePieces(modLayerConstants.LAY_FACING_SIDE_FRONT, dpP0)


            '''' draw the back
            JacketLiningBack()
        Catch ex As Exception

            Dim sproc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sproc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a capelet lining: a front facing and front lining that end at the arm depth, then the
    ''' back facing and back lining, each with hem lines and seams. No dart point or shoulder point
    ''' is used. The outer edge is an arc from the facing top to the arm depth.
    ''' </summary>
    Friend Sub CapeletLining()
        Try
            modLIBGlobals.giComponentFlag = 2
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_FRONT)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
            '**** BEGIN USER DROP def ****
            Depth = modStructures.udtMeas.Cb * 0.44 - 2
            ' A quarter of chest circumference plus ease, plus 0.5, is widened by a further
            ' quarter: ChestCir 36 with ease 4 gives 10.5 and dsbust 13.125.
            Chest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4 + 0.5
            Dim dsbust As Double = Chest + (Chest / 4)
            FrontFinLength = Depth
            ' The arm depth is dsbust to the left of centre front at Depth height. It is set again
            ' after the neckline call.
            FArmDepth.X = -dsbust
            FArmDepth.Y = Depth
            HemAllowance = modStructures.udtSetting.SeamAll
            ' FrontFinLength is passed for both the front and back lengths.
            modJacketLiningNecklines.LiningNoDartNecklines(FrontFinLength, FrontFinLength, HemAllowance)

            ''' draw front facing
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_FRONT)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y
            FArmDepth.X = -dsbust
            FArmDepth.Y = Depth
            dFacingWidth = modStructures.udtSetting.FacingWidth
            ' The helper point sits 0.25 toward +X from the arm depth and 1 above it (X -12.875
            ' for dsbust 13.125). LocatePtArc gets it with NeckPt, FArmDepth and the facing width
            ' to produce FacingTopPt.
            dpP1.X = -(dsbust - 0.25)
            dpP1.Y = Depth + 1
            LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth, FacingTopPt)
            AddLineBP(NeckPt, FacingTopPt)
            ' The facing bottom is dFacingWidth from centre front, on the hem line.
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            AddLineBP(FacingTopPt, FacingBotPt)
            '* center front/center back
            FCenterHem.X = 0
            ' The centre-front hem starts at X = 0 and runs to the facing bottom.
            FCenterHem.Y = FrontFinLength
            DrawHemline(FCenterHem, FacingBotPt)

            ''' draw facing begin at shoulder
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_SIDE_FRONT)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingSideFront)
            ' The facing edge is drawn again on the side-front layer for the lining piece.
            AddLineBP(FacingTopPt, FacingBotPt)
            '* draw the others line
            dpP1.X = -(dsbust - 0.25)
            dpP1.Y = Depth + 1
            ' The same helper point with the facing width plus 0.25 gives P0, the middle point of
            ' the outer arc to the arm depth.
            LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth + 0.25, P0)
            AddArcBP(FacingTopPt, P0, FArmDepth)

            '*** Draw FRONT HEMLINE
            DrawHemline(FArmDepth, FacingBotPt)

            ' With seams on, the straight front hem helper runs before AddSeams on both front
            ' layers.
            If modStructures.udtSetting.SeamAll > 0 Then
                modJacketLiningSkirts.DrawLiningStraightFrontHemline(FacingBotPt, FArmDepth)
                AddSeams(LAY_FACING_FRONT, colFacingFront, True)
                AddSeams(LAY_FACING_SIDE_FRONT, colFacingSideFront, True)
            End If
            '*** Put Title
            dpP0.X = -2
            dpP0.Y = FArmDepth.Y + 2
            modLIBGlobals.gsPieceName = "Facing Front"
            modText.DrawText(dpP0, LAY_FACING_FRONT)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y + 2
            modLIBGlobals.gsPieceName = "Lining Front"
            modText.DrawText(dpP0, LAY_FACING_SIDE_FRONT)

            ' A fixed offset of -3 in X is used, not the computed front offset the jacket routines
            ' use.
            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(modLayerConstants.LAY_FACING_SIDE_FRONT, dpP0)
            '*** Draw the lining back
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_SIDE_BACK)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingSideBack)
            NeckPt.X = modLIBGlobals.gdpBNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpBNeckPt.Y
            ' The back arm depth is measured from centre back at -gdBodyWidth: a body width of 20
            ' with dsbust 13.125 gives X = -7.375.
            BArmDepth.X = -(modLIBGlobals.gdBodyWidth - (dsbust - 0.5))
            BArmDepth.Y = Depth
            ''' draw the facing neck line side back
            dpP1.X = -(modLIBGlobals.gdBodyWidth - (dsbust - 0.75))
            ' The back helper point sits 1 above the arm depth and 0.25 further from centre back
            ' (X -7.625 in the same example), as on the front.
            dpP1.Y = Depth + 1
            LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth, FacingTopPt)
            AddLineBP(NeckPt, FacingTopPt)

            FacingBotPt.X = -modLIBGlobals.gdBodyWidth
            ' The facing bottom on centre back is Cb less BNeckDepth less FacingWidth.
            FacingBotPt.Y = modStructures.udtMeas.Cb - modStructures.udtSetting.BNeckDepth - modStructures.udtSetting.FacingWidth

            FacingMidPt.X = FacingBotPt.X + 0.25
            FacingMidPt.Y = FacingBotPt.Y
            AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_BACK)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingBack)
            ' The outer back arc uses the same helper point with the facing width plus 0.25,
            ' matching the front.
            dpP1.X = -(modLIBGlobals.gdBodyWidth - (dsbust - 0.75))
            dpP1.Y = Depth + 1
            LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth + 0.25, P0)
            AddArcBP(FacingTopPt, P0, BArmDepth)
            '***** ADD LINING BACK FACING POLYGON ********
            AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

            '*** Draw BACK HEMLINE
            BCenterHem.X = -modLIBGlobals.gdBodyWidth
            ' The back hem runs at FrontFinLength, the same height as the front hem.
            BCenterHem.Y = FrontFinLength
            DrawHemline(BArmDepth, BCenterHem)

            If modStructures.udtSetting.SeamAll > 0 Then
                ' The straight back hem helper is called only when seams are on.
                modSkirtLengths.DrawStraightBackHemline(BArmDepth)
                '*** draw the seam allowances
                AddSeams(LAY_FACING_BACK, colFacingBack, True)
                AddSeams(LAY_FACING_SIDE_BACK, colFacingSideBack, True)
            End If

            '*** Put Title
            dpP0.X = -(modLIBGlobals.gdBodyWidth - 1)
            ' The facing title sits 1 above the facing bottom; the lining title sits at Depth, 2
            ' in from centre back.
            dpP0.Y = FacingBotPt.Y + 1
            modLIBGlobals.gsPieceName = "Facing Back"
            modText.DrawText(dpP0, LAY_FACING_SIDE_BACK)
            dpP0.X = -(modLIBGlobals.gdBodyWidth - 2)
            dpP0.Y = Depth
            modLIBGlobals.gsPieceName = "Lining Back"
            modText.DrawText(dpP0, LAY_FACING_BACK)

            modMarkings.GetSeparatePiecesBackOffset(dpP0)
            modMarkings.SeparatePieces(LAY_FACING_BACK, dpP0)
            ' The side-back layer keeps the offset's X and uses Y = 3.
            dpP0.Y = 3
            modMarkings.SeparatePieces(LAY_FACING_SIDE_BACK, dpP0)
        Catch ex As Exception

            Dim sproc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sproc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the box jacket front. The facing and its hem go on the facing layer. The side-front
    ''' lining follows, with armhole, a vertical side seam and a matching hem; then seams, titles
    ''' and BoxJacketLiningBack. The hem style is chosen in order: CfExtension, then HemShape 6,
    ''' then UClosure 11, else a plain hem line.
    ''' </summary>
    Friend Sub BoxJacketLiningFront()
        Try
            modLIBGlobals.giComponentFlag = 2
            '*** Front BOX piece ****
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_FRONT)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' Only the front extension is used later, as the start of the UClosure 11 line.
            modNecklineCalculations.GetExtensions(FExtension, 0)  'get the extensions from Set dart points
            modDartCalculations.GetChest(FChest, BChest) '* get F Chest  ' * get B Chest
            modDartCalculations.GetHip(FHip, BHip)
            '**** BEGIN FERONT USER drop def ****
            HemAllowance = modStructures.udtSetting.SeamAll
            ' The hem sits FinLength below the waist line: FinLength 24 gives Y = -24.
            FrontFinLength = -modStructures.udtSetting.FinLength
            Depth = modStructures.udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = modStructures.udtMeas.Cf - Depth - modStructures.udtSetting.Armdrop

            modJacketLiningNecklines.LiningNoDartNecklines(FrontFinLength, FrontFinLength, HemAllowance)
            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y
            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y
            ' A positive ShoulderLength extends the shoulder by that amount and raises it by half
            ' of it (1 gives +0.5). Unlike the jacket fronts, there is no fixed 0.25 rise.
            If modStructures.udtSetting.ShoulderLength > 0 Then
                Locate(ShoulderPt, NeckPt, -modStructures.udtSetting.ShoulderLength, ShoulderPt)
                ShoulderPt.Y = ShoulderPt.Y + modStructures.udtSetting.ShoulderLength / 2
            End If
            ' The front shoulder length saved here is what BoxJacketLiningBack uses, so it must
            ' precede that call.
            modLIBGlobals.gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' The same cap as the other jackets: half the shoulder less 0.25 when that is smaller
            ' than FacingWidth.
            If (modLIBGlobals.gdFShLth / 2) - 0.25 < modStructures.udtSetting.FacingWidth Then
                dFacingWidth = (modLIBGlobals.gdFShLth / 2) - 0.25
            Else
                dFacingWidth = modStructures.udtSetting.FacingWidth
            End If


            ' The facing edge runs from the shoulder to X = -dFacingWidth at dart point height,
            ' then straight down to the hem.
            Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
            AddLineBP(NeckPt, FacingTopPt)
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y
            AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            AddLineBP(FacingMidPt, FacingBotPt)

            ' A nonzero CfExtension makes the facing hem an arc from (0, FrontFinLength -
            ' CfExtension), through a point 0.25 toward -X, to the facing bottom. FrontFinLength
            ' -24 with CfExtension 2 starts it at (0, -26).
            If modStructures.udtSetting.CfExtension <> 0 Then
                dpP0.X = 0
                dpP0.Y = FrontFinLength - udtSetting.CfExtension
                dpP1.X = -0.25
                dpP1.Y = FrontFinLength - udtSetting.CfExtension

                AddArcBP(dpP0, dpP1, FacingBotPt)
            Else
                '** Draw the hem line for square, rounded, with extension and Double welt pockets welt ends here ***'
                If modStructures.udtStyle.HemShape = 6 Then
                    ' HemShape 6 gives a straight hem from centre front to the facing bottom.
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    AddLineBP(dpP0, FacingBotPt)

                ElseIf modStructures.udtStyle.UClosure = 11 Then
                    ' UClosure 11 draws a line from (FExtension, 0) on the waist line to a point
                    ' BustPoint to the left of centre front and FrontHemDepth below the hem. The
                    ' side hem corner is set at the arm depth X on the hem line and joined to that
                    ' same point.
                    dpP0.X = FExtension
                    dpP0.Y = 0
                    dpP1.X = -udtMeas.BustPoint
                    dpP1.Y = FrontFinLength - udtSetting.FrontHemDepth
                    AddLineBP(dpP0, dpP1)
                    FSideWaist.X = FArmDepth.X
                    FSideWaist.Y = FrontFinLength
                    AddLineBP(FSideWaist, dpP1)

                Else
                    ' Otherwise the hem helper draws from centre front to the facing bottom.
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    DrawHemline(dpP0, FacingBotPt)
                End If

            End If

            ' Unless the hem text is "Rounded", a seam line runs HemWidth below the hem, from
            ' SeamAll past the facing edge to centre front, with a vertical at that X.
            ' FrontFinLength -24 with HemWidth 1.5 puts it at Y -25.5.
            If modStructures.udtSetting.SeamAll > 0 Then
                If modStructures.udtStyleText.HemShape <> "Rounded" Then
                    dpP0.X = FacingBotPt.X - udtSetting.SeamAll
                    dpP0.Y = FrontFinLength - udtSetting.HemWidth
                    dpP1.X = 0
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FacingBotPt.X - udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = FacingBotPt.X - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            End If
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_SIDE_FRONT)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingSideFront)
            ' The facing edge is repeated on the side-front layer, then the side-front shoulder is
            ' drawn from the facing top.
            AddLineBP(FacingTopPt, FacingMidPt)
            AddLineBP(FacingMidPt, FacingBotPt)
            AddLineBP(FacingTopPt, ShoulderPt)
            ' The armhole points are computed only here, after the facing, with the same offsets
            ' as the jacket fronts.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - modStructures.udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + modStructures.udtSetting.FChestLevel

            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            DrawLiningFrontArmhole(NeckPt, ShoulderPt, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            ' The side seam runs straight down from the arm depth to the hem line.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FrontFinLength
            AddLineBP(FArmDepth, FSideWaist)

            '** Draw the hem line for square, rounded, with extension and Double welt pockets welt ends here ***'
            If modStructures.udtSetting.CfExtension <> 0 Then
                ' The side-front hem repeats the facing's style choice but ends at the side hem
                ' corner.
                dpP0.X = 0
                dpP0.Y = FrontFinLength - udtSetting.CfExtension
                dpP1.X = -0.25
                dpP1.Y = FrontFinLength - udtSetting.CfExtension

                AddArcBP(dpP0, dpP1, FSideWaist)
            Else
                If modStructures.udtStyle.HemShape = 6 Then
                    ' HemShape 6 starts the side hem at X = -3 rather than at the facing bottom.
                    dpP0.X = -3
                    dpP0.Y = FrontFinLength
                    AddLineBP(dpP0, FSideWaist)

                ElseIf modStructures.udtStyle.UClosure = 11 Then
                    ' The same UClosure 11 line as on the facing, plus a line from the side hem
                    ' corner to the same point.
                    dpP0.X = FExtension
                    dpP0.Y = 0
                    dpP1.X = -modStructures.udtMeas.BustPoint
                    dpP1.Y = FrontFinLength - modStructures.udtSetting.FrontHemDepth
                    AddLineBP(dpP0, dpP1)
                    AddLineBP(FSideWaist, dpP1)

                Else
                    '*** draw the front skirt
                    DrawHemline(FacingBotPt, FSideWaist)
                End If
            End If

            '** Draw seam for the hem line for square, rounded hem
            If modStructures.udtSetting.SeamAll > 0 Then
                ' Unless HemShape is 6, a line is drawn HemWidth below the hem, extended SeamAll
                ' past both the facing edge and the side seam, with verticals at both of those X
                ' positions.
                If modStructures.udtStyle.HemShape <> 6 Then
                    dpP0.X = FacingBotPt.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength - udtSetting.HemWidth
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FSideWaist.X - udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FacingBotPt.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = FacingBotPt.X + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            End If

            '*** Put Title
            dpP0.X = FacingMidPt.X + 0.5
            ' The facing title sits 0.5 toward +X from the facing edge, at Depth + 2.
            dpP0.Y = Depth + 2
            modLIBGlobals.gsPieceName = "Facing Front"
            modText.DrawText(dpP0, LAY_FACING_FRONT)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Lining Front"
            modText.DrawText(dpP0, LAY_FACING_SIDE_FRONT)


            '***** DRAW SEAMS *****
            If modStructures.udtSetting.SeamAll > 0 Then
                AddSeams(LAY_FACING_FRONT, colFacingFront, True)
                AddSeams(LAY_FACING_SIDE_FRONT, colFacingSideFront, True)
            End If
            '*** Get Separate pieces offset
            modMarkings.GetSeparatePiecesFrontOffset(dpP0)
            '*** Separate pieces facing front offset and side front
            modMarkings.SeparatePieces(modLayerConstants.LAY_FACING_SIDE_FRONT, dpP0)


            ' The box back runs last, so an error inside it is caught by this routine's handler.
            BoxJacketLiningBack()
        Catch ex As Exception

            Dim sproc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sproc, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts the box jacket back: the back neck facing, and the back lining with a vertical side
    ''' seam to the hem, an optional kick pleat, hem seam lines and seams. It has no error handler,
    ''' and gdFShLth must already hold the front shoulder length.
    ''' </summary>
    Friend Sub BoxJacketLiningBack()  ' *** Back Pattern**** 
        modLIBGlobals.giComponentFlag = 2
        ' The back hem is FinLength below the waist line, matching the box front.
        BackFinLength = -modStructures.udtSetting.FinLength
        HemAllowance = modStructures.udtSetting.SeamAll
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetHip(FHip, BHip)
        '* begin drop def ****
        Depth = modStructures.udtMeas.Cb * 0.44
        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        BArmDepth.Y = modStructures.udtMeas.Cf - Depth - modStructures.udtSetting.Armdrop
        BNeckPt.X = modLIBGlobals.gdpBNeckPt.X    ' by bodyanalysis
        BNeckPt.Y = modLIBGlobals.gdpBNeckPt.Y
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y
        ' The back shoulder takes the front shoulder length as its distance from the back neck
        ' point.
        Locate(BNeckPt, ShoulderPt, modLIBGlobals.gdFShLth, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + modStructures.udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + modStructures.udtSetting.BChestLevel
        modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_SIDE_BACK)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingSideBack)
        '** draw the facing neck line side back
        If (modLIBGlobals.gdFShLth / 2) - 0.25 < modStructures.udtSetting.FacingWidth Then
            ' The same cap as the box front: half the shoulder less 0.25 when that is smaller than
            ' FacingWidth.
            dFacingWidth = (modLIBGlobals.gdFShLth / 2) - 0.25
        Else
            dFacingWidth = modStructures.udtSetting.FacingWidth
        End If

        Locate(BNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        AddLineBP(BNeckPt, FacingTopPt)

        ' The facing bottom always subtracts BNeckDepth here, whereas JacketLiningBack skips it
        ' for BNeckline 10 and 11.
        FacingBotPt.X = -modLIBGlobals.gdBodyWidth
        FacingBotPt.Y = modStructures.udtMeas.Cb - modStructures.udtSetting.BNeckDepth - modStructures.udtSetting.FacingWidth

        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_BACK)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingBack)
        ' The shoulder from the facing top and the repeated facing arc give the back layer its
        ' share of the neck edge.
        AddLineBP(FacingTopPt, ShoulderPt)
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
        ' The side seam runs straight down at the arm depth X to the hem, and the hem then runs
        ' from centre back to that point.
        dpP1.X = BArmDepth.X
        dpP1.Y = BackFinLength
        AddLineBP(BArmDepth, dpP1)
        '*** Draw the back hem line for square, rounded, with extension cb ext and Double welt pockets welt ends here  ***'
        dpP0.X = -modLIBGlobals.gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = BArmDepth.X
        dpP1.Y = BackFinLength
        DrawHemline(dpP0, dpP1)

        ' The kick pleat is drawn only when BKickPleat is set, at the back hem height.
        If udtStyle.BKickPleat Then
            DrawBackKickPleat(BackFinLength)
        End If
        '** Draw seam for the hem line for square, rounded hem
        If modStructures.udtSetting.SeamAll > 0 Then
            ' The hem seam runs HemWidth below the hem, from centre back to SeamAll past the side
            ' seam, with a vertical at that X.
            dpP0.X = -modLIBGlobals.gdBodyWidth
            dpP0.Y = BackFinLength - udtSetting.HemWidth
            dpP1.X = BArmDepth.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BArmDepth.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength
            dpP1.X = BArmDepth.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            AddSeams(LAY_FACING_BACK, colFacingBack, True)
            AddSeams(LAY_FACING_SIDE_BACK, colFacingSideBack, True)
        End If

        '******* Put Title ************************
        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        ' Only the back layer gets a title here; the side-back facing is not titled.
        modLIBGlobals.gsPieceName = "Back"
        modText.DrawText(dpP0, LAY_FACING_BACK)

        modMarkings.GetSeparatePiecesBackOffset(dpP0)
        modMarkings.SeparatePieces(LAY_FACING_BACK, dpP0)
        ' The side-back layer keeps the offset's X and uses Y = 3.
        dpP0.Y = 3
        modMarkings.SeparatePieces(LAY_FACING_SIDE_BACK, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts a cape lining. The front facing runs down to the hem, and the front lining has an arc
    ''' edge to the arm depth and a flared side line to the hem. The back follows the same pattern,
    ''' with an optional kick pleat, then titles and offsets.
    ''' </summary>
    Friend Sub CapeLining()
        Try
            modLIBGlobals.giComponentFlag = 2  ' * put CF at the left of the page
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_FRONT)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
            '**** BEGIN USER DROP def ****
            FrontFinLength = -modStructures.udtSetting.FinLength
            ' Only FUDartPoint.Y is used later, as the height where the facing edge turns straight
            ' down.
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' Depth is 0.44 of Cb less 2, as in the capelet: Cb 16 gives 5.04.
            Depth = modStructures.udtMeas.Cb * 0.44 - 2
            ' ChestCir 36 with ease 4 gives Chest 10.5 and dsbust 13.125, which sets how far out
            ' the arm depth lies.
            Chest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4 + 0.5
            Dim dsbust As Double = Chest + (Chest / 4)
            FArmDepth.X = -dsbust
            FArmDepth.Y = Depth
            HemAllowance = modStructures.udtSetting.SeamAll
            modJacketLiningNecklines.LiningNoDartNecklines(FrontFinLength, FrontFinLength, HemAllowance)
            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y
            '*** DRAW FRONT FACING
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_FRONT)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
            dFacingWidth = modStructures.udtSetting.FacingWidth
            ' The helper point sits 0.25 toward +X from the arm depth and 1 above it; LocatePtArc
            ' gets it with the neck point, the arm depth and the facing width.
            dpP1.X = -(dsbust - 0.25)
            dpP1.Y = Depth + 1
            LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth, FacingTopPt)
            AddLineBP(NeckPt, FacingTopPt)
            ' The facing edge runs from the top point to X = -dFacingWidth at dart point height,
            ' then straight down to the hem.
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y
            AddLineBP(FacingTopPt, FacingMidPt)
            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength
            AddLineBP(FacingMidPt, FacingBotPt)
            '* center front/center back
            FCenterHem.X = 0
            ' The centre-front hem runs from X = 0 to the facing bottom.
            FCenterHem.Y = FrontFinLength
            DrawHemline(FCenterHem, FacingBotPt)
            '*** Draw the lining front
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_SIDE_FRONT)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingSideFront)
            '*** DRAW Lining Front FACING
            AddLineBP(FacingTopPt, FacingMidPt)
            ' The facing edge is repeated on the side-front layer for the lining piece.
            AddLineBP(FacingMidPt, FacingBotPt)
            '* draw the others line
            dpP1.X = -(dsbust - 0.25)
            dpP1.Y = Depth + 1
            ' P0, found with the facing width plus 0.25, is the middle point of the outer arc to
            ' the arm depth.
            LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth + 0.25, P0)
            AddArcBP(FacingTopPt, P0, FArmDepth)
            '** draw the front hemline mark
            dpP1.X = -(dsbust + 3)
            ' The side hem aim point lies 3 beyond dsbust on the hem line, (-16.125,
            ' FrontFinLength) for dsbust 13.125. Locate gets it with the arm depth and 0.5 to
            ' place FSideHem, and the side line runs from the arm depth to FSideHem.
            dpP1.Y = FrontFinLength
            Locate(dpP1, FArmDepth, 0.5, FSideHem)
            AddLineBP(FArmDepth, FSideHem)

            '**** DRAW THE FRONT HEMLINE MARK *****'
            dpP0.X = -(dsbust - 4)
            dpP0.Y = 4.5
            dpP1.X = -(dsbust - 4)
            dpP1.Y = -3
            DrawMarkings(dpP0, dpP1)
            '*** Draw FRONT HEMLINE the front skirt
            dpP1.X = FacingBotPt.X - 0.25
            ' The hem curve runs from the side hem through a point 0.25 toward -X from the facing
            ' bottom, ending at the facing bottom.
            dpP1.Y = FrontFinLength
            DrawHemlineCurve(FSideHem, dpP1, FacingBotPt)
            If modStructures.udtSetting.SeamAll > 0 Then
                ' The flared hem helper gets the hem points and HemAllowance, which equals SeamAll
                ' here.
                DrawLiningFlaredFrontHemline(FacingBotPt, FArmDepth, FSideHem, FrontFinLength, HemAllowance)
                AddSeams(LAY_FACING_FRONT, colFacingFront, True)
                AddSeams(LAY_FACING_SIDE_FRONT, colFacingSideFront, True)
            End If

            dpP0.X = -2
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Facing Front"
            modText.DrawText(dpP0, LAY_FACING_FRONT)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Lining Front"
            modText.DrawText(dpP0, LAY_FACING_SIDE_FRONT)

            ' A fixed offset of -3 in X is used, as in the capelet.
            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(modLayerConstants.LAY_FACING_SIDE_FRONT, dpP0)

            '*** Draw the lining back
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_SIDE_BACK)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingSideBack)
            NeckPt.X = modLIBGlobals.gdpBNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpBNeckPt.Y
            ' The back arm depth is measured from centre back at -gdBodyWidth: a body width of 20
            ' with dsbust 13.125 gives X = -7.375.
            BArmDepth.X = -(modLIBGlobals.gdBodyWidth - (dsbust - 0.5))
            BArmDepth.Y = Depth

            ''' draw the facing neck line side back
            dpP1.X = -(modLIBGlobals.gdBodyWidth - (dsbust - 0.75))
            ' The helper point is 1 above the back arm depth and 0.25 further from centre back,
            ' mirroring the front.
            dpP1.Y = Depth + 1
            LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth, FacingTopPt)

            AddLineBP(NeckPt, FacingTopPt)

            FacingBotPt.X = -modLIBGlobals.gdBodyWidth
            ' The facing bottom on centre back is Cb less BNeckDepth less FacingWidth.
            FacingBotPt.Y = modStructures.udtMeas.Cb - modStructures.udtSetting.BNeckDepth - modStructures.udtSetting.FacingWidth

            FacingMidPt.X = FacingBotPt.X + 0.25
            FacingMidPt.Y = FacingBotPt.Y
            AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
            '*** add facing back neck line polygon
            modLIBGlobals.gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_BACK)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingBack)
            dpP1.X = -(modLIBGlobals.gdBodyWidth - (dsbust - 0.75))
            dpP1.Y = Depth + 1
            ' The outer back arc uses the helper point with the facing width plus 0.25. It is
            ' drawn with the facing arc on the back layer.
            LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth + 0.25, P0)
            AddArcBP(FacingTopPt, P0, BArmDepth)  '****** ADD LINING BACK FACING POLYGON ********
            AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt) 'Draw Lining back

            ' The back side hem aim point is dsbust plus 3 from centre back, mirroring the front:
            ' -3.875 for a body width of 20. BSideHem is placed from it with 0.5 and the back arm
            ' depth.
            dpP1.X = -(modLIBGlobals.gdBodyWidth - (dsbust + 3))
            dpP1.Y = FrontFinLength
            Locate(dpP1, BArmDepth, 0.5, BSideHem)  ' side back hemline
            AddLineBP(BArmDepth, BSideHem)
            BCenterHem.X = -modLIBGlobals.gdBodyWidth
            BCenterHem.Y = FrontFinLength
            ' The back hem curve passes 3 in from centre back on its way to the centre-back hem
            ' point.
            dpP1.X = -(modLIBGlobals.gdBodyWidth - 3)
            dpP1.Y = FrontFinLength
            DrawHemlineCurve(BSideHem, dpP1, BCenterHem)
            If udtStyle.BKickPleat Then
                ' The kick pleat, when set, uses FrontFinLength, since the back hem shares that
                ' height.
                DrawBackKickPleat(FrontFinLength)
            End If
            If modStructures.udtSetting.SeamAll > 0 Then
                ' The flared back hem helper is called only when seams are on, before AddSeams.
                DrawPantFlaredBackHemline(BArmDepth, BSideHem, BCenterHem)
                '*** draw the seam allowances
                AddSeams(LAY_FACING_BACK, colFacingBack, True)
                AddSeams(LAY_FACING_SIDE_BACK, colFacingSideBack, True)
            End If

            '******* Put Title ************************
            dpP0.X = -(modLIBGlobals.gdBodyWidth - 1)
            dpP0.Y = FacingBotPt.Y + 1
            modLIBGlobals.gsPieceName = "Facing Back"
            modText.DrawText(dpP0, LAY_FACING_SIDE_BACK)
            dpP0.X = -(modLIBGlobals.gdBodyWidth - 2)
            dpP0.Y = Depth
            modLIBGlobals.gsPieceName = "Lining Back"
            modText.DrawText(dpP0, LAY_FACING_BACK)

            modMarkings.GetSeparatePiecesBackOffset(dpP0)
            modMarkings.SeparatePieces(LAY_FACING_BACK, dpP0)
            ' The side-back layer is offset 3 further toward -X than the back layer and placed at
            ' Y = 4.
            dpP0.X = dpP0.X - 3
            dpP0.Y = 4
            SeparatePieces(modLayerConstants.LAY_FACING_SIDE_BACK, dpP0)
        Catch ex As Exception

            Dim sproc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sproc, ex)
        End Try
    End Sub

End Module
