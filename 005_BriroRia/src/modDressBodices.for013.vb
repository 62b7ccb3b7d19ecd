' modDressBodices routines of modDressBodices.vb that 013 also compile (linked).

Partial Module modDressBodices

    ''' <summary>
    ''' Drafts the ballerina dress front on layer 100 in two passes: the first half is built from
    ''' the shared neck, shoulder and armhole helpers, then a mirrored half replaces shoulder and
    ''' armhole with a single neck arc. Seams and an optional belt follow, and the back is drafted
    ''' last by calling DressBallerinaBack. Any exception, including one raised inside
    ''' DressBallerinaBack, is reported to GeneralError with this method's name, and drafting stops
    ''' there.
    ''' </summary>
    Friend Sub DressBallerinaFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' giFBodySide is 0 for the first half and is set to 1 before the mirrored half, so the
            ' two EmpireFrontWaistline calls run with different values.
            giFBodySide = 0

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            'determine chest & waist measurements from front & back
            'when twisted
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' The armhole depth sits 44 percent of udtMeas.Cb below udtMeas.Cf and is lowered
            ' again by Armdrop. For example, Cb 16, Cf 20 and Armdrop 0.5 give Depth 7.04 and a Y
            ' of 12.46.
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            'basic shape
            CalcNeckline()
            CalcNeckShoulderPoints()
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The upper armhole guide sits an eighth inch past the shoulder point in X and
            ' HALF_INCH plus QTR_INCH below it.
            UarmMid.X = ShoulderPt.X + EIGHTH_INCH
            UarmMid.Y = ShoulderPt.Y - (HALF_INCH + QTR_INCH)

            ArmscyeTop.X = UarmMid.X + QTR_INCH - udtSetting.FChestWidth
            ' The armscye top is set halfway between shoulder height and armhole-depth height,
            ' then shifted by FChestLevel and lowered by Armdrop. With a shoulder Y of 20, an arm
            ' depth Y of 12.46, level 0 and drop 0.5, this gives 20 - 3.77 - 0.5 = 15.73.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2.0# + udtSetting.FChestLevel - udtSetting.Armdrop

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - QTR_INCH

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)
            AddLineBP(FArmDepth, FSideWaist)
            gdpFSideWaist.X = FSideWaist.X
            ' The side seam length is kept globally because the mirrored halves of both front and
            ' back use a third of it to place their arm depth point.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            EmpireFrontWaistline()

            'place piece name
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            '---------------------------------
            'Drawning ballerina dress
            '---------------------------------

            'drawning mirror shape
            'drawning side body front and back
            'body side used to mirror image
            'except text will not mirror image
            'text used for metric markings
            giFBodySide = 1

            ' The mirrored half negates each X, reflecting the shape across X = 0. RArmscyeTop,
            ' RUArmMid and RLArmMid get only their X set here.
            RArmscyeTop.X = -ArmscyeTop.X
            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y

            RUArmMid.X = -UarmMid.X
            RLArmMid.X = -LArmMid.X
            ' Locate gets the mirrored side waist, the mirrored arm depth and a third of the side
            ' seam length, and writes its result back into RFArmDepth. That point then ends the
            ' neck arc and tops the mirrored side line.
            Locate(RFSideWaist, RFArmDepth, gdFSideseamLength / 3, RFArmDepth)
            dpP0.X = RFArmDepth.X - 0.25
            dpP0.Y = RFArmDepth.Y + 0.05
            ' The arc passes through a point 0.25 toward X = 0 and 0.05 above the relocated arm
            ' depth.
            AddArcBP(NeckPt, dpP0, RFArmDepth)

            ' The arc length is measured with the same three points, so it matches the drawn
            ' curve.
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, RFArmDepth)

            AddLineBP(RFArmDepth, RFSideWaist)
            EmpireFrontWaistline()

            'add seams to markings
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'belt front and back
            If (udtStyle.ULength = 2 Or udtStyle.BeltedFront = True) Then
                BeltFront()
            End If

            ' The back must follow the front because it reads gdFSideseamLength, which is set
            ' above.
            DressBallerinaBack()

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(ProcName, ex)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the back on layer 104 in the same two passes, centred on X = -gdBodyWidth instead of
    ''' 0. It ends by separating the layer's pieces and storing the X offset in gdBackXOffset. There
    ''' is no Try here, so errors reach the caller.
    ''' </summary>
    Friend Sub DressBallerinaBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        giBBodySide = 0

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb * 0.44
        ' The first back half lies BChest toward positive X from -gdBodyWidth. For example,
        ' gdBodyWidth 30 and BChest 9 give X = -21.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop


        ' The back neck point is recomputed by Locate from the shoulder point and gdFShLth, then
        ' dropped a quarter inch before the shoulder line is drawn.
        Locate(gdpBShldPt, gdpBNeckPt, gdFShLth, gdpBNeckPt)
        gdpBNeckPt.Y -= QTR_INCH

        'in case back is dropped
        AddLineBP(gdpBNeckPt, gdpBShldPt)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The offsets mirror the front's signs (minus an eighth inch, plus BChestWidth) because
        ' this half opens toward positive X.
        UarmMid.X = ShoulderPt.X - EIGHTH_INCH
        UarmMid.Y = ShoulderPt.Y - (HALF_INCH + QTR_INCH)

        ArmscyeTop.X = UarmMid.X - QTR_INCH + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2.0# + udtSetting.BChestLevel - udtSetting.Armdrop

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        AddLineBP(BArmDepth, BSideWaist)
        gdpBSideWaist.X = BSideWaist.X

        EmpireBackWaistline()

        'placing text on layer 104
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        giBBodySide = 1

        ' The mirrored arm depth is BChest past the centre back on the other side: with the
        ' numbers above, X is -39 instead of -21.
        LBArmDepth.X = -(gdBodyWidth + BChest)
        LBArmDepth.Y = BArmDepth.Y

        ' WaistFit 3 keeps the mirrored side seam vertical under the arm depth. Torso darts use
        ' BHip less 0.75 (BHip 10 gives -39.25 with gdBodyWidth 30); otherwise BWaist sets the
        ' width.
        If udtStyle.WaistFit = 3 Then
            LBSideWaist.X = LBArmDepth.X
        Else
            If udtStyle.NumBTorsoDarts > 0 Then
                LBSideWaist.X = -(gdBodyWidth + (BHip - 0.75#))
            Else
                LBSideWaist.X = -(gdBodyWidth + BWaist)
            End If
        End If
        LBSideWaist.Y = BSideWaist.Y

        ' This uses the front's side seam length, so DressBallerinaFront must have set
        ' gdFSideseamLength first.
        Locate(LBSideWaist, LBArmDepth, gdFSideseamLength / 3, LBArmDepth)
        dpP0.X = LBArmDepth.X + 0.25
        dpP0.Y = LBArmDepth.Y + 0.05
        AddArcBP(gdpBNeckPt, dpP0, LBArmDepth)

        gdBNeckLength = LENGTHOFARC(gdpBNeckPt, dpP0, LBArmDepth)

        AddLineBP(LBArmDepth, LBSideWaist)
        ' The first half's side waist stored earlier is replaced here, before the second
        ' EmpireBackWaistline call.
        gdpBSideWaist.X = LBSideWaist.X

        EmpireBackWaistline()

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        'add seams to markings
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        'belt front and back
        If (udtStyle.ULength = 2 Or udtStyle.BeltedBack = True) Then
            BeltBack()
        End If

        'separate pieces on layer 104
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
