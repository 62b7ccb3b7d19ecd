' modVests routines of modVests.vb that 013 also compile (linked).
Imports System.Reflection

Partial Module modVests

    ''' <summary>
    ''' Draws the bolero back on the back layer, from waist (FinLength 0) up to the neck. The
    ''' armhole and side are built from BChest and gdBodyWidth, and the shoulder length is copied
    ''' from gdFShLth. In this module gdFShLth is stored by PinaforeFront and FormalVest, so this
    ''' routine needs one of them, or another writer, to have run first. The piece is moved aside at
    ''' the end, and its X offset is kept in gdBackXOffset.
    ''' </summary>
    Friend Sub BoleroVestBack()

        gActiveCAD.SetLayer(-1, LayerConstants.cUBack)
        gActiveCAD.SetColor(-1, colUBack)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        FinLength = 0
        ' Armhole depth is 44% of Cb. For example, with Cb 16, Depth is 7.04, and with Cf 17 and
        ' Armdrop 1 the armhole bottom Y below is 17 - 7.04 - 1 = 8.96.
        Depth = udtMeas.Cb * 0.44

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' A positive shoulder-length setting lowers the shoulder end to 0.5 below the back neck
        ' point before Locate uses it.
        If udtSetting.ShoulderLength > 0 Then
            ShoulderPt.Y = gdpBNeckPt.Y - 0.5
        End If
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' This is the midpoint between shoulder and armhole-bottom heights plus the chest-level
        ' setting. For example, with shoulder Y 16 and armhole Y 8.96, it is 12.48 before the
        ' setting.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        ' neckline
        CalcNeckline()

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        dpP0.X = -gdBodyWidth
        ' The centre back line runs one seam allowance past the neck point at the top and past
        ' FinLength at the bottom.
        dpP0.Y = CbNeckPt.Y + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        'from drawcharacterline sub to set layer for numbers 11/7/05
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        dpP1.X = -gdBodyWidth + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, gdpBNeckPt)
        AddLineBP(BNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        ' The waist end of the side seam sits 1 unit further in negative X, the direction of the
        ' centre back at -gdBodyWidth, so the side slants from armhole to waist.
        BSideWaist.X = BArmDepth.X - 1
        BSideWaist.Y = 0
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength
        AddLineBP(dpP0, BSideWaist)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, LayerConstants.cUBack)

        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.cUBack, colUBack, True)
        ' The offset found for the back is applied to this layer and then kept in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(LayerConstants.cUBack, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts the pinafore front with a flared side that runs from the armhole to the hem, and then
    ''' draws the back through PinaforeBack. Because that call is inside this Try, its errors are
    ''' reported under this method's name.
    ''' </summary>
    Friend Sub PinaforeFront()
        Try
            gActiveCAD.SetLayer(-1, LayerConstants.cUFront)
            gActiveCAD.SetColor(-1, colUFront)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cb * 0.44

            FArmDepth.X = -FChest
            ' Unlike the bolero back, the armhole bottom drops a fixed 1 below Cf - Depth here,
            ' and Armdrop is applied only to ArmscyeTop.
            FArmDepth.Y = udtMeas.Cf - Depth - 1

            ' The hem lies below the waist line at Y = 0, so the length setting is negated.
            FrontFinLength = -udtSetting.FinLength
            'SPECIAL STYLE LINE 4
            HemAllowance = udtSetting.SeamAll '4-28-2008

            dpP1.X = -FChest
            dpP1.Y = FrontFinLength
            ' The flare amount is turned into an angle at the armhole point. The vertical side
            ' line is then rotated by -dAngle, keeping its length, to give the flared hem corner
            ' P0.
            dAngle = INCHtoRAD(FArmDepth, dpP1, udtSetting.HemFlare)
            dpP1.X = -FChest
            dpP1.Y = FrontFinLength
            LegLength = LINELENGTH(FArmDepth, dpP1)
            LinePt(FArmDepth, dpP1, LegLength, -dAngle, P0)
            ' neckline
            DrawNecklineFront(FrontFinLength, HemAllowance, LayerConstants.cUFront, colUFront)
            Locate(gdpFShldPt, gdpFNeckPt, 1, gdpFShldPt)
            AddLineBP(gdpFNeckPt, gdpFShldPt)
            ' The front shoulder length is measured after the shoulder point is adjusted and kept
            ' in gdFShLth, which the back routines use for their shoulder length.
            gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)
            ArmscyeTop.X = gdpFShldPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = Depth + (gdpFShldPt.Y - Depth) / 2 - udtSetting.Armdrop + udtSetting.FChestLevel

            AddArcBP(gdpFShldPt, ArmscyeTop, FArmDepth) '3-23-09
            AddLineBP(FArmDepth, P0)
            dpP1.X = -0.25
            ' The centre front hem point sits CfExtension below the hem. The arc from the side
            ' corner curves through a point 0.25 off centre to reach it.
            dpP1.Y = FrontFinLength - udtSetting.CfExtension
            dpP2.X = 0
            dpP2.Y = FrontFinLength - udtSetting.CfExtension
            AddArcBP(P0, dpP1, dpP2)

            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.cUFront, colUFront, True)

            dpP0.X = gdpFShldPt.X + 1
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, LayerConstants.cUFront)
            PinaforeBack()

        Catch ex As Exception
            Dim st As String = MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the formal vest front: a pointed hem, a waist dart that runs down to the hem curve
    ''' and a notched side. It then calls FormalVestBack inside this Try, which relies on gdFShLth
    ''' being set here first.
    ''' </summary>
    Friend Sub FormalVest()

        Try
            gActiveCAD.SetLayer(-1, LayerConstants.cUFront)
            gActiveCAD.SetColor(-1, colUFront)
            FinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll
            ' WDartLength is 0.9 below the hem. It only sets the Y of the first vertical helper
            ' line used for the dart intersection below.
            WDartLength = FinLength - 1 + 0.1

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' For example, with Cf 17 and Cb 15, Depth is 17 - 5 - 2 = 10.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 2
            ' The dart is 0.5 wide at the waist, so each leg starts 0.25 either side of the dart
            ' X.
            FWDart = 0.5
            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth ' 2/2020


            dpP1.X = -FHip
            dpP1.Y = FinLength
            Locate(FArmDepth, dpP1, udtSetting.Armdrop, FArmDepth)
            Dim FSideWaist As Point2d
            ' The side runs straight down from the lowered armhole point to the hem.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FinLength
            ' neckline
            DrawNecklineFront(FinLength, HemAllowance, LayerConstants.cUFront, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)


            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel
            GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)

            AddLineBP(NeckPt, ShoulderPt)
            ' Two units up the side, the side is stepped 0.5 outward to P0. A 1-unit segment then
            ' rises to the new armhole end, and both ends get an X mark.
            Locate(FSideWaist, FArmDepth, 2, P0)    '10-27-10
            P0.X = P0.X - 0.5       '10-27-10
            AddLineBP(P0, FSideWaist)
            FArmDepth.X = P0.X
            FArmDepth.Y = P0.Y + 1
            AddLineBP(FArmDepth, P0)
            XMarking(FArmDepth)     '10-27-10
            XMarking(P0)            '10-27-10

            ' The armhole arc ends at the moved FArmDepth, not at ArmscyeTop, so the side notch
            ' meets the armhole.
            AddArcBP(ShoulderPt, UarmMid, FArmDepth)
            dpP0.X = -0.5
            ' The vest point is 2 below the hem at X -0.5. The hem arc passes 0.25 from it toward
            ' the side, raised 0.05.
            dpP0.Y = FinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            Locate(dpP1, FSideWaist, 0.25, dpP1)
            dpP1.Y = dpP1.Y + 0.05
            AddArcBP(dpP0, dpP1, FSideWaist)
            dpP0.X = FUDartPoint.X + FWDart / 2
            dpP0.Y = 0
            DrawDartLeg(dpP0, FUDartPoint)
            dpP0.X = FUDartPoint.X - FWDart / 2
            dpP0.Y = 0
            DrawDartLeg(dpP0, FUDartPoint)

            P0.X = FUDartPoint.X - FWDart / 2
            P0.Y = 0
            P1.X = FUDartPoint.X - FWDart / 2
            P1.Y = WDartLength - 0.25 - 5
            ' The hem arc points are rebuilt because dpP0 and dpP1 were overwritten by the dart
            ' legs. FindArcInt intersects a vertical line through each dart edge with this arc to
            ' find where each lower dart leg stops.
            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            Locate(dpP1, FSideWaist, 0.25, dpP1)
            dpP1.Y = dpP1.Y + 0.05
            FindArcInt(P0, P1, dpP0, dpP1, FSideWaist, Int1, Int2, lReturnVal)
            DrawDartLeg(P0, Int1)

            P0.X = FUDartPoint.X + FWDart / 2
            P0.Y = 0
            P1.X = FUDartPoint.X + FWDart / 2
            P1.Y = WDartLength - 2
            FindArcInt(P0, P1, dpP0, dpP1, FSideWaist, Int1, Int2, lReturnVal)
            DrawDartLeg(P0, Int1)
            ' The dart centre line runs from the dart point down to the height where the outer leg
            ' meets the hem.
            dpP1.X = FUDartPoint.X
            dpP1.Y = Int1.Y

            DrawDartLeg(FUDartPoint, dpP1)
            dpP0.X = 0
            dpP0.Y = FinLength
            ' The centre front edge runs from the hem at X 0 down to the vest point.
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            AddLineBP(dpP0, dpP1)
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Formal Vest"
            DrawStyleText(dpP0, LayerConstants.cUFront)
            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.cUFront, colUFront, True)
            FormalVestBack()

        Catch ex As Exception
            Dim st As String = MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a short back piece from the back neck down to a rounded FinLength, with a strip
    ''' BackOffset wide beyond the centre back, plus a separate belt on its own layer. FinLength is
    ''' overwritten here, so after FormalVest it holds the back value.
    ''' </summary>
    Friend Sub FormalVestBack()
        gActiveCAD.SetLayer(-1, LayerConstants.cUBack)
        gActiveCAD.SetColor(-1, colUBack)

        Dim BCenterPoint As Point2d

        GetWaist(FWaist, BWaist)
        Dim BackOffset As Double = 3
        ' CInt rounds to the nearest integer, with halves going to the even one. For example, Cb
        ' 16 and BNeckDepth 0.75 give 14.25, which becomes 14.
        FinLength = CInt(udtMeas.Cb - udtSetting.BNeckDepth - 1)
        BCenterPoint.X = -gdBodyWidth
        BCenterPoint.Y = udtMeas.Cb - udtSetting.BNeckDepth

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' neckline
        dpP1.X = BCenterPoint.X + 0.5
        dpP1.Y = BCenterPoint.Y
        AddArcBP(BCenterPoint, dpP1, BNeckPt)
        dpP1.X = BCenterPoint.X
        dpP1.Y = FinLength
        DrawMarkings(BCenterPoint, dpP1)

        ' The back shoulder is set from the front length gdFShLth, so FormalVest must store it
        ' before calling this.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        AddLineBP(BNeckPt, ShoulderPt)
        dpP0.X = BCenterPoint.X
        dpP0.Y = FinLength
        dpP1.X = BCenterPoint.X + 0.5
        dpP1.Y = FinLength
        AddArcBP(dpP0, dpP1, ShoulderPt)
        ' These lines close a rectangle 3 units beyond the centre back, from neck height down to
        ' FinLength.
        dpP1.X = BCenterPoint.X - BackOffset
        dpP1.Y = BCenterPoint.Y
        AddLineBP(BCenterPoint, dpP1)       '9
        dpP0.X = BCenterPoint.X - BackOffset
        dpP0.Y = BCenterPoint.Y
        dpP1.X = BCenterPoint.X - BackOffset
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)    '10 cback
        dpP0.X = BCenterPoint.X - BackOffset
        dpP0.Y = FinLength
        dpP1.X = BCenterPoint.X
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)       '11
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BCenterPoint.Y - 0.5
        gsPieceName = "Back"
        DrawText(dpP0, LayerConstants.cUBack)

        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.cUBack, colUBack, True)

        gActiveCAD.SetLayer(-1, LayerConstants.cUCBack)
        gActiveCAD.SetColor(-1, colUCBack)

        'vest belt
        'back belt
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 2

        ' The belt is BWaist + 3 long and 2 high, with a marked middle line at Y 1. For example,
        ' BWaist 7 gives a 10-unit belt.
        dpP1.X = BWaist + 3
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = BWaist + 3
        dpP0.Y = 2
        dpP1.X = BWaist + 3
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = BWaist + 3
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 1
        dpP1.X = BWaist + 3
        dpP1.Y = 1
        DrawMarkings(dpP0, dpP1)
        dpP0.X = BWaist + 3
        dpP0.Y = 1
        XMarking(dpP0)
        dpP0.X = BWaist + 3
        dpP0.Y = 0
        XMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = 1
        XMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = 0
        XMarking(dpP0)

        dpP0.X = 1.5
        dpP0.Y = 1.5
        gsPieceName = "Vest Belt"
        DrawText(dpP0, LayerConstants.cUCBack)

        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.cUCBack, colUCBack, False)

        ' The belt is moved to a fixed spot (-25, 5). The back uses the computed offset, which is
        ' kept in gdBackXOffset.
        dpP0.X = -25
        dpP0.Y = 5
        SeparatePieces(LayerConstants.cUCBack, dpP0)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(LayerConstants.cUBack, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
