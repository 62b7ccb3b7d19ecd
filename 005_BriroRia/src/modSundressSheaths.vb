' Drafts flat sundress pattern pieces on numbered CAD layers: a sheath front and back, or a yoked
' front and back, each with a separate yoke piece. The two front routines first fill the
' module-level measurement fields from the Get* helpers. They then build the bodice outline from
' neck, underarm and armhole-depth points, add darts, skirt, casing, seam allowance and a label,
' and call their matching back routine last. Each back routine recomputes the shared fields itself
' before drawing. Front X values run negative from centre front at 0. Back X values run positive
' from centre back at -gdBodyWidth, so the back mirrors the front's signs.
Option Strict Off
Option Explicit On

Imports System.Reflection.MethodBase

Module modSundressSheaths
	
	''' <summary>
	''' Shared working points and sizes: a front routine and the back routine it calls both write
	''' these, so values left by one piece are overwritten by the next.
	''' </summary>
	Dim CfNeckPt As Point2d
	Dim CbNeckPt As Point2d
	Dim BNeckPt As Point2d
	Dim YokeDepth As Double
	Dim BArmDepth As Point2d
	Dim ArmscyeTop As Point2d
	Dim ShoulderPt As Point2d
	Dim LArmMid As Point2d
	Dim UarmMid As Point2d
	Dim BackFinLength As Double
	Dim BSideWaist As Point2d
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	Dim FChest As Double
	Dim BChest As Double
	Dim Depth As Double
	Dim FWaist As Double
	Dim FSideWaist As Point2d
	Dim FUDartPoint As Point2d
	Dim LegLength As Double
	Dim P0 As Point2d
	Dim P1 As Point2d
	Dim FrontFinLength As Double
	Dim FHip As Double
	Dim BHip As Double
	Dim dAngle As Double
	Dim FArmDepth As Point2d
	Dim BWaist As Double
	Dim HemAllowance As Double
	Dim FExtension As Double
	Dim BExtension As Double

    ''' <summary>
    ''' Draws the sheath front on layer 100 and then the back; any exception from either is reported
    ''' through GeneralError.
    ''' </summary>
    Friend Sub SundressSheathFront()

        Try

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            Call CalcNeckline()
            Call CalcNeckShoulderPoints()
            ' Depth is 44% of Cb. For example, Cb = 20 gives Depth 8.8, so the armhole-depth Y is
            ' Cf - 8.8 - Armdrop and the neck point sits at Cf - 4.4.
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - Depth / 2
            ' The underarm start sits 0.25 beyond the front shoulder X, level with the neck point;
            ' the armhole arc bends through a point 0.25 below it.
            UarmMid.X = gdpFShldPt.X + 0.25
            UarmMid.Y = CfNeckPt.Y
            'Find Extensions for Opening
            Call GetExtensions(FExtension, BExtension)
            'Draw modified Front Center Opening starting at armhole depth
            Call DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
            Call AddLineBP(CfNeckPt, UarmMid)
            dpP1.X = UarmMid.X
            dpP1.Y = UarmMid.Y - 0.25
            Call AddArcBP(UarmMid, dpP1, FArmDepth)
            ' A sheath fit with A-line sweep collapses the side waist onto the armhole-depth
            ' point, so no side line is drawn and gdFSideseamLength comes out 0.
            If udtStyle.WaistFit = 3 And udtStyle.HemlineSweep = 2 Then
                'Fixed A-line
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                Call AddLineBP(FArmDepth, FSideWaist)
            End If
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            'Add Waist Darts
            If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()
            ' Garment type 5 gets neither a skirt nor seam allowances.
            If giGarmentType <> 5 Then Call DrawSheathFrontSkirt(FSideWaist, FHip)
            If udtStyle.Casing = True Then Call DrawFrontWaistCasing(FChest)
            'Add seams
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If
            ' Drawn before the front label because dpP0 is reused by the back; the label position
            ' is set afterwards.
            Call SundressSheathBack()
            ' dpP0 no longer holds the dart point fetched earlier; it is reused as the label
            ' anchor.
            dpP0.X = -4
            dpP0.Y = Depth - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

        Catch ex As Exception

            Dim st As String = GetCurrentMethod.Name
            Call GeneralError(st, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Draws the sheath back on layer 104, moves it aside from the front and then adds the straps.
    ''' It has no error handler of its own, so failures reach the caller's Try.
    ''' </summary>
    Friend Sub SundressSheathBack()

        Dim NumStraps As Integer

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        Call GetWaist(FWaist, BWaist)
        'CENTER BACK OF LINING
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb * 0.44
        ' Centre back lies at X = -gdBodyWidth. The side at armhole depth lies BChest - 0.5 toward
        ' the front. For example, width 20 and BChest 9 give -11.5.
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cf - Depth / 2
        UarmMid.X = gdpBShldPt.X - 0.5
        UarmMid.Y = CbNeckPt.Y
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        Call gActiveCAD.SetLayer(-1, 104)
        Call gActiveCAD.SetColor(-1, colUBack)
        Call GetExtensions(FExtension, BExtension)
        Call DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
        ' Layer and colour are set again after the centre-back call, so the following lines go to
        ' layer 104 whatever that call left active.
        Call gActiveCAD.SetLayer(-1, 104)
        Call gActiveCAD.SetColor(-1, colUBack)
        Call AddLineBP(CbNeckPt, UarmMid)
        dpP1.X = UarmMid.X
        dpP1.Y = UarmMid.Y - 0.25
        Call AddArcBP(UarmMid, dpP1, BArmDepth)
        ' Sweeps other than 1 and 2 draw no side line and keep BSideWaist as GetBackSideWaist set
        ' it. Sheath fit with A-line merges the side waist into BArmDepth, as on the front.
        Select Case udtStyle.HemlineSweep
            Case 1
                'Fixed trumpet
                Call AddLineBP(BArmDepth, BSideWaist)
            Case 2
                'Fixed A-line
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                    Call AddLineBP(BArmDepth, BSideWaist)
                Else
                    BSideWaist.X = BArmDepth.X
                    BSideWaist.Y = BArmDepth.Y
                End If
        End Select
        If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()
        If giGarmentType <> 5 Then Call DrawSheathBackSkirt(BSideWaist, BHip)
        If udtStyle.Casing = True Then Call DrawBackWaistCasing(BChest)
        'Add seams
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            Call AddSeams(104, colUBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        ' The back is shifted by the offset from GetSeparatePiecesBackOffset, and that X is kept
        ' in gdBackXOffset.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        ' CInt rounds to the nearest integer, with halves going to even: Cf = 10.3 gives 20.6 and
        ' so 21 straps.
        NumStraps = CInt(udtMeas.Cf * 2)

        Call InfantSundressStraps(NumStraps)

    End Sub
    ''' <summary>
    ''' Draws the yoked front. The yoke piece goes on layer 131 and the lining below the yoke line
    ''' on layer 100; the yoked back is drawn last, inside the same error handler.
    ''' </summary>
    Friend Sub SundressYokedFront()

        'Draw sundress sheath front lining
        Dim ArmSC1, ArmSC2 As Point2d

        Try

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            'Get opening extensions
            Call GetExtensions(FExtension, BExtension)
            Call CalcNeckline()
            CalcNeckShoulderPoints()
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ' Armhole top X is measured inward from the underarm point by the chest-width setting.
            ' Its Y is halfway between shoulder and armhole depth, then raised by FChestLevel and
            ' lowered by Armdrop. For example, shoulder Y 18 and depth Y 10 give 14 before those
            ' settings.
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + _
             udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ' ArmSC1 is the middle of the armhole arc, and LegLength is the arc's full length;
            ' both feed the yoke line and the later split points.
            Call LocateMidArc(ArmscyeTop, LArmMid, FArmDepth, ArmSC1)
            LegLength = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)

            ' Yoke styles 1 and 4 put the yoke seam at the armhole midpoint height; other styles
            ' drop it by FYokeDepth.
            Select Case udtStyle.YokeStyle
                Case 1, 4
                    'các dạng yoke phẳng
                    YokeDepth = ArmSC1.Y
                Case Else
                    YokeDepth = ArmSC1.Y - udtSetting.FYokeDepth
            End Select
            Dim Pt1, Pt2, Pt3 As Point2d
            Pt1.X = 0
            Pt1.Y = udtMeas.Cf - udtSetting.FNeckDepth
            Pt3.X = 0
            Pt3.Y = FrontFinLength - udtSetting.CfExtension
            Pt2.X = 0
            Pt2.Y = YokeDepth

            'mở lớp in Yoke
            Call gActiveCAD.SetLayer(-1, 131)
            Call gActiveCAD.SetColor(-1, colYFront)
            'draw yoke shape
            P0.X = 0
            Select Case udtStyle.YokeStyle
                Case 1, 4
                    'các dạng yoke phẳng
                    P0.Y = ArmscyeTop.Y
                Case Else
                    P0.Y = ArmscyeTop.Y - udtSetting.FYokeDepth
            End Select

            ' Closure 3 draws the yoke's centre front as a plain line. Other closures pass DrawCF
            ' ends moved by SeamAll: the Pt2 end by -SeamAll in Y and the P0 end by +SeamAll.
            Select Case udtStyle.UClosure

                Case 3
                    Call AddLineBP(P0, Pt2)

                Case Else
                    dpP0.X = Pt2.X
                    dpP0.Y = Pt2.Y - udtSetting.SeamAll
                    dpP1.X = P0.X
                    dpP1.Y = P0.Y + udtSetting.SeamAll
                    Call DrawCF(dpP0, dpP1)

            End Select

            Select Case udtStyle.UClosure

                ' Closures 1 and 2 box the slit: a vertical line at the extension width, joined to
                ' centre front at both the top and the yoke line.
                Case 1, 2
                    'Centre Front Slit
                    dpP0.X = FExtension
                    dpP0.Y = Pt2.Y
                    dpP1.X = FExtension
                    dpP1.Y = P0.Y
                    Call AddLineBP(dpP0, dpP1)
                    'Add first dart line
                    dpP0.X = 0
                    dpP0.Y = P0.Y
                    dpP1.X = FExtension
                    dpP1.Y = P0.Y
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = YokeDepth
                    dpP1.X = FExtension
                    dpP1.Y = YokeDepth
                    Call AddLineBP(dpP0, dpP1)

            End Select

            P1.X = ArmscyeTop.X + 1
            P1.Y = ArmscyeTop.Y
            Call AddLineBP(ArmscyeTop, P1)
            ' Style 2 curves the yoke top and yoke seam through a point 0.25 in from centre front;
            ' every other style uses straight lines.
            Select Case udtStyle.YokeStyle
                Case 2
                    dpP1.X = -0.25
                    dpP1.Y = P0.Y
                    Call AddArcBP(P1, dpP1, P0)

                Case Else
                    Call AddLineBP(P0, P1)
            End Select

            ' The yoke takes the arc point 0.25 short of half the armhole length. The lining below
            ' takes one 0.25 past half, so each piece has its own arc midpoint.
            Call LocatePtArc(ArmscyeTop, LArmMid, FArmDepth, LegLength / 2 - 0.25, ArmSC2)
            Call AddArcBP(ArmscyeTop, ArmSC2, ArmSC1)
            Select Case udtStyle.YokeStyle
                Case 2
                    dpP1.X = -0.25
                    dpP1.Y = Pt2.Y
                    Call AddArcBP(ArmSC1, dpP1, Pt2)

                Case Else
                    Call AddLineBP(Pt2, ArmSC1)

            End Select


            'Front lining below yoke line
            Call gActiveCAD.SetLayer(-1, 100)
            Call gActiveCAD.SetColor(-1, colUFront)
            Call LocatePtArc(ArmscyeTop, LArmMid, FArmDepth, LegLength / 2 + 0.25, ArmSC2)
            ' Sheath fit slides the lining's armhole points outward by YokeGathers. Other fits
            ' turn them about the side waist by an angle derived from YokeGathers. LegLength is
            ' recomputed per point, so each keeps its own distance from FSideWaist.
            Select Case udtStyle.WaistFit
                Case 3
                    'Sheath
                    ArmSC1.X = ArmSC1.X - udtSetting.YokeGathers
                    ArmSC2.X = ArmSC2.X - udtSetting.YokeGathers
                    FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers
                Case Else
                    'With fullness
                    dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
                    LegLength = LINELENGTH(ArmSC1, FSideWaist)
                    Call LinePt(FSideWaist, ArmSC1, LegLength, dAngle, ArmSC1)
                    LegLength = LINELENGTH(ArmSC2, FSideWaist)
                    Call LinePt(FSideWaist, ArmSC2, LegLength, dAngle, ArmSC2)
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Call LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
            End Select
            'Draw center front opening
            Call DrawAlternateCenterFront(Pt2, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
            Select Case udtStyle.YokeStyle
                Case 2
                    dpP1.X = -0.25
                    dpP1.Y = Pt2.Y
                    Call AddArcBP(ArmSC1, dpP1, Pt2)

                Case Else
                    Call AddLineBP(Pt2, ArmSC1)
            End Select
            Call AddArcBP(FArmDepth, ArmSC2, ArmSC1)
            ' Sweep and fit are handled as in SundressSheathBack, so the side seam length may be 0
            ' here too.
            Select Case udtStyle.HemlineSweep
                Case 1
                    'Fixed trumpet
                    Call AddLineBP(FArmDepth, FSideWaist)
                Case 2
                    'Fixed A-line
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        Call AddLineBP(FArmDepth, FSideWaist)
                    Else
                        FSideWaist.X = FArmDepth.X
                        FSideWaist.Y = FArmDepth.Y
                    End If
            End Select

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            'Add Waist Darts
            If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()
            If giGarmentType <> 5 Then Call DrawSheathFrontSkirt(FSideWaist, FHip)

            If udtStyle.Casing = True Then Call DrawFrontWaistCasing(FChest)
            dpP0.X = -4
            dpP0.Y = FArmDepth.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            dpP0.X = -4
            dpP0.Y = P0.Y - 0.25
            gsPieceName = "Yoke Front"
            Call DrawText(dpP0, 131)
            'add seams
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                Call AddSeams(131, colYFront, True)
            End If
            ' The front yoke is moved 4 units up, clear of the lining.
            dpP0.X = 0
            dpP0.Y = 4
            Call SeparatePieces(131, dpP0)
            Call SundressYokedBack()

        Catch ex As Exception

            Dim st As String = GetCurrentMethod.Name
            Call GeneralError(st, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Mirrors SundressYokedFront for the back: yoke on layer 132 and lining on layer 104, with X
    ''' offsets and rotation signs reversed because the back grows from -gdBodyWidth toward larger
    ''' X.
    ''' </summary>
    Friend Sub SundressYokedBack()
        'Draw sundress sheath back lining
        Dim ArmSC1, ArmSC2 As Point2d

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb * 0.44
        ' Unlike the sheath back, the side is placed the full BChest from centre back, with no 0.5
        ' reduction.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Locate is given the front shoulder length gdFShLth and writes the result back into
        ' ShoulderPt.
        Call Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        Call LocateMidArc(ArmscyeTop, LArmMid, BArmDepth, ArmSC1)
        LegLength = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)

        Select Case udtStyle.YokeStyle
            Case 1, 4
                YokeDepth = ArmSC1.Y
            Case Else
                YokeDepth = ArmSC1.Y - udtSetting.BYokeDepth
        End Select

        Dim Pt1, Pt2, Pt3 As Point2d

        Pt1.X = -gdBodyWidth
        Pt1.Y = YokeDepth
        Pt3.X = -gdBodyWidth
        Pt3.Y = BackFinLength - udtSetting.CbExtension
        Pt2.X = -gdBodyWidth
        Pt2.Y = YokeDepth
        'mở lớp in Yoke
        Call gActiveCAD.SetLayer(-1, 132)
        Call gActiveCAD.SetColor(-1, colYBack)
        'Draw back yoke shape
        P0.X = -gdBodyWidth

        Select Case udtStyle.YokeStyle
            Case 1, 4
                P0.Y = ArmscyeTop.Y
            Case Else
                P0.Y = ArmscyeTop.Y - udtSetting.BYokeDepth
        End Select

        ' Back closure 1 draws a plain centre-back line; other closures go through DrawCB with
        ' ends moved by SeamAll, as on the front.
        Select Case udtStyle.BClosure
            Case 1
                Call AddLineBP(P0, Pt2)

            Case Else
                dpP0.X = Pt2.X
                dpP0.Y = Pt2.Y - udtSetting.SeamAll
                dpP1.X = P0.X
                dpP1.Y = P0.Y + udtSetting.SeamAll
                Call DrawCB(dpP0, dpP1)

        End Select
        P1.X = ArmscyeTop.X - 1
        P1.Y = ArmscyeTop.Y
        Call AddLineBP(ArmscyeTop, P1)
        Select Case udtStyle.YokeStyle
            Case 2
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y
                Call AddArcBP(P1, dpP1, P0)
            Case Else
                Call AddLineBP(P0, P1)
        End Select
        Call LocatePtArc(ArmscyeTop, LArmMid, BArmDepth, LegLength / 2 - 0.25, ArmSC2)
        Call AddArcBP(ArmscyeTop, ArmSC2, ArmSC1)
        Select Case udtStyle.YokeStyle
            Case 2
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = Pt2.Y
                Call AddArcBP(ArmSC1, dpP1, Pt2)
            Case Else
                Call AddLineBP(Pt2, ArmSC1)
        End Select
        'Add back lining below yoke line
        Call gActiveCAD.SetLayer(-1, 104)
        Call gActiveCAD.SetColor(-1, colUBack)
        ' The lining uses the arc point 0.25 past half the armhole length; the yoke above used
        ' 0.25 short of half.
        Call LocatePtArc(ArmscyeTop, LArmMid, BArmDepth, LegLength / 2 + 0.25, ArmSC2)
        Select Case udtStyle.WaistFit
            Case 3
                'Sheath
                ArmSC1.X = ArmSC1.X + udtSetting.YokeGathers
                ArmSC2.X = ArmSC2.X + udtSetting.YokeGathers
                BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
                ' In the sheath case the armhole depth point stays at the armhole level.
                BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            Case Else
                'With fullness
                dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)

                LegLength = LINELENGTH(ArmSC1, BSideWaist)
                ' The negated angle turns the back points the opposite way from the front,
                ' spreading them toward the back side seam.
                Call LinePt(BSideWaist, ArmSC1, LegLength, -dAngle, ArmSC1)
                LegLength = LINELENGTH(ArmSC2, BSideWaist)
                Call LinePt(BSideWaist, ArmSC2, LegLength, -dAngle, ArmSC2)
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Call LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)
        End Select
        Call DrawAlternateCenterBack(Pt2, BackFinLength, HemAllowance, BExtension, 104, colUBack)
        Select Case udtStyle.YokeStyle
            Case 2
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = Pt2.Y
                Call AddArcBP(ArmSC1, dpP1, Pt2)
            Case Else
                Call AddLineBP(Pt2, ArmSC1)
        End Select
        Call AddArcBP(ArmSC1, ArmSC2, BArmDepth)
        Select Case udtStyle.HemlineSweep
            Case 1
                'Fixed trumpet
                Call AddLineBP(BArmDepth, BSideWaist)
            Case 2
                'Fixed A-line
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                    Call AddLineBP(BArmDepth, BSideWaist)
                Else
                    BSideWaist.X = BArmDepth.X
                    BSideWaist.Y = BArmDepth.Y
                End If
        End Select
        'Add Waist Darts
        If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()
        If giGarmentType <> 5 Then Call DrawSheathBackSkirt(BSideWaist, BHip)
        If udtStyle.Casing = True Then Call DrawBackWaistCasing(BChest)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = P0.Y - 0.25
        gsPieceName = "Yoke Back"
        Call DrawText(dpP0, 132)
        'add seams
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            Call AddSeams(104, colUBack, True)
        End If
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            Call AddSeams(132, colYBack, True)
        End If
        ' The lining takes the offset X from GetSeparatePiecesBackOffset. The yoke reuses that X
        ' with Y replaced by 4, and gdBackXOffset records the X as it stands after both moves.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        dpP0.Y = 4
        Call SeparatePieces(132, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
