''' <summary>
''' Drafts the front and back lining pieces of a peplum bodice onto CAD layers, using module-level
''' points and measurements that both routines overwrite as they go. LiningPeplumFront computes the
''' front, side front, armhole and dart geometry, draws it, stores the front shoulder, armhole, side
''' seam and waist lengths in shared globals, separates the side front, and then calls
''' LiningPeplumBack. LiningPeplumBack reads the front shoulder and side seam lengths from those
''' globals, so it relies on the front having run first, and draws the back lining and back facing.
''' A fin length grows by the belt width when the matching belted option is set.
''' </summary>
Module modLiningsPeplum
    Dim BUDartPoint As Point2d
    Dim FArmDepth As Point2d, BArmDepth As Point2d
    Dim FrontFinLength As Double, BackFinLength As Double '1.23.01
    Dim ArmscyeTop As Point2d, ArmscyeBottom As Point2d
    Dim ShoulderLeft As Point2d, ShoulderRight As Point2d
    Dim NeckPt As Point2d, ShoulderPt As Point2d
    Dim LArmMid As Point2d, UarmMid As Point2d
    Dim WaistLeftDart As Point2d, WaistRightDart As Point2d
    Dim BChest As Double, BSideWaist As Point2d '1/16/18
    Dim dpP0 As Point2d, dpP1 As Point2d
    Dim FChest As Double
    Dim Depth As Double
    Dim FWaist As Double
    Dim FSideWaist As Point2d, FUDartPoint As Point2d
    Dim LegLength As Double
    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d
    Dim FWDart As Double, FHip As Double, BHip As Double, BWaist As Double
    Dim HemAllowance As Double
    Dim BWDart As Double
    Dim dFacingWidth As Double
    Dim FacingTopPt As Point2d, FacingMidPt As Point2d, FacingBotPt As Point2d

    Friend Sub LiningPeplumFront() '1.5.24
        Dim blnTrue As Boolean = True '1.23.01

        Try '1.5.24

            giComponentFlag = 2
            gActiveCAD.SetLayer(-1, LayerList.FacingFrontLayer)
            gActiveCAD.SetColor(-1, colFacingFront) '1.19.24
            ' The fin length is the height of the waist line above zero: the raise-waist setting,
            ' plus the belt width when that side is belted. For example, a 1.5 belt and a 0.5
            ' raise give 2.0.
            If udtStyle.BeltedFront = blnTrue Then '1.22.24
                FrontFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
            Else
                FrontFinLength = udtSetting.RaiseWaist '1.23.01
            End If

            If udtStyle.BeltedBack = blnTrue Then '1.22.24
                BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
            Else
                BackFinLength = udtSetting.RaiseWaist
            End If

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' The front is drafted from center front at X = 0 toward negative X, so the dart apex
            ' sits to the left of center by the torso dart position.
            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength
            HemAllowance = udtSetting.SeamAll
            ' Division binds first, so this is Cf minus a third of Cb minus 1. For example, Cf 16
            ' and Cb 15 give 16 - 5 - 1 = 10.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FSideWaist.X = -FWaist
            FSideWaist.Y = FrontFinLength
            FWDart = GetFrontDartWidth()
            '7/24/06 Front Waist darts
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = FSideWaist.Y
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = FSideWaist.Y
            '8/9/06
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y '1/22/18

            'R3343 7/6/2016
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt) '1.22.24
            'R3343

            'R2262 5/20/2014
            '1.9.24
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' gdFShLth keeps the front shoulder length for LiningPeplumBack, which sizes the
            ' facing and decides shoulder ease from it.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt) '1.24.24
            LegLength = LINELENGTH(NeckPt, ShoulderPt) '1.22.24
            ' The split point is half the shoulder length plus the dart position. For example, a
            ' shoulder of 5 with a 0.5 position puts ShoulderRight 3.0 from the neck.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos '1.22.24
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            LiningNecklines(FrontFinLength, BackFinLength, HemAllowance) '11/17/06
            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint) '1.22.24
            'draw waist
            AddLineBP(WaistRightDart, FUDartPoint)
            ' Marks are placed 2 from the dart apex along both legs of the front piece's dart
            ' edge.
            Locate(FUDartPoint, ShoulderRight, 2.0#, P0) '1.20.24
            Locate(FUDartPoint, WaistRightDart, 2.0#, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            ' This closes the front piece along the waist line, from center front to the right
            ' dart leg.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, WaistRightDart)
            'R3343 4/14/2014
            gActiveCAD.SetLayer(-1, LayerList.FacingSideLayerFront)
            gActiveCAD.SetColor(-1, colFacingSideFront)
            ' The side front starts at the same shoulder split point, so the two pieces share that
            ' seam point.
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y
            AddLineBP(ShoulderLeft, ShoulderPt)
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot
            FilledRectangleMarking(ArmscyeTop)

            'draw waist
            Locate(FUDartPoint, ShoulderLeft, 2.0#, P0) '1.23.01
            Locate(FUDartPoint, WaistLeftDart, 2.0#, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            If udtStyle.BeltedFront = True Then '1.22.24
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) '1.11.24
            End If

            AddLineBP(FArmDepth, FSideWaist)
            ' The side seam length is taken as the straight distance from arm depth to side waist,
            ' with the belt width added when the front is belted. For example, 7 plus a 1.5 belt
            ' gives 8.5. The back side seam is sized from this value.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(FSideWaist, WaistLeftDart)
            If udtStyle.BeltedFront = True Then gdFSideseamLength += udtSetting.BeltWidth
            ' The grainline runs 3 in from the side front's arm depth point, down to 3 above the
            ' fin line.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)
            'draw waist darts at right
            '1.11.24
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            ' Both points share the fin height, so this equals FWaist. When there are torso darts
            ' the dart width comes off, so 8 with a 1 dart gives 7.
            gdFWaistLength = LINELENGTH(dpP0, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then '1.22.24
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                gdFWaistLength -= FWDart
            End If
            If udtStyle.BeltedFront = True Then BeltFront()
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, LayerList.FacingFrontLayer)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, LayerList.FacingSideLayerFront)
            ' Seam allowances are added only for a positive SeamAll, which is also the value used
            ' for HemAllowance.
            If udtSetting.SeamAll > 0 Then AddSeams(LayerList.FacingFrontLayer, modLayerConstants.colFacingFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(LayerList.FacingSideLayerFront, modLayerConstants.colFacingSideFront, True)
            '11/07/2012 Moved LiningPeplumBack() call below in order to make SeparatePieces() code work correctly.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(LayerList.FacingSideLayerFront, dpP0)
            LiningPeplumBack()
        Catch ex As Exception '1.5.24
            ' Any exception here, including one raised inside LiningPeplumBack, is reported under
            ' this method's name.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try '1.5.24
    End Sub

    Friend Sub LiningPeplumBack()   '10/21/99
        Dim blnTrue As Boolean = True '1.23.01
        Dim NeckPt As Point2d

        giComponentFlag = 2

        If udtStyle.BeltedBack = blnTrue Then '1.22.24
            BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
        Else
            BackFinLength = udtSetting.RaiseWaist
        End If

        GetChest(FChest, BChest) '6.21.24
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' The back is drafted from center back at X = -gdBodyWidth, so every back X is measured
        ' from there. For example, a body width of 20 and a dart position of 3 give -17.
        BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BUDartPoint.Y = udtSetting.UBDartLength
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        BArmDepth.X = -(gdBodyWidth - BChest) 'gdBodyWidth
        BArmDepth.Y = Depth - udtSetting.Armdrop '2/6/2002

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = BackFinLength '1.6.24

        BWDart = GetBackDartWidth()
        '8/2/06
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = BSideWaist.Y
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = BSideWaist.Y
        '8/9/06
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The arm depth is reset to the full depth and then moved along the side seam from the
        ' side waist, so the back side seam length matches the stored front length, less the belt
        ' width when the back is belted.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        If udtStyle.BeltedBack = False Then '1.11.24
            Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        ElseIf udtStyle.BeltedBack = True Then
            Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End If '1.11.24
        'R3343 12/19/2013
        gActiveCAD.SetLayer(-1, LayerList.FacingSideLayerBack)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        'R3332
        Select Case udtStyle.FDarts
            Case 1, 2, 3
                dFacingWidth = gdFShLth / 2
            Case Else
                'R3105 7/18/2012
                If ((gdFShLth / 2) - 0.25) < udtSetting.FacingWidth Then
                    dFacingWidth = (gdFShLth / 2) - 0.25
                Else
                    dFacingWidth = udtSetting.FacingWidth
                End If
                'R3105
        End Select
        'R3332
        '4/16/2013
        Locate(gdpBNeckPt, ShoulderPt, dFacingWidth, FacingTopPt) '1.22.24

        'R2262 5/20/2014
        AddLineBP(gdpBNeckPt, FacingTopPt)

        'R3332
        'R3105 2/25/2013
        FacingBotPt.X = -gdBodyWidth
        ' The facing's lower end sits on the center back line, FacingWidth below the back neck
        ' depth. The midpoint 0.25 inside gives the arc its curve.
        FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y

        'R2262 5/20/2014
        '4/16/2013
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        'R3105

        gActiveCAD.SetLayer(-1, LayerList.FacingBackLayer)
        gActiveCAD.SetColor(-1, colFacingBack)

        ' This sums the back shoulder through the facing point. If it is longer than the front
        ' shoulder, the excess is marked as ease between two circles. For example, a back of 5.25
        ' against a front of 5 gives 0.25.
        LegLength = LINELENGTH(gdpBNeckPt, FacingTopPt) '1.22.24
        LegLength = LegLength + LINELENGTH(FacingTopPt, ShoulderPt) '1.22.24

        'R3343
        If LegLength > gdFShLth Then
            'R3178 5/1/2013
            Locate(FacingTopPt, ShoulderPt, LegLength - gdFShLth, dpP0) '1.22.24
            EaseCircleMarking(dpP0)
            EaseCircleMarking(FacingTopPt)
            'R3178
        End If
        'R3343

        AddLineBP(FacingTopPt, ShoulderPt)
        'R2262 5/20/2014
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        DrawBackArmhole(gdpBNeckPt, ShoulderPt, BArmDepth)
        '11/17/06
        If BackFinLength <> 0 Then
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0.0#
            Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        End If
        AddLineBP(BArmDepth, BSideWaist)
        ' The center back line runs from the fin height to the side waist.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, BSideWaist)

        'R2756 6/3/2015
        'R2309 8/22/2014
        If udtStyle.NumBTorsoDarts > 0 Then PeplumLiningBackWaistDarts(WaistRightDart, WaistLeftDart)

        If udtSetting.SeamAll > 0 Then AddSeams(LayerList.FacingBackLayer, colFacingBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerList.FacingSideLayerBack, colFacingSideBack, True)
        '11/07/2012 changed X factor from 3 to 1 and added +2 to Y values

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = FacingBotPt.Y + 2
        gsPieceName = "Facing Back"
        DrawText(dpP0, LayerList.FacingSideLayerBack)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Lining Back"
        DrawText(dpP0, LayerList.FacingBackLayer)
        ' dpP0 is passed to GetSeparatePiecesBackOffset and then reused as the back offset. The
        ' facing piece keeps its X but uses a Y of 3.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(LayerList.FacingBackLayer, dpP0)
        dpP0.Y = 3
        SeparatePieces(LayerList.FacingSideLayerBack, dpP0)

    End Sub
End Module
