' Drafts shirt bodice pattern pieces on the active CAD drawing: a classic front and back, a back
' split into four pieces by an action pleat, a vented back split into three pieces, a vent
' overlay, and a dress shirt front, back and yoke. Each routine reads measures and style settings
' through the Get helpers and builds key points in one frame, with the waist at Y = 0, centre
' front at X = 0 and centre back at X = -gdBodyWidth. It then draws lines and arcs on the layer it
' selects, adds seams, labels the piece and shifts it with SeparatePieces. Points pass between
' routines through the module fields below and global gd and gdp values. DressShirtFront starts
' its chain: it sets Depth, ShoulderPt, NeckPt, FYokeNeck and FYokeArm, then calls DressShirtBack,
' which calls DressShirtYoke, and both later routines read what the earlier steps left.
Imports System.Reflection

Module modClassicShirtStyles

    ''' <summary>
    ''' Working points and lengths shared by every routine. Depth, NeckPt, ShoulderPt, BNeckPt,
    ''' BShoulderPt, FYokeNeck and FYokeArm are carried from DressShirtFront and DressShirtBack into
    ''' DressShirtYoke, so clearing them or reordering those calls changes the yoke.
    ''' </summary>
    Private CbNeckPt As Point2d
    Private MidShlth As Point2d
    Private NeckPt As Point2d
    Private HemAllowance As Double
    Private WaistRightDart As Point2d
    Private WaistLeftDart As Point2d
    Private FShoulderPt As Point2d
    Private BShoulderPt As Point2d
    Private BNeckPt As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private ShoulderPt As Point2d
    Private BYokeArmPt As Point2d
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    ''' <summary>
    ''' Armhole reference height above the waist, Cf - Cb / 3 - 1. Division binds first, so Cf = 17
    ''' and Cb = 18 give 17 - 6 - 1 = 10.
    ''' </summary>
    Private Depth As Double
    Private FChest As Double
    Private BChest As Double
    Private FHip As Double
    Private BHip As Double
    Private FArmDepth As Point2d
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private dDartWidth As Double
    Private dAngle As Double
    Private FXOffset As Double
    Private FYokeNeck As Point2d
    Private FYokeArm As Point2d
    Private FSideWaist As Point2d
    Private BSideWaist As Point2d
    Private BArmDepth As Point2d
    Private ArmscyeTop As Point2d
    Private UArmMid As Point2d
    Private LArmMid As Point2d
    ''' <summary>
    ''' Hem Y values; the dress shirt routines store them as the negated finished length, so the hem
    ''' lies below the waist line.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private P0 As Point2d
    Private P1 As Point2d
    Private LegLength As Double
    Private BExtension As Double
    Private FWaist As Double
    Private BWaist As Double

    ''' <summary>
    ''' Draws the classic front on the Front layer. It builds side seam points from the chest, waist
    ''' and hip halves, then draws the neckline, shoulder, armhole, optional darts and casing, seams
    ''' and the style label. Any exception goes to GeneralError with this routine's name instead of
    ''' reaching the caller.
    ''' </summary>
    Friend Sub ClassicShirtFront()

        Try

            gActiveCAD.SetLayer(-1, Layers.Front)
            gActiveCAD.SetColor(-1, colUFront)
            GetShirtFinLength(FrontFinLength, HemAllowance)
            GetChest(fChest, bChest)
            GetWaist(fWaist, bWaist)
            GetHip(fHip, bHip)
            GetFrontSideWaist(fChest, fWaist, fHip, FSideWaist)
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            ' Front widths run toward negative X from centre front, so arm depth sits fChest left
            ' of centre and Armdrop below Depth. Depth 10 with Armdrop 1 gives Y = 9.
            FArmDepth.X = -fChest
            FArmdepth.Y = Depth - udtSetting.Armdrop
            ' Both coordinates are reassigned after GetFrontSideWaist, putting the waist point
            ' fWaist left of centre front on the Y = 0 waistline.
            FSideWaist.X = -fWaist
            FSideWaist.Y = 0
            FSideHem.X = -fHip
            FSideHem.Y = FrontFinLength
            ' Stored globally as the straight distance from arm depth to hem, ignoring the waist
            ' point between them.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
            DrawNecklineFront(FrontFinLength, HemAllowance, Layers.Front, colUFront)
            ' Neck and shoulder points are copied from the globals only after DrawNecklineFront
            ' has run.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' The armhole top is placed FChestWidth in from a quarter past the shoulder, halfway
            ' between Depth and Cf plus FChestLevel. Cf = 17 and Depth = 10 put it at 13.5 before
            ' the level setting.
            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel
            DrawFrontArmhole(NeckPt, ShoulderPt, fChest, FArmDepth)

            If udtStyle.NumFTorsoDarts > 0 Then
                DrawFrontWaistDarts()
            End If

            ' Side darts are skipped for WaistFit 3 and whenever a tummy adjustment is set.
            If udtStyle.WaistFit <> 3 And
           udtSetting.TummyAdj = 0 Then
                DrawFrontSideDarts(FArmDepth, FSideHem)
            End If
            DrawTorsoFront(FArmDepth, ArmscyeTop)

            ' Garment type 1 gets markings at arm depth and at the waist, each running from centre
            ' front (X = 0) to the side point.
            If giGarmentType = 1 Then
                dpP0.X = 0
                dpP0.Y = FArmDepth.Y
                Call DrawMarkings(dpP0, FArmDepth)
                dpP0.X = 0
                dpP0.Y = 0
                DrawMarkings(dpP0, FSideWaist)
            End If

            If udtStyle.Casing Then
                DrawFrontWaistCasing(fChest)
            End If

            ' Seams are added only when SeamAll is positive and the garment type is not 5.
            If Not giGarmentType = 5 And
               udtSetting.SeamAll > 0 Then
                Call AddSeams(Layers.Front, colUFront, True)
            End If
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, Layers.Front)

        Catch ex As Exception
            Dim sProcName As String
            sProcName = MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the classic front. Widths are measured from centre back at -gdBodyWidth,
    ''' so a side point lies at -(gdBodyWidth - half width); gdBodyWidth = 24 and bChest = 11 put
    ''' arm depth at X = -13. There is no Try block, so exceptions reach the caller. The shifted
    ''' piece's X offset is kept in gdBackXOffset.
    ''' </summary>
    Friend Sub ClassicShirtBack()

        ' This local hides the module field, so the neck point copied here never reaches
        ' DressShirtYoke.
        Dim BNeckPt As Point2d

        gActiveCAD.SetLayer(-1, Layers.Back)
        gActiveCAD.SetColor(-1, colUBack)
        GetShirtFinLength(BackFinLength, HemAllowance)
        GetChest(fChest, bChest)
        GetWaist(fWaist, bWaist)
        GetHip(fHip, bHip)
        GetBackSideWaist(bChest, bWaist, bHip, BSideWaist)
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        BArmDepth.X = -(gdBodyWidth - bChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = -(gdBodyWidth - bWaist)
        BSideWaist.Y = 0
        BSideHem.X = -(gdBodyWidth - bHip)
        BSideHem.Y = BackFinLength
        Call DrawNecklineBack(BackFinLength, HemAllowance, Layers.Back, colUBack)
        ' Layer and colour are reselected after DrawNecklineBack, which is given its own layer and
        ' colour, so the following lines land on the back layer.
        gActiveCAD.SetLayer(-1, Layers.Back)
        gActiveCAD.SetColor(-1, colUBack)
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y
        DrawBackShoulderLine(BNeckPt, BShoulderPt)
        DrawBackArmhole(BNeckPt, BShoulderPt, BArmDepth)

        If udtStyle.NumBTorsoDarts > 0 Then
            DrawBackWaistDarts()
        End If

        If udtStyle.WaistFit <> 3 And
           udtSetting.TummyAdj = 0 Then
            DrawBackSideDarts(BArmDepth, BSideHem)
        End If

        DrawTorsoBack(BArmDepth)

        ' Markings run from centre back across to the side, at arm depth and at the waist.
        If giGarmentType = 1 Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BArmDepth.Y
            Call DrawMarkings(dpP0, BArmDepth)
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0

            Call DrawMarkings(dpP0, BSideWaist)
        End If


        If udtStyle.Casing Then
            DrawBackWaistCasing(bChest)
        End If

        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then
            Call AddSeams(Layers.Back, colUBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, Layers.Back)
        ' dpP0, the label position, is passed to GetSeparatePiecesBackOffset and then used as the
        ' shift, whose X is published for other pieces.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(Layers.Back, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Splits the back into four layers: centre Back, Upper Side, Lower Side and Pleat Facing. The
    ''' shoulder is divided at ShoulderLeft and ShoulderRight, the waist at ASC1 and the lower
    ''' armhole at its midpoint P2. Curved seams join these points, so neighbouring pieces share
    ''' edges. The lower back comes from one of two skirt routines chosen by HemlineSweep, and each
    ''' layer is seamed and moved to its own offset.
    ''' </summary>
    Friend Sub ShirtActionPleatBack()

        Dim BNeckPt As Point2d
        Dim ASC1 As Point2d
        Dim ASC2 As Point2d
        Dim P2 As Point2d
        Dim P3 As Point2d
        Dim P4 As Point2d
        Dim FEndPt As Point2d

        giBBodySide = 0
        GetShirtFinLength(BackFinLength, HemAllowance)
        GetChest(fChest, bChest)
        GetWaist(fWaist, bWaist)
        GetHip(fHip, bHip)
        GetBackSideWaist(bChest, bWaist, bHip, BSideWaist)
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        BArmDepth.X = -(gdBodyWidth - bChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = -(gdBodyWidth - bWaist)
        BSideWaist.Y = 0
        BSideHem.X = -(gdBodyWidth - bHip)
        BSideHem.Y = FrontFinLength
        Call DrawNecklineBack(BackFinLength, HemAllowance, Layers.Back, colUBack)
        gActiveCAD.SetLayer(-1, Layers.Back)
        gActiveCAD.SetColor(-1, colUBack)
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y
        ' With WaistFit 3 the waist point moves straight under arm depth, giving a side seam with
        ' no waist shaping.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0
        End If

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The shoulder is re-measured from the neck to the front shoulder length and then split.
        ' ShoulderLeft sits a quarter of that length in from the shoulder, and ShoulderRight
        ' midway between ShoulderLeft and the neck; gdFShLth = 6 puts them 4.5 and 2.25 from the
        ' neck.
        Call Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Call Locate(ShoulderPt, BNeckPt, gdFShLth / 4, ShoulderLeft)
        Call LocateMid(ShoulderLeft, BNeckPt, ShoulderRight)

        ' ASC1 lies on the waistline a third of the way from the side waist toward centre back.
        ' Side waist X = -13 with gdBodyWidth = 24 gives LegLength 11 and ASC1.X about -16.67.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        LegLength = LINELENGTH(dpP0, BSideWaist)

        Call Locate(BSideWaist, dpP0, LegLength / 3, ASC1)

        ' Upper armhole guides follow the relocated shoulder. ArmscyeTop sits halfway down from
        ' shoulder to arm depth, shifted by the back chest settings, and gdpBShldPt is updated to
        ' match.
        UArmMid.X = ShoulderPt.X - 1 / 8
        UArmMid.Y = ShoulderPt.Y - 3 / 4
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        gdpBShldPt.X = ShoulderPt.X
        gdpBShldPt.Y = ShoulderPt.Y
        Call GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
        ' gdBArmTop is not assigned in this routine, so the total uses whatever value it already
        ' holds.
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        ' P2 splits the lower armhole between the Upper and Lower Side pieces. ASC2 and P4 sit a
        ' quarter either side of it along the arc and serve as through-points for the two halves.
        Call LocateMidArc(BArmDepth, LArmMid, ArmscyeTop, P2)
        Call LocatePtArc(BArmDepth, LArmMid, ArmscyeTop, gdBArmBot / 2 + 0.25, ASC2)
        Call LocatePtArc(BArmDepth, LArmMid, ArmscyeTop, gdBArmBot / 2 - 0.25, P4)
        Call AddLineBP(BNeckPt, ShoulderLeft)
        Call CircleMarking(ShoulderLeft)

        ' dpP0 is a through-point a quarter above ASC1. LegLength is reused for the arc length
        ' from ASC1 to P2, and P3 is placed a third of the way along that arc.
        dpP0.X = ASC1.X
        dpP0.Y = ASC1.Y + 0.25
        LegLength = LENGTHOFARC(ASC1, dpP0, P2)
        Call LocatePtArc(ASC1, dpP0, P2, LegLength / 3, P3)
        ' P0 is set a quarter in from ShoulderLeft toward the neck, then pushed a quarter off the
        ' shoulder line at gdRAngle, so the seam arc from ShoulderLeft bows before reaching P3.
        Call Locate(ShoulderLeft, BNeckPt, 0.25, P0)
        Call LinePt(ShoulderLeft, P0, 0.25, gdRAngle, P0)
        Call AddArcBP(ShoulderLeft, P0, P3)
        Call AddArcBP(ASC1, dpP0, P3)

        FEndPt.X = ASC1.X
        FEndPt.Y = BackFinLength
        Call RectangleMarking(ASC1)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        Call DrawText(dpP0, Layers.Back)
        ' The Upper Side takes the shoulder from ShoulderPt to ShoulderRight, the upper armhole,
        ' the armhole down to P2, and curves from P2 and ShoulderRight to ASC1.
        gActiveCAD.SetLayer(-1, Layers.BackSidePleat)
        gActiveCAD.SetColor(-1, colUSSBack)
        Call AddLineBP(ShoulderPt, ShoulderRight)
        Call CircleMarking(ShoulderLeft)
        Call DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)
        Call AddArcBP(ArmscyeTop, ASC2, P2)
        Call FilledCircleMarking(ArmscyeTop)
        dpP0.X = ASC1.X
        dpP0.Y = ASC1.Y + 0.25
        Call AddArcBP(ASC1, dpP0, P2)
        Call Locate(ShoulderRight, BNeckPt, 0.25, P1)
        Call LinePt(ShoulderRight, P1, 0.25, gdRAngle, P1)
        Call AddArcBP(ShoulderRight, P1, ASC1)
        Call RectangleMarking(ASC1)
        dpP0.X = ShoulderRight.X - 0.5
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Upper Side"
        DrawText(dpP0, Layers.BackSidePleat)
        dpP0.X = ShoulderRight.X + 1
        dpP0.Y = ShoulderRight.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = ASC1.Y + 3
        Call DrawGrainline(dpP0, dpP1)
        ' The Lower Side takes the armhole half below P2 and the curve from P2 to ASC1. Only
        ' WaistFit 1 or 2 adds a side line to the waist.
        gActiveCAD.SetLayer(-1, Layers.SideBack)
        gActiveCAD.SetColor(-1, colUSBack)
        Call AddArcBP(P2, P4, BArmDepth)
        dpP0.X = ASC1.X
        dpP0.Y = ASC1.Y + 0.25
        Call AddArcBP(ASC1, dpP0, P2)
        Call RectangleMarking(ASC1)
        Select Case udtStyle.WaistFit
            Case 1 To 2
                Call AddLineBP(BArmDepth, BSideWaist)
            Case Else
        End Select
        dpP0.X = P3.X + 1
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Lower Side"
        DrawText(dpP0, Layers.SideBack)
        dpP0.X = P3.X + 2
        dpP0.Y = BArmDepth.Y - 3
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 1
        Call DrawGrainline(dpP0, dpP1)
        ' The Pleat Facing repeats the curves of both neighbours between the two shoulder split
        ' points, so its edges match them.
        gActiveCAD.SetLayer(-1, Layers.BackCenterPleat)
        gActiveCAD.SetColor(-1, colUCBack)
        Call AddLineBP(ShoulderLeft, ShoulderRight)
        Call AddArcBP(ShoulderRight, P1, ASC1)
        Call AddArcBP(ShoulderLeft, P0, P3)
        dpP0.X = ASC1.X
        dpP0.Y = ASC1.Y + 0.25
        Call AddArcBP(ASC1, dpP0, P3)
        dpP0.X = ShoulderRight.X - 0.5
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Pleat Facing"
        DrawText(dpP0, Layers.BackCenterPleat)
        dpP0.X = ShoulderRight.X
        dpP0.Y = ShoulderRight.Y - 2
        dpP1.X = dpP0.X
        dpP1.Y = ASC1.Y + 5
        Call DrawGrainline(dpP0, dpP1)
        gActiveCAD.SetLayer(-1, Layers.Back)
        gActiveCAD.SetColor(-1, colUBack)
        ' For WaistFit 3 the waist point is lifted to arm depth before the darts and skirt
        ' routines receive it.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        End If
        If udtStyle.NumBTorsoDarts > 0 Then
            Call DrawBackWaistDarts()
        End If
        ' HemlineSweep 1 gives a straight skirt back below ASC1; any other value gives the flared
        ' version.
        Select Case udtStyle.HemlineSweep
            Case 1
                Call SheathActionPleatStraightSkirtBack(ASC1, BSideWaist, BHip)
            Case Else
                Call SheathActionPanelFlaredSkirtBack(ASC1, BSideWaist, BHip)
        End Select
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(Layers.Back, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(Layers.BackCenterPleat, colUCBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(Layers.SideBack, colUSBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(Layers.BackSidePleat, colUSSBack, True)
        End If
        ' Only the Lower Side uses the computed back offset. The other layers move left by fHip
        ' plus 12, 5 and 0, so fHip = 10 puts them at -22, -15 and -10, and gdBackXOffset records
        ' -10.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(Layers.SideBack, dpP0)
        dpP0.X = -(fHip + 12)
        dpP0.Y = 0
        Call SeparatePieces(Layers.Back, dpP0)
        dpP0.X = -(fHip + 5)
        dpP0.Y = 0
        Call SeparatePieces(Layers.BackCenterPleat, dpP0)
        dpP0.X = -(fHip)
        dpP0.Y = 0
        Call SeparatePieces(Layers.BackSidePleat, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Splits the back into an Upper Center Back above a horizontal cut 2 below arm depth, a Lower
    ''' Center Back below that cut, and a Side Back. A curve from the shoulder down to the left leg
    ''' of the waist dart separates the centre pieces from the Side Back. Each layer is seamed,
    ''' labelled and moved by its own offset.
    ''' </summary>
    Friend Sub ShirtVentBack()

        GetShirtFinLength(BackFinLength, HemAllowance)
        GetChest(fChest, bChest)
        GetWaist(fWaist, bWaist)
        GetHip(fHip, bHip)
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        BArmDepth.X = -(gdBodyWidth - bChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideHem.X = -(gdBodyWidth - bHip)
        BSideHem.Y = BackFinLength
        ' Dart legs sit dDartWidth either side of BTorsoDartPosition, measured from centre back.
        ' gdBodyWidth = 24, position 4 and width 0.5 give X = -19.5 and -20.5.
        dDartWidth = GetBackDartWidth()
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0
        ' MidShlth starts as the plain shoulder midpoint for the intersection below. It is moved
        ' by ShoulderDartPos later, so the drawn seam starts at the moved point while ASC1 keeps
        ' the position this one gave.
        Call LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)

        Dim P3 As Point2d
        Dim ASC1 As Point2d
        Dim iNumPts As Long
        ' P3 is the centre-back end of the cut, and dpP0 a second point 5 along it toward the
        ' side.
        P3.X = -gdBodyWidth
        P3.Y = BArmDepth.Y - 2
        dpP0.X = P3.X + 5
        dpP0.Y = P3.Y
        P0.X = WaistLeftDart.X
        P0.Y = WaistLeftDart.Y + 0.25
        ' FindArcInt gets the horizontal from P3 to dpP0 and the curve MidShlth, P0,
        ' WaistLeftDart; ASC1 takes the intersection and iNumPts a count.
        Call FindArcInt(P3, dpP0, MidShlth, P0, WaistLeftDart, dpP0, ASC1, iNumPts)
        ' The upper piece's neckline gets the cut height P3.Y where other routines pass the
        ' finished length, and SeamAll as its allowance.
        Call DrawNecklineBack(P3.Y, udtSetting.SeamAll, Layers.BackSidePleat, colUSSBack)
        gActiveCAD.SetLayer(-1, Layers.BackSidePleat)
        gActiveCAD.SetColor(-1, colUSSBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y
        ' A nonzero ShoulderLength raises the back shoulder a quarter before it is re-measured to
        ' gdFShLth from the neck.
        If udtSetting.ShoulderLength <> 0 Then
            BShoulderPt.Y = BShoulderPt.Y + 0.25
        End If
        Call Locate(NeckPt, BShoulderPt, gdFShLth, BShoulderPt)
        ' The seam point moves from the shoulder midpoint by ShoulderDartPos; a shoulder of 5 with
        ' a 0.5 setting puts it 3 from the neck.
        LegLength = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
        Call Locate(gdpBNeckPt, gdpBShldPt, LegLength, MidShlth)
        Call AddLineBP(NeckPt, MidShlth)
        P0.X = ASC1.X
        P0.Y = ASC1.Y + 0.25
        Call AddArcBP(MidShlth, P0, ASC1)
        ' The cut line is drawn on both the upper and lower layers, because both pieces are
        ' bounded by it.
        Call AddLineBP(P3, ASC1)
        gActiveCAD.SetLayer(-1, Layers.Back)
        gActiveCAD.SetColor(-1, colUBack)
        ' HemShape 5 changes BackFinLength by FrontHemDepth only after the upper piece is drawn,
        ' and BSideHem keeps the value set earlier.
        If udtStyle.HemShape = 5 Then
            BackFinLength = BackFinLength - udtSetting.FrontHemDepth
        End If
        Call AddLineBP(P3, ASC1)
        Dim P5 As Point2d
        P5.X = P3.X
        P5.Y = BackFinLength
        Call DrawCB(P3, P5)
        P0.X = WaistLeftDart.X
        P0.Y = WaistLeftDart.Y + 0.25
        Call AddArcBP(WaistLeftDart, P0, ASC1)
        ' With allowance on, hem lines are added at the cut edge offset by SeamAll and at the hem
        ' offset by HemAllowance.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = P3.X
            dpP0.Y = P3.Y + udtSetting.SeamAll
            Call DrawHemLine(P3, dpP0)
            dpP0.X = P3.X
            dpP0.Y = BackFinLength - HemAllowance
            Call DrawHemLine(P5, dpP0)
        End If
        gActiveCAD.SetLayer(-1, Layers.SideBack)
        gActiveCAD.SetColor(-1, colUSBack)
        Call AddLineBP(MidShlth, BShoulderPt)
        P0.X = WaistRightDart.X
        P0.Y = WaistRightDart.Y + 0.25
        Call AddArcBP(MidShlth, P0, WaistRightDart)
        Call DrawBackArmhole(NeckPt, BShoulderPt, BArmDepth)
        If udtStyle.WaistFit <> 3 Then
            Call DrawBackSideDarts(BArmDepth, BSideHem)
        End If
        DrawGoredTorsoBack(BArmDepth)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = P3.Y - 3
        gsPieceName = "Lower Center Back"
        Call DrawText(dpP0, Layers.Back)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = P3.Y + 3
        gsPieceName = "Upper Center Back"
        Call DrawText(dpP0, Layers.BackSidePleat)
        dpP0.X = BArmDepth.X - 4
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, Layers.SideBack)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(Layers.Back, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(Layers.SideBack, colUSBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(Layers.BackSidePleat, colUSSBack, True)
        End If
        ' The Side Back takes the computed offset, also recorded in gdSideBackXOffset. Lower
        ' Center Back goes 4 further left at Y 0, and Upper Center Back goes to the same X raised
        ' 3.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(Layers.SideBack, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 4
        dpP0.Y = 0
        Call SeparatePieces(Layers.Back, dpP0)
        dpP0.Y = 3
        Call SeparatePieces(Layers.BackSidePleat, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws a Vent Back Overlay from the neckline down to 3 below arm depth, with its side edge
    ''' half a unit in from arm depth. BSideWaist is reused as that lower side corner, and the local
    ''' NeckPt hides the module field.
    ''' </summary>
    Friend Sub ShirtBackVentOverlay()
        Dim NeckPt As Point2d

        GetShirtFinLength(FrontFinLength, HemAllowance)
        GetChest(fChest, bChest)
        GetWaist(fWaist, bWaist)
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        BArmDepth.X = -(gdBodyWidth - bChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = BArmDepth.X + 1 / 2
        BSideWaist.Y = BArmDepth.Y - 3
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y
        Call DrawNecklineBack(BSideWaist.Y, udtSetting.SeamAll, Layers.BackCenterPleat, colUCBack)
        gActiveCAD.SetLayer(-1, Layers.BackCenterPleat)
        gActiveCAD.SetColor(-1, colUCBack)
        Call DrawBackShoulderLine(NeckPt, BShoulderPt)
        UArmMid.X = BShoulderPt.X - 1 / 8
        UArmMid.Y = BShoulderPt.Y - 3 / 4
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = BShoulderPt.Y - (BShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        Call DrawBackArmhole(NeckPt, BShoulderPt, BArmDepth)
        Call AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        Call AddLineBP(dpP0, BSideWaist)
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(Layers.BackCenterPleat, colUCBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Vent Back Overlay"
        Call DrawText(dpP0, Layers.BackCenterPleat)
        ' The overlay moves to -(fHip × 2.5), so fHip = 10 puts it at X = -25.
        dpP0.X = -(fHip * 2.5)
        dpP0.Y = 0
        Call SeparatePieces(Layers.BackCenterPleat, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the dress shirt front below a front yoke strip, then draws the back and yoke through
    ''' DressShirtBack. FYokeNeck and FYokeArm cut the neck and armhole 1 below the shoulder, and
    ''' DressShirtYoke later turns that strip onto the back shoulder. Exceptions anywhere in this
    ''' chain reach GeneralError through this handler.
    ''' </summary>
    Friend Sub DressShirtFront()

        Dim RotateAngle As Double

        Try

            gActiveCAD.SetLayer(-1, Layers.Front)
            gActiveCAD.SetColor(-1, colUFront)
            GetChest(fChest, bChest)
            GetWaist(fWaist, bWaist)
            GetHip(fHip, bHip)
            GetFrontSideWaist(fChest, fWaist, fHip, FSideWaist)
            GetExtensions(RotateAngle, BExtension)
            CalcNeckline()
            CalcNeckShoulderPoints()
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -fChest
            FArmdepth.Y = Depth - udtSetting.Armdrop
            ' Negating the length puts the hem below the Y = 0 waist; the front hem allowance is
            ' SeamAll here.
            FrontFinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll
            FSideHem.X = -fHip
            FSideHem.Y = FrontFinLength
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' The shoulder moves along the neck line by the negated ShoulderLength, then gdFShLth
            ' is re-measured so the back and yoke use this final front shoulder length.
            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
            ' UArmMid is an upper armhole through-point, an eighth toward centre front and three
            ' quarters below the shoulder.
            UArmMid.X = ShoulderPt.X + 1 / 8
            UArmMid.Y = ShoulderPt.Y - 3 / 4
            ' Halfway from shoulder to arm depth, then shifted by FChestWidth and FChestLevel; a
            ' shoulder at Y 16 and arm depth at 9 give 12.5.
            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            Call GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)
            ' dpP1 and dpP2 are fixed offsets from the neck point that shape the neck curve;
            ' FYokeNeck lies 1 along that curve.
            dpP1.X = gdpFNeckPt.X + 0.25
            dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1.75
            dpP2.X = gdpFNeckPt.X + 5 / 8 + 1 / 16
            dpP2.Y = udtMeas.Cf - udtSetting.FNeckDepth + 13 / 16
            Call LocatePtArc(gdpFNeckPt, dpP1, dpP2, 1, FYokeNeck)
            Call DrawShirtYokeFrontNeckline(FYokeNeck, FrontFinLength)

            ' FYokeArm lies 1 along the upper armhole. Only the armhole below it is drawn, but
            ' gdFArmTop still measures from the shoulder, so the stored length includes the part
            ' moved to the yoke.
            Call LocatePtArc(ShoulderPt, UArmMid, ArmscyeTop, 1, FYokeArm)
            Call AddLineBP(FYokeArm, ArmscyeTop)
            Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot
            Call AddLineBP(FYokeNeck, FYokeArm)
            Call FilledRectangleMarking(ArmscyeTop)

            If udtStyle.WaistFit <> 3 And
               udtSetting.TummyAdj = 0 Then
                Call DrawFrontSideDarts(FArmDepth, FSideHem)
            End If

            If udtStyle.NumFTorsoDarts > 0 Then
                Call DrawFrontWaistDarts()
            End If

            DrawTorsoFront(FArmDepth, ArmscyeTop)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(Layers.Front, colUFront, True)
            End If
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, Layers.Front)
            ' The back is drawn only through this call, after Depth and the front shoulder and
            ' yoke points exist.
            Call DressShirtBack()

        Catch ex As Exception
            Dim sProcName As String
            sProcName = MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the dress shirt back below the yoke, then calls DressShirtYoke. It reads Depth and the
    ''' front points without computing them, so it must run after DressShirtFront.
    ''' </summary>
    Friend Sub DressShirtBack()

        gActiveCAD.SetLayer(-1, Layers.Back)
        gActiveCAD.SetColor(-1, colUBack)
        GetShirtFinLength(BackFinLength, HemAllowance)
        GetChest(fChest, bChest)
        GetWaist(fWaist, bWaist)
        GetHip(fHip, bHip)
        GetBackSideWaist(bChest, bWaist, bHip, BSideWaist)
        ' HemShape 2 or 5 lengthens the back by 3, so FinLength 30 gives a hem at -33 instead of
        ' -30. HemShape above 1 takes SeamAll as allowance; other shapes take HemWidth.
        Select Case udtStyle.HemShape
            Case 2, 5
                BackFinLength = -(udtSetting.FinLength + 3)
            Case Else
                BackFinLength = -udtSetting.FinLength
        End Select

        If udtStyle.HemShape > 1 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        BArmDepth.X = -(gdBodyWidth - bChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideHem.X = -(gdBodyWidth - bHip)
        BSideHem.Y = BackFinLength
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y
        ' The back shoulder is re-measured to the front shoulder length and raised by half of any
        ' positive ShoulderLength.
        Call Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
        If udtSetting.ShoulderLength > 0 Then
            BShoulderPt.Y = BShoulderPt.Y + (udtSetting.ShoulderLength / 2)
        End If

        UArmMid.X = BShoulderPt.X - 1 / 8
        UArmMid.Y = BShoulderPt.Y - 3 / 4
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = BShoulderPt.Y - (BShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        ' The yoke point is BYokeDepth along the upper armhole, but never lower than ArmscyeTop.
        ' CbNeckPt here is the centre-back end of the yoke seam, not the neck.
        Call LocatePtArc(BShoulderPt, UArmMid, ArmscyeTop, udtSetting.BYokeDepth, BYokeArmPt)
        If BYokeArmPt.Y < ArmscyeTop.Y Then
            BYokeArmPt.Y = ArmscyeTop.Y
        End If
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = BYokeArmPt.Y

        Call DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, 0, Layers.Back, colUBack)
        gActiveCAD.SetLayer(-1, Layers.Back)
        gActiveCAD.SetColor(-1, colUBack)
        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y
        Call AddLineBP(BYokeArmPt, dpP1)
        ' The short armhole piece above ArmscyeTop is drawn only when the gap exceeds an eighth.
        If BYokeArmPt.Y > (ArmscyeTop.Y + (1 / 8)) Then
            Call AddLineBP(ArmscyeTop, BYokeArmPt)
        End If

        ' The lower armhole arc bends through a point a quarter below ArmscyeTop, and the same
        ' points feed the stored armhole lengths.
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 1 / 4
        Call AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmTop = LENGTHOFARC(BShoulderPt, UArmMid, ArmscyeTop)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        Call FilledCircleMarking(ArmscyeTop)

        If udtStyle.NumBTorsoDarts > 0 Then
            Call DrawBackWaistDarts()
        End If

        If udtStyle.WaistFit <> 3 And _
           udtSetting.TummyAdj = 0 Then
            Call DrawBackSideDarts(BArmDepth, BSideHem)
        End If
        Call DrawTorsoBack(BArmDepth)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, Layers.Back)
        If udtSetting.SeamAll > 0 Then
            AddSeams(Layers.Back, colUBack, True)
        End If
        GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(Layers.Back, dpP0)
        gdBackXOffset = dpP0.X
        ' The yoke point is passed by value; BNeckPt and BShoulderPt reach the yoke as module
        ' state.
        Call DressShirtYoke(BYokeArmPt)

    End Sub

    ''' <summary>
    ''' Draws the back yoke: the centre back down to the yoke seam, the back neck curve, the upper
    ''' armhole, and the front strip rotated onto the back shoulder. It overwrites FYokeNeck and
    ''' FYokeArm with their rotated positions, so a second call would rotate them again.
    ''' </summary>
    Friend Sub DressShirtYoke(ByVal BYokeArmPt As Point2d)

        'Shoulder Line
        gActiveCAD.SetLayer(-1, Layers.Y_Back)
        gActiveCAD.SetColor(-1, colYBack)
        ' Puts BShoulderPt back at gdFShLth from the back neck, along its current direction after
        ' any lift applied in DressShirtBack.
        Call Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
        Call DrawMarkings(BNeckPt, BShoulderPt)
        ' The horizontal gap between front and back shoulders; together with their height
        ' difference it carries front points into the back frame.
        FXOffset = Math.Abs(ShoulderPt.X - BShoulderPt.X)

        ' The centre-back neck is Cb minus BNeckDepth, and the centre line stops SeamAll short of
        ' both the neck and the yoke seam.
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        dpP0.X = -gdBodyWidth
        dpP0.Y = CbNeckPt.Y + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y - udtSetting.SeamAll
        Call DrawCB(dpP0, dpP1)
        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y
        Call AddLineBP(BYokeArmPt, dpP1)

        'back angle at neck point this is the base for the front angle
        dpP2.X = NeckPt.X - FXOffset
        dpP2.Y = NeckPt.Y - (ShoulderPt.Y - BShoulderPt.Y)
        ' Measured at BShoulderPt between the back neck and the shifted front neck.
        dAngle = CalcAngle(BShoulderPt, BNeckPt, dpP2)
        ' Each front yoke point is shifted by FXOffset and the shoulder height difference, then
        ' placed LegLength from BShoulderPt turned by -dAngle, the turn that takes the shifted
        ' front neck onto the back neck.
        dpP1.X = FYokeNeck.X - FXOffset
        dpP1.Y = FYokeNeck.Y - (ShoulderPt.Y - BShoulderPt.Y)
        LegLength = LINELENGTH(BShoulderPt, dpP1)
        Call LinePt(BShoulderPt, dpP1, LegLength, -dAngle, FYokeNeck)

        dpP1.X = -(gdBodyWidth - 1 / 2)
        dpP1.Y = CbNeckPt.Y
        ' gdBNeckLength totals the centre-back neck curve plus the straight run to the rotated
        ' front yoke neck, covering the whole yoke neck edge.
        Call AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
        Call AddLineBP(BNeckPt, FYokeNeck)
        gdBNeckLength = gdBNeckLength + LINELENGTH(BNeckPt, FYokeNeck)

        dpP1.X = FYokeArm.X - FXOffset
        dpP1.Y = FYokeArm.Y - (ShoulderPt.Y - BShoulderPt.Y)
        LegLength = LINELENGTH(BShoulderPt, dpP1)
        Call LinePt(BShoulderPt, dpP1, LegLength, -dAngle, FYokeArm)
        dpP0.X = FYokeArm.X - (1 / 20)
        dpP0.Y = FYokeArm.Y - 1 / 4
        Call AddLineBP(FYokeArm, BShoulderPt)
        ' The upper armhole is redrawn on the yoke layer from the shoulder to the yoke point,
        ' using the same guide offsets as DressShirtBack.
        UArmMid.X = BShoulderPt.X - 1 / 8
        UArmMid.Y = BShoulderPt.Y - 3 / 4
        Call AddArcBP(BShoulderPt, UArmMid, BYokeArmPt)
        Call AddLineBP(FYokeNeck, FYokeArm)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = udtMeas.Cb - 1
        gsPieceName = "Yoke"
        Call DrawText(dpP0, Layers.Y_Back)
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(Layers.Y_Back, colYBack, True)
        End If
        GetSeparatePiecesBackOffset(dpP0)
        ' The yoke shift's Y is fixed at 5 after the offset call.
        dpP0.Y = 5
        Call SeparatePieces(Layers.Y_Back, dpP0)

    End Sub

End Module
