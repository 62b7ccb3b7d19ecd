' Draws waistcoat pattern pieces (classic vest front and back, its facing and lining, a bolero,
' and a pinafore back) by placing points from body measurements and settings, then adding lines
' and arcs on numbered CAD layers. The module-level points and measures are shared scratch state
' that each drawing routine recomputes before use. Each front routine calls its matching back
' routine: ClassicVestFront picks PinaforeBack or ClassicVestBack by style, ClassicVestLiningFront
' calls ClassicVestLiningBack, and BoleroVestFront passes its side seam length to BoleroVestBack.
' Fronts also publish gdpFArmDepth.Y and, in ClassicVestFront and BoleroVestFront, gdFShLth, which
' the backs read to level arm depths and match shoulder lengths. Every piece sets layer and colour
' before drawing, gets a label, gets seam allowance only when SeamAll is above zero, and some
' pieces are then moved apart with SeparatePieces.
Imports CADEngineCameo
Imports System.Math

Module modVests
    ''' <summary>
    ''' Scratch points reused inside each routine for arc midpoints, grainline ends and label
    ''' positions; their values carry no meaning between steps.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim lReturnVal As Long
    ''' <summary>
    ''' Shared draft values; every routine that reads one sets it first, except the globals noted
    ''' where they are read.
    ''' </summary>
    Private CbWaist As Double
    Private BArmDepth, DartPt As Point2d
    Private NeckPt, BNeckPt As Point2d
    Private ShoulderPt As Point2d
    Private UarmMid, LArmMid As Point2d
    Private ArmscyeTop As Point2d
    Private WaistLeftDart, WaistRightDart As Point2d
    Private BSideWaist As Point2d
    Private FChest, BChest As Double
    Private Depth As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private FUDartPoint As Point2d
    Private FLDartPoint As Point2d
    Private Int1 As Point2d
    Private Int2 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private FinLength As Double
    Private FWDart As Double
    Private FHip, BHip As Double
    Private FArmDepth As Point2d
    Private BustAdj As Double
    Private BWaist As Double
    Private WDartLength As Double
    Private BWDart As Double
    Private CfHem, CbHem As Point2d
    Private FSideHem, BSideHem As Point2d

    ''' <summary>
    ''' Front coordinates put centre front at X=0 with the side toward negative X; Y=0 is the level
    ''' where the waist dart legs start, and the hem lies below it at FinLength.
    ''' </summary>
    Friend Sub ClassicVestFront()
        'Purpose Comment: To draw the front waistcoat

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' BustAdj is filled here and later read by BoleroVestBack through the shared field.
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Negated so the hem sits below the Y=0 line; a finished length setting of 3 gives
            ' FinLength = -3.
            FinLength = -udtSetting.FinLength

            ' With FinLength = -3 this gives -3.9, used below to size the vertical probes that
            ' find where the dart legs meet the hem curve.
            WDartLength = FinLength - 1 + 0.1

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            ' Worked example: Cf = 18 and Cb = 16 give Depth = 12 and CbWaist = 12 + 1 - 8 = 5, so
            ' the chest point below sits at Y = 7.
            Depth = (udtMeas.Cf / 3) * 2
            CbWaist = Depth + 1 - udtMeas.Cb / 2
            ' Half of the hip-to-waist difference less 0.75 ease becomes the waist dart width;
            ' FHip = 10 and FWaist = 8 give (10 - 0.75 - 8) / 2 = 0.625.
            FWDart = (FHip - 0.75 - FWaist) / 2
            dpP0.X = -FChest
            dpP0.Y = Depth - CbWaist
            dpP1.X = -FHip
            dpP1.Y = FinLength

            ' FArmDepth is placed by Locate from the chest point and the hip-at-hem point using
            ' the arm-drop setting.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            ' Published so the back routines can force their arm depth to the same height.
            gdpFArmDepth.Y = FArmDepth.Y

            DrawNecklineFront(0, FinLength, BustAdj, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A positive shoulder length setting first lifts the shoulder point by 0.25, then
            ' Locate repositions it relative to the neck point by the negated setting.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' Stored globally; ClassicVestLiningBack and PinaforeBack use it to make the back
            ' shoulder the same length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ' The armhole control point sits the front chest width left of the upper curve point,
            ' and vertically halfway between shoulder and arm depth plus the chest-level offset.
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            CfHem.X = 0
            CfHem.Y = FinLength
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FinLength

            AddLineBP(NeckPt, ShoulderPt)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop, LArmMid)

            ' The two waist dart legs sit half the dart width either side of the dart point; with
            ' FWDart = 0.625 they are 0.3125 each side.
            dpP0.X = FUDartPoint.X + (FWDart / 2)
            dpP0.Y = 0
            DrawDartLeg(dpP0, FUDartPoint)
            dpP0.X = FUDartPoint.X - (FWDart / 2)
            dpP0.Y = 0
            DrawDartLeg(dpP0, FUDartPoint)


            ' dpP0 and dpP1 start at the same spot 2 below the centre front hem; nudging dpP1
            ' toward FSideHem by 0.25 and up by 0.05 gives the hem arc a distinct middle point.
            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            Locate(dpP1, FSideHem, 0.25, dpP1)

            dpP1.Y = dpP1.Y + 0.05
            AddArcBP(dpP0, dpP1, FSideHem)

            ' A vertical probe from the waist down to 2 below WDartLength (0.25 further on this
            ' leg) is intersected with the hem arc; Int1 becomes the lower end of the dart leg.
            P0.X = FUDartPoint.X - (FWDart / 2)
            P0.Y = 0
            P1.X = FUDartPoint.X - (FWDart / 2)
            P1.Y = WDartLength - 0.25 - 2
            FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)

            DrawDartLeg(P0, Int1)

            P0.X = FUDartPoint.X + (FWDart / 2)
            P0.Y = 0
            P1.X = FUDartPoint.X + (FWDart / 2)
            P1.Y = WDartLength - 2
            FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)

            DrawDartLeg(P0, Int1)

            ' The dart centre line runs from the dart point down to the height of the right leg's
            ' hem crossing, since Int1 now holds that value.
            dpP1.X = FUDartPoint.X
            dpP1.Y = Int1.Y
            DrawDartLeg(FUDartPoint, dpP1)

            ' The side seam is an arc from arm depth to the hem side, bowed through a point 0.15
            ' to its right at Y = 0.5.
            dpP1.X = FArmDepth.X + 0.15
            dpP1.Y = 0.5
            AddArcBP(FArmDepth, dpP1, FSideHem)

            ' This straight edge joins the centre front hem to the pointed tip 0.5 left and 2
            ' below it, where the hem arc begins.
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            AddLineBP(CfHem, dpP1)

            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' Only these two style names draw a back here; any other style leaves the front alone
            ' on its layer.
            Select Case udtStyleText.UStyle
                Case "Pinafore Vest"
                    'Pinafore Vest
                    PinaforeBack()
                Case "Classic Vest"
                    'Plain Lined Waistcoat
                    ClassicVestBack()
            End Select

        Catch ex As Exception
            ' Errors from this routine and from the back routine it calls are reported once under
            ' this method's name.
            Dim strMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Has no error handling of its own, so when called from ClassicVestFront any exception reaches
    ''' that routine's handler.
    ''' </summary>
    Friend Sub ClassicVestBack()
        'Purpose Comment:  To draw the back of the waistcoat

        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        'Get Waist
        GetWaist(FWaist, BWaist)

        FinLength = -udtSetting.FinLength

        WDartLength = FinLength + 0.1

        Depth = (udtMeas.Cf / 3) * 2
        CbWaist = Depth + 1 - udtMeas.Cb / 2
        BWDart = (BHip - 0.75 - BWaist) / 2

        DrawNecklineBack(FinLength, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Back coordinates put centre back at X = -gdBodyWidth; side points sit BChest to its
        ' right.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        CbHem.X = -gdBodyWidth
        CbHem.Y = FinLength
        BSideHem.X = -(gdBodyWidth - BChest)
        BSideHem.Y = FinLength
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength

        Locate(BArmDepth, dpP1, udtSetting.Armdrop, BArmDepth)
        ' The height from Locate is discarded in favour of the front's arm depth so front and back
        ' side seams start level; ClassicVestFront must run first.
        BArmDepth.Y = gdpFArmDepth.Y

        ' The left dart leg is BTorsoDartPosition from centre back and the right leg BWDart
        ' further; for width 20, position 4 and BWDart 0.5, legs are at X = -16 and -15.5 with the
        ' point at -15.75.
        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        WaistLeftDart.Y = 0.5
        WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition - BWDart)
        WaistRightDart.Y = 0.5

        DartPt.X = WaistLeftDart.X + BWDart / 2
        DartPt.Y = Depth - udtSetting.UBDartLength

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        ' CalcBackArmhole fills the armhole control points that DrawBackArmhole then uses.
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        dpP1.X = BSideHem.X - 0.15
        dpP1.Y = 0.5
        AddArcBP(BArmDepth, dpP1, BSideHem)

        AddLineBP(CbHem, BSideHem)

        ' Each dart leg is drawn up to the dart point and also continued straight down to a seam
        ' allowance below the hem, as is the dart centre line.
        DrawDartLeg(WaistRightDart, DartPt)
        dpP1.X = DartPt.X
        dpP1.Y = FinLength - udtSetting.SeamAll
        DrawDartLeg(DartPt, dpP1)

        DrawDartLeg(WaistLeftDart, DartPt)
        dpP1.X = WaistLeftDart.X
        dpP1.Y = FinLength - udtSetting.SeamAll
        DrawDartLeg(WaistLeftDart, dpP1)

        dpP1.X = WaistRightDart.X
        dpP1.Y = FinLength - udtSetting.SeamAll
        DrawDartLeg(WaistRightDart, dpP1)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' The offset is filled by GetSeparatePiecesBackOffset and applied to the whole back layer.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' The facing goes on layer 129 and the lining on layer 177; the shoulder is split at its
    ''' midpoint and a line from that midpoint to the dart point divides the two pieces.
    ''' </summary>
    Friend Sub ClassicVestLiningFront()
        'Purpose Comment: To draw the front waistcoat facings and Lining

        Try
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            FinLength = -udtSetting.FinLength

            WDartLength = FinLength - 1 + 0.1

            Depth = (udtMeas.Cf / 3) * 2
            CbWaist = Depth + 1 - udtMeas.Cb / 2
            FWDart = (FHip - 0.75 - FWaist) / 2
            dpP0.X = -FChest
            dpP0.Y = Depth - CbWaist
            dpP1.X = -FHip
            dpP1.Y = FinLength


            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            gdpFArmDepth.Y = FArmDepth.Y

            ' Both neckline arguments get the finished length, so the neck is drawn without a
            ' dart.
            LiningNoDartNecklines(FinLength, FinLength)

            CfHem.X = 0
            CfHem.Y = FinLength
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FinLength

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            Dim ShoulderMid As Point2d = LocateMid1(NeckPt, ShoulderPt)

            AddLineBP(NeckPt, ShoulderMid)
            ' This dividing line is drawn here on the facing layer and again below on the lining
            ' layer so each piece is closed along it.
            AddLineBP(FUDartPoint, ShoulderMid)

            ' The centre-front-side dart leg bounds the facing, and the other leg bounds the
            ' lining.
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0

            AddLineBP(WaistRightDart, FUDartPoint)

            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            Locate(dpP1, FSideHem, 0.25, dpP1)

            dpP1.Y = dpP1.Y + 0.05


            ' Same probe as in ClassicVestFront, but the extra 0.25 drop is on this leg; Int1 ends
            ' the facing's dart-side edge at the hem curve.
            P0.X = FUDartPoint.X + (FWDart / 2)
            P0.Y = 0
            P1.X = FUDartPoint.X + (FWDart / 2)
            P1.Y = WDartLength - 0.25 - 2
            FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)

            AddLineBP(P0, Int1)

            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            ' Closes the facing hem from the centre front tip straight to the crossing point.
            AddLineBP(dpP0, Int1)

            dpP0.X = 0
            dpP0.Y = FinLength
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            AddLineBP(CfHem, dpP1)

            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            AddLineBP(ShoulderMid, ShoulderPt)
            AddLineBP(FUDartPoint, ShoulderMid)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop, LArmMid)

            ' The lining's inner edge follows the other dart leg, from the waist line to the dart
            ' point.
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0

            AddLineBP(WaistLeftDart, FUDartPoint)

            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            Locate(dpP1, FSideHem, 0.25, dpP1)

            dpP1.Y = dpP1.Y + 0.05

            P0.X = FUDartPoint.X - (FWDart / 2)
            P0.Y = 0
            P1.X = FUDartPoint.X - (FWDart / 2)
            P1.Y = WDartLength - 2

            FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)

            AddLineBP(P0, Int1)

            ' The lining hem runs as an arc from the dart-leg crossing to the side hem, through a
            ' point 0.25 to the side hem's right.
            dpP1.X = FSideHem.X + 0.25
            dpP1.Y = FSideHem.Y

            AddArcBP(Int1, dpP1, FSideHem)

            dpP1.X = FArmDepth.X + 0.15
            dpP1.Y = 0.5

            AddArcBP(FArmDepth, dpP1, FSideHem)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 2
            dpP1.Y = FSideWaist.Y + 1

            DrawGrainline(dpP0, dpP1)

            ' Labels sit at chest depth: the facing near centre front, the lining just right of
            ' the armhole control point.
            dpP0.X = -3
            dpP0.Y = Depth
            gsPieceName = "Facing Front"
            DrawText(dpP0, 129)

            dpP0.X = ArmscyeTop.X + 0.25
            dpP0.Y = Depth
            gsPieceName = "Lining Front"
            DrawText(dpP0, 177)

            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(177, colFacingSideFront, True)
            End If

            ' Only the lining layer is moved apart; the facing stays at its drafted position.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(177, dpP0)

            ClassicVestLiningBack()
        Catch ex As Exception
            Dim strMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets BWDart, CbHem and BSideHem as ClassicVestBack does, from this draft's finished length.
    ''' </summary>
    Friend Sub ClassicVestLiningBack()
        'Purpose Comment: To draw the back of the waistcoat facings and Lining

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)

        FinLength = -udtSetting.FinLength
        WDartLength = FinLength + 0.1

        Depth = (udtMeas.Cf / 3) * 2
        CbWaist = Depth + 1 - udtMeas.Cb / 2
        BWDart = (BHip - 0.75 - BWaist) / 2
        CbHem.X = -gdBodyWidth
        CbHem.Y = FinLength
        BSideHem.X = -(gdBodyWidth - BChest)
        BSideHem.Y = FinLength

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength

        Locate(BArmDepth, dpP1, udtSetting.Armdrop, BArmDepth)
        BArmDepth.Y = gdpFArmDepth.Y

        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        WaistLeftDart.Y = 0.5
        WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition - BWDart)
        WaistRightDart.Y = 0.5

        DartPt.X = WaistLeftDart.X + BWDart / 2
        DartPt.Y = Depth - udtSetting.UBDartLength

        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        Dim BC As Point2d
        Dim CbFac As Point2d
        Dim CbFacMid As Point2d
        Dim dLength As Double
        ' The facing width along the shoulder is capped at half the front shoulder length less
        ' 0.25; a shoulder of 5 with facing width 3 gives 2.25.
        If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
            dLength = (gdFShLth / 2) - 0.25
        Else
            dLength = udtSetting.FacingWidth
        End If

        ' BC is placed by Locate on the back shoulder line at the capped distance from the neck.
        Locate(BNeckPt, ShoulderPt, dLength, BC)
        AddLineBP(BNeckPt, BC)

        CbFac.X = -gdBodyWidth
        ' The facing's lower end at centre back lies the facing width below the back neck depth.
        CbFac.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
        CbFacMid.X = CbFac.X + 0.25
        CbFacMid.Y = CbFac.Y

        ' The same facing curve is drawn on layer 178 here and on layer 139 below, so it bounds
        ' both the facing and the lining.
        AddArcBP(BC, CbFacMid, CbFac)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        ' Places the shoulder end by the remaining length gdFShLth - dLength from BC, so the back
        ' shoulder totals the front length recorded by an earlier front draft.
        Locate(BC, ShoulderPt, gdFShLth - dLength, ShoulderPt)

        AddLineBP(BC, ShoulderPt)

        AddArcBP(BC, CbFacMid, CbFac)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        dpP1.X = BSideHem.X - 0.15
        dpP1.Y = 0.5
        AddArcBP(BArmDepth, dpP1, BSideHem)

        AddLineBP(CbHem, BSideHem)

        DrawDartLeg(WaistRightDart, DartPt)
        dpP1.X = DartPt.X
        dpP1.Y = FinLength - udtSetting.SeamAll
        DrawDartLeg(DartPt, dpP1)

        DrawDartLeg(WaistLeftDart, DartPt)
        dpP1.X = WaistLeftDart.X
        dpP1.Y = FinLength - udtSetting.SeamAll
        DrawDartLeg(WaistLeftDart, dpP1)

        dpP1.X = WaistRightDart.X
        dpP1.Y = FinLength - udtSetting.SeamAll
        DrawDartLeg(WaistRightDart, dpP1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(178, colFacingSideBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbFac.Y + 2
        gsPieceName = "Facing Back"
        DrawText(dpP0, 178)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Lining Back"
        DrawText(dpP0, 139)

        ' Both pieces use the same X offset; the facing is then placed with Y set to 3.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(139, dpP0)

        dpP0.Y = 3
        SeparatePieces(178, dpP0)

    End Sub

    ''' <summary>
    ''' The bolero ends at the waist, so FinLength is 0 and the hem and side waist lie on Y = 0.
    ''' </summary>
    Friend Sub BoleroVestFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            FinLength = 0

            Depth = (udtMeas.Cf / 3) * 2
            CbWaist = Depth + 1 - (udtMeas.Cb / 2)
            ' The depth is moved up by CbWaist less 0.375; Cf = 18 and Cb = 16 give Depth = 12 -
            ' (5 - 0.375) = 7.375.
            Depth = Depth - (CbWaist - 0.375)

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FinLength

            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            ' Arm depth is raised 0.5 above what Locate returns.
            FArmDepth.Y = FArmDepth.Y + 0.5

            CalcNeckline()
            CalcNeckShoulderPoints(0)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The shoulder point is repositioned with Locate at distance 1 relative to the neck
            ' point before the shoulder line is drawn.
            Locate(ShoulderPt, NeckPt, 1, ShoulderPt)
            ArmscyeTop.X = ShoulderPt.X - udtSetting.FChestWidth

            ' With Cf = 18, Depth = 7.375, chest level 0 and arm drop 1 this gives 10.625 / 2 +
            ' 7.375 - 1 = 11.6875.
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel - udtSetting.Armdrop


            ' The front neck curve ends at a point 0.5 left of centre front at the dart point's
            ' height, bowed 0.25 to the right.
            dpP0.X = -0.5
            dpP0.Y = FUDartPoint.Y
            Locate(dpP0, NeckPt, 1, dpP1)
            dpP1.X = dpP1.X + 0.25
            AddArcBP(gdpFNeckPt, dpP1, dpP0)

            AddLineBP(NeckPt, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.05
            UarmMid.Y = ShoulderPt.Y - 1

            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)


            ' The side seam runs straight from arm depth to a waist point 1 to its right, and the
            ' front edge curves from the neck-curve end to that waist point.
            FSideWaist.X = FArmDepth.X + 1
            FSideWaist.Y = 0
            AddLineBP(FArmDepth, FSideWaist)
            dpP0.X = -0.5
            dpP0.Y = FUDartPoint.Y
            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y

            AddArcBP(dpP0, dpP1, FSideWaist)

            dpP0.X = -4
            dpP0.Y = ShoulderPt.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = FSideWaist.Y + 3

            DrawGrainline(dpP0, dpP1)

            ' The straight side seam length is handed to the back so its side seam can be matched
            ' to it.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = ShoulderPt.X + 1
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            BoleroVestBack(gdFSideseamLength)

        Catch ex As Exception
            Dim strMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses BustAdj left in the shared field by BoleroVestFront, so it relies on being called from
    ''' there.
    ''' </summary>
    Friend Sub BoleroVestBack(gdFSideseamLength As Double)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        FinLength = 0


        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)

        Depth = (udtMeas.Cf / 3) * 2
        CbWaist = Depth + 1 - (udtMeas.Cb / 2)
        Depth = Depth - (CbWaist - 0.375)

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' This side waist, at the back hip less 0.75 ease, only feeds CalcBackArmDepth; it is
        ' replaced below once the arm depth is set.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Dim CB As Point2d
        CB.X = -gdBodyWidth
        CB.Y = udtMeas.Cb - udtSetting.BNeckDepth
        ' Centre back starts at the back neck depth below Cb and runs down to the waist, which is
        ' at FinLength = 0.
        DrawAlternateCenterBack(CB, FinLength, 0, 104, colUBack)

        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = CB.Y
        AddArcBP(CB, dpP1, NeckPt)

        DrawBackShoulderLine(NeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        ' The drawn back side waist sits 1 left of arm depth, mirroring the front's 1-unit step
        ' inward.
        BSideWaist.X = BArmDepth.X - 1
        BSideWaist.Y = 0
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength

        AddLineBP(dpP0, BSideWaist)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        ' The X offset used to separate the back is kept in gdBackXOffset.
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Reads the front shoulder length and the back neck and shoulder globals, and overwrites the
    ''' latter with mirrored positions.
    ''' </summary>
    Friend Sub PinaforeBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetBackChestHipStraight(BChest, BHip)

        ' With Cf = 18, Depth = 7.92 and the arm depth lands at 18 - 7.92 - 1 = 9.08.
        Depth = udtMeas.Cf * 0.44

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - 1

        FinLength = -udtSetting.FinLength

        Dim d As Double
        ' The back shoulder point is reset to lie the front shoulder length from the back neck
        ' point.
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)


        ' Each point is mirrored across the centre back line X = -gdBodyWidth; with width 20, X =
        ' -17 gives d = 3 and a new X of -23.
        d = Abs(-gdBodyWidth - gdpBNeckPt.X)
        gdpBNeckPt.X = gdpBNeckPt.X - (d * 2)
        d = Abs(-gdBodyWidth - gdpBShldPt.X)
        gdpBShldPt.X = gdpBShldPt.X - (d * 2)
        AddLineBP(gdpBNeckPt, gdpBShldPt)

        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = udtMeas.Cf - Depth - 1
        dpP1.X = -(gdBodyWidth - BChest + 1)
        dpP1.Y = udtMeas.Cf - Depth - 1
        ' The neck edge arcs from the mirrored neck point to the arm depth point, through a point
        ' 1 to the arm depth's left.
        AddArcBP(gdpBNeckPt, dpP1, dpP0)

        dpP1.X = BArmDepth.X - 0.15
        dpP1.Y = 0.5
        dpP2.X = BArmDepth.X
        dpP2.Y = FinLength
        ' The side edge and the armhole edge both end at the hem point below arm depth; the
        ' armhole arc bows through a point 1 below the shoulder.
        AddArcBP(BArmDepth, dpP1, dpP2)

        dpP1.X = gdpBShldPt.X
        dpP1.Y = gdpBShldPt.Y - 1
        dpP2.X = BArmDepth.X
        dpP2.Y = FinLength
        AddArcBP(gdpBShldPt, dpP1, dpP2)

        dpP0.X = BArmDepth.X - 4
        dpP0.Y = FinLength + 1
        dpP1.X = BArmDepth.X - 4
        dpP1.Y = BArmDepth.Y - 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = BArmDepth.X - 6
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

    End Sub

End Module
