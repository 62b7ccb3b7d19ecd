''' <summary>
''' Draws the front and back bodice pieces of a raglan-sleeve dress into the active CAD drawing, in
''' a darted variant and a dartless empire variant. Each front routine works out its lengths and its
''' arm-depth point, then draws the necklines, the two-arc raglan armhole, the side seam, the waist
''' line and any optional darts and seams, and calls its matching back routine near the end. The
''' module-level points and lengths are shared by each front and back pair. BustAdj is set only in
''' the front routines and is reused by the back's shoulder calculation, and front lengths kept in
''' globals such as gdFSideseamLength are read when the back places its arm depth. Front work goes
''' on layer 100 and back work on layer 104.
''' </summary>
Module modDressRaglan
    Dim BUDartPoint As modStructures.Point2d
    Dim BArmDepth As modStructures.Point2d
    Dim FArmDepth As modStructures.Point2d
    Dim BLDartPoint As modStructures.Point2d
    Dim BustAdj As Double
    Dim ArmscyeTop As modStructures.Point2d
    Dim UarmMid As modStructures.Point2d
    Dim BSideWaist As modStructures.Point2d
    Dim SideDartCenter As modStructures.Point2d
    Dim SideDartPt As modStructures.Point2d
    Dim SideTop As modStructures.Point2d
    Dim SideBottom As modStructures.Point2d
    Dim BHip As Double
    Dim BChest As Double
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim FChest As Double
    Dim Depth As Double
    Dim FHip As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FSideWaist As modStructures.Point2d
    Dim FLDartPoint As modStructures.Point2d
    Dim P0 As modStructures.Point2d
    Dim FUDartPoint As modStructures.Point2d
    '--------------------------------------------------------------------------------
    ' Procedure : DressRaglanFront
    ' Purpose   : Draws the Front Dress pattern using raglan sleeves
    '--------------------------------------------------------------------------------
    '
    Friend Sub DressRaglanFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            'Correct Breast Point for all the Necklines
            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetTShirtChest(FChest, BChest, FHip, BHip)
            GetWaist(FWaist, BWaist)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            'Adjust for both Cup Size and Full Bust
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            FArmDepth.X = FArmDepth.X
            FArmDepth.Y = FArmDepth.Y

            ' With WaistFit 2, the side waist takes the X of the dart's lower leg end, so the side
            ' seam lines up with the bottom of the side dart.
            If udtStyle.WaistFit = 2 Then FSideWaist.X = SideBottom.X

            ' FArmDepth is both the start point and the output, so this call replaces the point in
            ' place. The next line then overwrites X with -FChest, so only the change in Y from
            ' this step is kept.
            Locate(FArmDepth, FSideWaist, 1, FArmDepth)

            FArmDepth.X = -FChest
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y
            'Draw all the Necklines
            RaglanNecklines(BustAdj, FrontFinLength, BackFinLength, 100, colUFront)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' This helper point sits 0.125 out from the shoulder and 0.75 down from it, and it
            ' serves as the middle point of the arc from the shoulder to the arm depth.
            dpP1.X = gdpFShldPt.X + 0.125
            dpP1.Y = gdpFShldPt.Y - 0.75
            gdFArmLength = LENGTHOFARC(gdpFShldPt, dpP1, FArmDepth)
            ' The mid and lower arm points are measured along the same arc, 0.25 apart. For
            ' example, an arc length of 10 puts them at 4 and 3.75.
            LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1, gdpFMidArm)
            LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1.25, gdpFLowerArm)
            ' The chest point starts midway between the mid arm point and the raglan neck point.
            ' It is then pushed 0.375 sideways at -gdRAngle, which bows the upper raglan arc. The
            ' back uses the opposite sign.
            LocateMid(gdpFMidArm, gdpRaglanFMidNeck, gdpFMidChest)
            Locate(gdpFMidChest, gdpFMidArm, 0.375, P0)
            LinePt(gdpFMidChest, P0, 0.375, -gdRAngle, gdpFMidChest)
            DrawBustPt()
            ' The raglan line is drawn as two arcs: neck to chest to mid arm, then mid arm to
            ' lower arm to arm depth. Each arc length is kept in a global.
            AddArcBP(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
            gdFUpperArmLength = LENGTHOFARC(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
            AddArcBP(gdpFMidArm, gdpFLowerArm, FArmDepth)
            gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, FArmDepth)
            ' The front marks its raglan mid point with a filled rectangle, while the back uses a
            ' filled circle.
            FilledRectangleMarking(gdpFMidArm)

            ' With FDarts 1, the dart legs are drawn and then trued. With 2, they are plain lines.
            ' With any other value, no side dart is drawn.
            Select Case udtStyle.FDarts
                Case 1
                    DrawDartLeg(SideDartPt, SideTop)
                    DrawDartLeg(SideDartPt, SideBottom)
                    'Adjust the Central point of the Dart to allow for True Dart
                    'End to be at the same length as the Skirt Front Waist
                    TrueSideDartEnd(SideDartCenter, SideDartPt, SideTop, SideBottom)
                Case 2
                    'For the option where the Dart and the Princess Seams are on the Front Panel
                    AddLineBP(SideDartPt, SideTop)
                    AddLineBP(SideDartPt, SideBottom)
            End Select

            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            'Draw a line extending from the Waist
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)
            gdFStWaistLen = LINELENGTH(dpP0, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' The back is drawn after the front's darts and seams. When it is called from here,
            ' errors raised in DressRaglanBack are caught by this handler and reported under this
            ' method's name.
            DressRaglanBack()

            'Add the name of the Piece that is drawn
            dpP0.X = gdpFShldPt.X
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim method As String
            method = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(method, ex)
        End Try
    End Sub
    ''' <summary>
    '''  Purpose   : Draws the Back Dress pattern using raglan sleeves
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub DressRaglanBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetTShirtChest(FChest, BChest, FHip, BHip)
        GetWaist(FWaist, BWaist)
        ' The back has no cup calculation of its own, so it relies on the BustAdj value left by
        ' the front routine that ran before it.
        CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)

        ' Depth is two thirds of Cf; for example, a Cf of 18 gives 12.
        Depth = udtMeas.Cf / 3 * 2

        ' For example, a shoulder point of (-5, 16) with a BChestWidth and BChestLevel of 0 and an
        ' Armdrop of 0.5 gives UarmMid = (-5.5, 13).
        UarmMid.X = gdpBShldPt.X - 0.5# + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 2.5# + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UarmMid.X
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.6# + udtSetting.BChestLevel - udtSetting.Armdrop

        ' The back is measured from the center-back line at X = -gdBodyWidth. With a body width of
        ' 20 and BChest 9, this point falls at X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'Since the gBuildPant () routine only calculates the waist, the value is used in
        'building also the back panel
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75#))
        BSideWaist.Y = 0

        Locate(BArmDepth, BSideWaist, udtSetting.Armdrop, BArmDepth)
        ' The arm depth is moved the front's stored side seam length from the side waist, so
        ' gdFSideseamLength must already be set. X is then reset, and only the resulting Y is
        ' kept.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BArmDepth.X = -(gdBodyWidth - BChest)
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y

        gdBArmLength = LENGTHOFARC(gdpBShldPt, UarmMid, BArmDepth)
        LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1, gdpBMidArm)
        LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1.25, gdpBLowerArm)

        LocateMid(gdpBMidArm, gdpRaglanBMidNeck, gdpBMidChest)

        Locate(gdpBMidChest, gdpBMidArm, 0.375, P0)
        'Adjust the Bust Level
        LinePt(gdpBMidChest, P0, 0.375, gdRAngle, gdpBMidChest)

        'Put a notch to show where the Shoulder will be
        AddArcBP(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
        gdBUpperArmLength = LENGTHOFARC(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)

        AddArcBP(gdpBMidArm, gdpBLowerArm, BArmDepth)
        gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, BArmDepth)

        FilledCircleMarking(gdpBMidArm)

        ' The side waist is reset to its final place, with Y at the back's finished length, before
        ' the side seam is drawn.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength


        ' With WaistFit 2, both ends of the side seam share one X, so the seam is vertical.
        If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X
        AddLineBP(BArmDepth, BSideWaist)

        ' The waist line runs from the center-back line to the side waist, and its length is kept
        ' as gdBStWaistLen.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        AddLineBP(dpP0, BSideWaist)
        gdBStWaistLen = LINELENGTH(dpP0, BSideWaist)

        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        'Add the name of the Piece that is drawn
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' dpP0 is reused here. It is filled with the back offset and passed to SeparatePieces for
        ' layer 104, and its X is kept as gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Overview:  Draws the Front Dress pattern using raglan sleeves
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub DressRaglanNoDartFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The dartless variant takes its lengths from GetDressWaistLength, not from
            ' GetSkirtFinLength.
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetTShirtChest(FChest, BChest, FHip, BHip)
            GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf / 3 * 2
            ' The bust level is removed from the two-thirds depth. Worked out, Depth becomes Cb/2
            ' - 0.625; for example, Cf 18 and Cb 20 give 12, then a BoobLevel of 3, then 9.375.
            Dim BoobLevel As Double = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (BoobLevel - 0.375)

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength

            ' The arm depth is placed Armdrop along the line from the chest point toward the hip
            ' point at the front length. Its X is then put back to -FChest.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.X = -FChest

            ' This side waist is provisional and is handed to CalcEmpireFrontDarts. Its X is then
            ' chosen by WaistFit and the number of torso darts, and Y is reset to 0.
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0

            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            'In the case that the Waist is set to zero (FitWaist) then place
            'the Bottom of the Dart at arm Depth and in the case it's fitted
            'to Side point (GoodFit) set it to a defined waist length.
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
            ElseIf udtStyle.NumFTorsoDarts > 0 Then
                ' With torso darts but without WaistFit 2, the side waist sits 0.75 inside the
                ' hip.
                FSideWaist.X = -(FHip - 0.75)
            End If

            FSideWaist.Y = 0
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            ' The lengths are recomputed for the empire line before RaglanNecklines and the side
            ' seam use them.
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            RaglanNecklines(BustAdj, FrontFinLength, BackFinLength, 100, colUFront)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            'Generic calculation
            dpP1.X = gdpFShldPt.X + 0.125
            dpP1.Y = gdpFShldPt.Y - 0.75
            gdFArmLength = LENGTHOFARC(gdpFShldPt, dpP1, FArmDepth)

            LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1, gdpFMidArm)
            LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1.25, gdpFLowerArm)

            LocateMid(gdpFMidArm, gdpRaglanFMidNeck, gdpFMidChest)

            Locate(gdpFMidChest, gdpFMidArm, 0.375, P0)
            'Adjust the Bust Level
            LinePt(gdpFMidChest, P0, 0.375, -gdRAngle, gdpFMidChest)

            DrawBustPt()
            AddArcBP(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
            AddArcBP(gdpFMidArm, gdpFLowerArm, FArmDepth)
            gdFUpperArmLength = LENGTHOFARC(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
            gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, FArmDepth)

            FilledRectangleMarking(gdpFMidArm)

            FSideWaist.Y = FrontFinLength
            AddLineBP(FArmDepth, FSideWaist)
            ' The back routine reads this side seam length when it places its arm depth, so it
            ' must be set before DressRaglanNoDartBack is called.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            EmpireFrontWaistline()

            'Add the name of the Piece that is drawn
            dpP0.X = gdpFShldPt.X
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            DressRaglanNoDartBack()
        Catch ex As Exception
            Dim method As String
            method = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(method, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Overview:  Draws the Back Dress pattern using raglan sleeves
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub DressRaglanNoDartBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetTShirtChest(FChest, BChest, FHip, BHip)
        GetWaist(FWaist, BWaist)
        CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)

        Depth = udtMeas.Cf / 3 * 2

        ' This is the same depth derivation as the front, so both pieces share one arm depth
        ' level.
        Dim BoobLevel As Double = Depth + 1 - udtMeas.Cb / 2
        Depth = Depth - (BoobLevel - 0.375)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        GetEmpireFinLength(FrontFinLength, BackFinLength)


        UarmMid.X = gdpBShldPt.X - 0.5# + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 2.5# + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UarmMid.X
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.6# + udtSetting.BChestLevel - udtSetting.Armdrop

        ' The arm depth is put back to the chest point after CalcEmpireBackDarts. This makes the
        ' Locate calls start from the same place as in DressRaglanBack.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        Locate(BArmDepth, BSideWaist, udtSetting.Armdrop, BArmDepth)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BArmDepth.X = -(gdBodyWidth - BChest)
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y

        If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X

        gdBArmLength = LENGTHOFARC(gdpBShldPt, UarmMid, BArmDepth)
        LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1, gdpBMidArm)
        LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1.25, gdpBLowerArm)

        LocateMid(gdpBMidArm, gdpRaglanBMidNeck, gdpBMidChest)
        Locate(gdpBMidChest, gdpBMidArm, 0.375, P0)
        'Adjust the Bust Level
        LinePt(gdpBMidChest, P0, 0.375, gdRAngle, gdpBMidChest)

        'Put a notch to show where the Shoulder will be
        AddArcBP(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
        gdBUpperArmLength = LENGTHOFARC(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)

        AddArcBP(gdpBMidArm, gdpBLowerArm, BArmDepth)
        gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, BArmDepth)

        FilledCircleMarking(gdpBMidArm)

        AddLineBP(BArmDepth, BSideWaist)

        'Add the name of the Piece that is drawn
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        ' The side waist is stored globally before EmpireBackWaistline runs.
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        EmpireBackWaistline()

        'length of the Waist
        gdBWaistLength = BWaist

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
End Module
'End of File
