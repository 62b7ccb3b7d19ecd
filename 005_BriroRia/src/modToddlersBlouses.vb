' Drafts toddler front and back bodice pieces for several styles: armscye yoke, chest yoke, dress
' bodice, blouse, and shoulder princess blouse and dress. Each Sub derives points from udtMeas and
' udtSetting in one coordinate frame. Center front is at X = 0 with the front side toward negative
' X, center back is at X = -gdBodyWidth, and Y rises toward the shoulder. The points are drawn
' through shared helper routines onto layers 100 (front), 102 (side front), 104 (back) and 105
' (side back). The module-level fields are scratch state that each Sub overwrites. Lengths such as
' gdFShLth, gdFArmLength and gdFSideseamLength are stored in globals, and every back routine reads
' gdFShLth, so the matching front routine must run first.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET

Module modToddlersBlouses
    ''' <summary>
    ''' Upper and lower dart points from GetFrontDartPoint or GetBackDartPoint. Only the upper
    ''' points shape the princess seams and the empire darts below.
    ''' </summary>
    Private FUDartPoint, FLDartPoint, BUDartPoint, BLDartPoint As modStructures.Point2d
    ''' <summary>
    ''' Waist-level ends of a princess seam, one each side of the upper dart point. On the front the
    ''' center panel ends at WaistRightDart; on the back it ends at WaistLeftDart.
    ''' </summary>
    Private WaistLeftDart, WaistRightDart As modStructures.Point2d
    ''' <summary>
    ''' Full waist dart widths. Each princess routine splits its width evenly either side of the
    ''' dart point.
    ''' </summary>
    Private FWDart, BWDart As Double
    ''' <summary>
    ''' ShoulderRight is where a princess seam leaves the shoulder line. Both fields are also passed
    ''' as outputs to DrawFrontShoulderLine in the dress front.
    ''' </summary>
    Private ShoulderRight, ShoulderLeft As modStructures.Point2d
    ''' <summary>
    ''' Y level of the yoke seam, taken from ArmscyeTop.Y in the armscye yoke routines.
    ''' </summary>
    Private YokeDepth As Double
    Private NeckPt, BNeckPt, ShoulderPt, ArmscyeBottom, FSideWaist, BSideWaist As modStructures.Point2d
    ''' <summary>
    ''' Extension amounts from GetExtensions, passed on to DrawAlternateCenterFront and
    ''' DrawAlternateCenterBack.
    ''' </summary>
    Private FExtension, BExtension As Double
    ''' <summary>
    ''' Scratch points reused for text positions, arc midpoints, grainline ends and piece offsets. A
    ''' value here means nothing beyond the step that set it.
    ''' </summary>
    Private dpP0, dpP1 As modStructures.Point2d
    ''' <summary>
    ''' Depth is 0.44 of the center back length and sets how far below Cf the armhole bottom lies.
    ''' Each F/B pair holds the front and back amounts returned by GetChest, GetWaist and GetHip.
    ''' </summary>
    Private Depth, FChest, BChest, FWaist, BWaist, FHip, BHip As Double
    Private FArmDepth, BArmDepth, ArmscyeTop, UArmMid, LArmMid As modStructures.Point2d
    ''' <summary>
    ''' Lengths filled by GetSkirtFinLength, GetDressWaistLength or GetEmpireFinLength. The dress
    ''' routines use them directly as the waist Y.
    ''' </summary>
    Private FrontFinLength, BackFinLength As Double
    Private SideFrontFinLength, SideBackFinLength As Double
    ''' <summary>
    ''' Set by GetSkirtFinLength in skirt-length routines, or from udtSetting.SeamAll in the dress
    ''' routines.
    ''' </summary>
    Private HemAllowance As Double
    ''' <summary>
    ''' Reused for unrelated distances: the armhole-to-side-waist length in the chest yokes, and the
    ''' neck-to-seam split distance in the princess routines.
    ''' </summary>
    Private LegLength As Double

    '	Name: ToddlerArmscyeYokeFront
    '	Purpose: This Sub draws a Front Armscye Yoke

    '********************************************************************
    Friend Sub ToddlerArmscyeYokeFront()

        ' Any exception is reported through GeneralError with this method's name. Whatever was
        ' drawn before the failure stays in the CAD drawing.
        Try
            ' Zeros are passed for the side-panel lengths because this piece has no side front or
            ' side back panel.
            GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
            GetExtensions(FExtension, BExtension)
            ' Both calls run before gdpFNeckPt and gdpFShldPt are read below.
            CalcNeckline()
            CalcNeckShoulderPoints()

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' FSideWaist from here is replaced further down by the armhole bottom, before the
            ' skirt is drawn.
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' With Cb = 10, Depth = 4.4.
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            ' With Cf = 9, Depth = 4.4 and Armdrop = 0.5, the armhole bottom sits at Y = 4.1.
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' Only a positive ShoulderLength raises the shoulder end by 0.25 before Locate. Zero
            ' or a negative value keeps the drafted height.
            If (udtSetting.ShoulderLength > 0) Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            ' ShoulderPt is both an input and the output here, and the setting is passed negated.
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' The measured neck-to-shoulder length is stored globally. The back routines lay their
            ' shoulder out with this same length, so the front must be drafted first.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' Upper armhole guide point: 0.125 toward center front and 0.75 below the shoulder
            ' end.
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75

            ' Chest width moves the armhole notch outward from the guide point. Its height is
            ' halfway between the shoulder and the armhole bottom, then shifted by FChestLevel and
            ' lowered by Armdrop a second time. Example: shoulder at Y 8.5, armhole bottom at 4.1,
            ' FChestLevel 0, Armdrop 0.5 gives 6.3 - 0.5 = 5.8.
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop

            ' This guide point is recomputed after the gathers shift ArmscyeTop.X.
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The yoke seam is horizontal at the armhole notch level.
            YokeDepth = ArmscyeTop.Y

            '----------------------------------------------------------------------------------
            ' call the sub routine responsible for drawing the yoke and armscye
            ' yoke.
            '----------------------------------------------------------------------------------
            ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UArmMid, YokeDepth)

            ' Now show the shape of the bottom
            Dim cbP0, cbP1, cbP2 As Point2d
            cbP0.X = 0
            cbP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
            cbP2.X = 0
            cbP2.Y = FrontFinLength - udtSetting.CfExtension
            cbP1.X = 0
            ' cbP1 is the center front at yoke level, where the lower front piece starts.
            cbP1.Y = YokeDepth

            ' Layer 100 and the front colour must be active before the lower piece's lines are
            ' added.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            DrawAlternateCenterFront(cbP1, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            ' For gathered styles the notch and the armhole bottom move by SkirtGathers toward the
            ' side, widening the lower piece. Example: ArmscyeTop.X = -4 and SkirtGathers = 2
            ' gives -6.
            Select Case udtStyleText.LStyle
                Case "Gathered"
                    ArmscyeTop.X = ArmscyeTop.X - udtSetting.SkirtGathers
                    FArmDepth.X = FArmDepth.X - udtSetting.SkirtGathers
            End Select

            ' ArmscyeTop.Y equals YokeDepth, which equals cbP1.Y, so this line is the horizontal
            ' lower edge of the yoke seam.
            AddLineBP(cbP1, ArmscyeTop)

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ' The lower armhole curve runs from the notch, through a point 0.25 below it, to the
            ' armhole bottom.
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            ' The full armhole length adds this lower arc to gdFArmTop, so it is only complete
            ' when gdFArmTop already holds the upper part.
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            ' The yoke join is marked with a rectangle on the front; the back uses a circle.
            FilledRectangleMarking(ArmscyeTop)

            ' The side waist is moved onto the armhole bottom, so the recorded side seam length is
            ' zero and the skirt starts right at the armhole.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' The skirt continues from the adjusted side point using the front hip amount.
            DrawSheathFrontSkirt(FSideWaist, FHip)

            ' Add identifying text
            dpP0.X = -4
            ' The label sits 4 units in from center front at height Depth.
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Seam allowances are added only when SeamAll is positive.
            If (udtSetting.SeamAll > 0) Then AddSeams(100, colUFront, True)

        Catch ex As Exception
            ' The method name is looked up at run time, so the report always names the routine
            ' that failed.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    '	Name: ToddlerArmscyeYokeBack
    '	Purpose: Draws an Armscye Yoke for the back

    '********************************************************************
    Friend Sub ToddlerArmscyeYokeBack()

        ' Unlike the front, this routine has no Try block, so an exception reaches the caller.
        GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' BSideWaist from here is replaced by the armhole bottom further down.
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb * 0.44
        ' Measured from center back. With gdBodyWidth = 14 and BChest = 6.5 the armhole bottom is
        ' at X = -7.5.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The back shoulder is laid out with the front's stored shoulder length, so front and back
        ' shoulder seams match.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' The guide point moves 0.125 toward center back, mirroring the front's +0.125.
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75

        ' Mirrors the front formula with the back chest width and level. Armdrop is again taken
        ' off twice, once here and once in BArmDepth.Y.
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

        YokeDepth = ArmscyeTop.Y
        ' The extensions are needed before DrawAlternateCenterBack below.
        GetExtensions(FExtension, BExtension)
        ArmscyeYokeBack(BNeckPt, ShoulderPt, UArmMid, ArmscyeTop, YokeDepth)

        ' Now show the shape of the bottom
        Dim cbP0, cbP1, cbP2 As Point2d
        cbP0.X = -gdBodyWidth
        cbP0.Y = YokeDepth
        cbP1.X = -gdBodyWidth
        cbP1.Y = BackFinLength - udtSetting.CbExtension
        cbP2.X = -gdBodyWidth
        ' cbP2 is the center back at yoke level, where the lower back piece starts.
        cbP2.Y = YokeDepth

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Call DrawAlternateCenterBack(cbP2, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        ' Gathers move the notch and armhole bottom toward positive X, away from center back,
        ' mirroring the front's subtraction.
        Select Case udtStyleText.LStyle
            Case "Gathered"
                ArmscyeTop.X = ArmscyeTop.X + udtSetting.SkirtGathers
                BArmDepth.X = BArmDepth.X + udtSetting.SkirtGathers
        End Select

        ' Horizontal lower edge of the yoke seam, since cbP2.Y and ArmscyeTop.Y both equal
        ' YokeDepth.
        AddLineBP(cbP2, ArmscyeTop)
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)

        ' As on the front, the total is only complete when gdBArmTop already holds the upper arc.
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        ' Set Region Code for Markings
        FilledCircleMarking(ArmscyeTop)

        ' As on the front, the side waist collapses onto the armhole bottom before the skirt is
        ' drawn.
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y

        DrawSheathBackSkirt(BSideWaist, BHip)

        ' Add identifying text
        dpP0.X = -(gdBodyWidth - 2)
        ' The label sits 2 in from center back and 2 below the yoke seam.
        dpP0.Y = cbP2.Y - 2

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Add seams if requested
        If (udtSetting.SeamAll > 0) Then Call AddSeams(104, colUBack, True)

        ' Sets the horizontal offset for separating the back from the front. Sweep 1 uses the
        ' front hip amount; sweep 2 uses five times HemFlare, e.g. HemFlare 1.5 gives -7.5. Any
        ' other value leaves dpP0 at the label position set above.
        Select Case udtStyle.HemlineSweep
            Case 1
                dpP0.X = -FHip
                dpP0.Y = 0
            Case 2
                dpP0.X = -(udtSetting.HemFlare * 5)
                dpP0.Y = 0
        End Select

        SeparatePieces(104, dpP0)
        ' The offset is stored globally for later routines.
        gdBackXOffset = dpP0.X

    End Sub

    '	Name: ToddlerChestYokeFront
    '	Purpose: This routine will draw a front chest yoke
    '*************************************************************************
    Friend Sub ToddlerChestYokeFront()
        Try
            ' Same preparation as the armscye yoke front. Only how the yoke point is found differs
            ' below.
            GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
            GetExtensions(FExtension, BExtension)
            CalcNeckline()
            CalcNeckShoulderPoints()

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If (udtSetting.ShoulderLength > 0) Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The side seam length from armhole bottom to side waist, used to place the yoke
            ' point.
            LegLength = LINELENGTH(FArmDepth, FSideWaist)

            Dim FYokePt As Point2d
            ' Drop Waist Dress places the yoke from the side waist using the hip depth. Every
            ' other style puts it half the side seam length from the armhole. For example, a
            ' 5-unit side seam gives 2.5 below the armhole bottom.
            Select Case udtStyleText.UStyle
                Case "Drop Waist Dress"
                    Locate(FSideWaist, FArmDepth, -udtSetting.HipDepth, FYokePt)
                Case Else
                    Locate(FArmDepth, FSideWaist, LegLength / 2, FYokePt)
            End Select

            Dim cbP0, cbP1, cbP2 As Point2d
            cbP0.X = 0
            cbP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
            cbP2.X = 0
            cbP2.Y = FrontFinLength - udtSetting.CfExtension
            cbP1.X = 0
            ' The center front starts at the yoke point's height, so the seam line drawn below is
            ' horizontal.
            cbP1.Y = FYokePt.Y
            '----------------------------------------------------------------------------------
            ' call the sub routine responsible for drawing the yoke
            '----------------------------------------------------------------------------------
            ChestYokeFront(ShoulderPt, FYokePt, ArmscyeTop, UArmMid, LArmMid, FArmDepth)

            Select Case udtStyleText.LStyle
                Case "Gathered"
                    ' Gathering moves only the side end of the yoke seam outward. The armhole
                    ' bottom and armhole shape stay put.
                    FYokePt.X = FYokePt.X - udtSetting.SkirtGathers
            End Select

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            DrawAlternateCenterFront(cbP1, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            '-------------------------------------------------------------------------
            ' add the necessary line from armscye to waist yoke
            '-------------------------------------------------------------------------
            AddLineBP(cbP1, FYokePt)
            ' The skirt's side point becomes the (possibly gathered) yoke point, and the side seam
            ' length is now measured armhole-to-yoke.
            FSideWaist.X = FYokePt.X
            FSideWaist.Y = FYokePt.Y

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            '-------------------------------------------------------------------------
            'draw the rest of the skirt
            '-------------------------------------------------------------------------
            DrawSheathFrontSkirt(FSideWaist, FHip)

            ' Add identifying text
            dpP0.X = -4
            ' The label sits 1 unit below the yoke seam.
            dpP0.Y = cbP1.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Garment type 5 gets no seam allowances here, even when SeamAll is positive.
            If (giGarmentType <> 5) And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    '	Name: ToddlerChestYokeBack
    '	Purpose: This routine will draw a back chest yoke
    '
    '	Arguments: None
    '	Returns: None
    '*************************************************************************
    Friend Sub ToddlerChestYokeBack()

        ' No Try block here, unlike the matching front.
        GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

        GetExtensions(FExtension, BExtension)

        ' Back counterpart of the front side seam length, used for placing the yoke point.
        LegLength = LINELENGTH(BArmDepth, BSideWaist)

        Dim BYokePt As Point2d
        ' Same yoke-point choice as the front, using the back side points.
        Select Case udtStyleText.UStyle
            Case "Drop Waist Dress"
                Locate(BSideWaist, BArmDepth, -udtSetting.HipDepth, BYokePt)
            Case Else
                Locate(BArmDepth, BSideWaist, LegLength / 2, BYokePt)
        End Select

        Dim cbP0, cbP1, cbP2 As Point2d
        cbP0.X = -gdBodyWidth
        cbP0.Y = YokeDepth
        cbP1.X = -gdBodyWidth
        cbP1.Y = BackFinLength - udtSetting.CbExtension
        cbP2.X = -gdBodyWidth
        ' The center back segment starts at the yoke point's height.
        cbP2.Y = BYokePt.Y

        '--------------------------------------------------------------------------------------
        ' call the source routine that will draw the back yoke.
        '-------------------------------------------------------------------------------------
        ChestYokeBack(BNeckPt, ShoulderPt, BYokePt, UArmMid, ArmscyeTop, BArmDepth)

        Select Case udtStyleText.LStyle
            Case "Gathered"
                ' Gathers push the yoke point away from center back.
                BYokePt.X = BYokePt.X + udtSetting.SkirtGathers
        End Select

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        DrawAlternateCenterBack(cbP2, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BYokePt.Y
        ' Horizontal yoke seam from center back to the side.
        AddLineBP(cbP2, BYokePt)

        ' The skirt and casing are drafted from the yoke point rather than the drafted side waist.
        BSideWaist.X = BYokePt.X
        BSideWaist.Y = BYokePt.Y

        DrawSheathBackSkirt(BSideWaist, BHip)

        ' A back waist casing is added only when the style asks for one.
        If (udtStyle.Casing = True) Then DrawBackWaistCasing(BChest)


        '------------------------------------------------
        ' add a bit of text as well
        '-----------------------------------------------
        dpP0.X = -(gdBodyWidth - 2)
        ' The label sits 4 below the yoke seam.
        dpP0.Y = cbP2.Y - 4

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Add seams if requested
        If (giGarmentType <> 5) And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' Same separation rule as the armscye yoke back. Other sweep values leave dpP0 as the
        ' label position.
        Select Case udtStyle.HemlineSweep
            Case 1
                dpP0.X = -FHip
                dpP0.Y = 0
            Case 2
                dpP0.X = -(udtSetting.HemFlare * 5)
                dpP0.Y = 0
        End Select

        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    '	Name: ToddlerDressFront
    '	Purpose: This Sub draws a front skirt of a Dress
    '
    '	Arguments: none
    '	Returns: none
    '********************************************************************
    Friend Sub ToddlerDressFront()

        Try
            ' Layer 100 is made active before anything is drawn.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' For dresses the fin lengths are the waist level, so FrontFinLength becomes the waist
            ' Y below.
            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetChest(FChest, BChest)

            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            ' The side waist sits straight below the armhole bottom, giving a vertical side seam.
            FSideWaist.X = -FChest
            FSideWaist.Y = FrontFinLength

            ' The hem allowance equals the general seam allowance for this piece.
            HemAllowance = udtSetting.SeamAll

            ' The neckline is drawn first, before gdpFNeckPt and gdpFShldPt are read.
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If (udtSetting.ShoulderLength > 0) Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop

            ' ArmscyeBottom is a copy of ArmscyeTop, passed as its own argument to
            ' DrawFrontArmhole.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            ' ShoulderRight and ShoulderLeft are passed here as outputs.
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeBottom)

            AddLineBP(FArmDepth, FSideWaist)

            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, FSideWaist)
            ' The waist runs from center front to the side waist at the same Y, so its length
            ' equals FChest. For example, FChest 6 gives 6.
            gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
            ' Only the X of the global side waist is updated.
            gdpFSideWaist.X = FSideWaist.X
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Add identifying text
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If (udtSetting.SeamAll > 0) Then AddSeams(100, colUFront, True)
            ' A front belt is added for ULength 2 or a belted front.
            If (udtStyle.ULength = 2) Or (udtStyle.BeltedFront = True) Then BeltFront()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    '	Name: ToddlerDressBack
    '	Purpose: This Sub draws a back skirt of a Dress
    '	Arguments: none
    '	Returns: none
    '********************************************************************
    Friend Sub ToddlerDressBack()
        ' Set the layers
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Only the chest split is needed, since the side seam runs straight down.
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)

        Depth = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        ' The side waist is placed directly below the back armhole bottom at the back waist level.
        BSideWaist.X = -(gdBodyWidth - BChest)
        BSideWaist.Y = BackFinLength
        ' Set the amount of the seam allowance at the hemline
        HemAllowance = udtSetting.SeamAll

        ' Call the Drawback neckline routine
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        ' Layer 104 and its colour are selected again so the lines below go to the back layer,
        ' whatever DrawNecklineBack left active.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Unlike the front, a positive ShoulderLength sets the shoulder height 0.5 below the back
        ' neck point rather than raising the drafted point.
        If (udtSetting.ShoulderLength > 0) Then ShoulderPt.Y = gdpBNeckPt.Y - 0.5
        ' The back shoulder takes the front's stored shoulder length.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        ' Drawn here with a plain line, where the front uses DrawFrontShoulderLine.
        AddLineBP(BNeckPt, ShoulderPt)

        ' Mark location for armscye
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ' Back chest level formula, with Armdrop taken off a second time as in the yoke backs.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop)

        ' Define the points to draw the add the sideseam line
        AddLineBP(BArmDepth, BSideWaist)
        ' Only the X of the global back side waist is updated.
        gdpBSideWaist.X = BSideWaist.X
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, BSideWaist)
        ' From center back to the side waist, so the length equals BChest.
        gdBWaistLength = LINELENGTH(dpP0, BSideWaist)

        ' Add identifying text
        dpP0.X = -(gdBodyWidth - 3)
        ' The label sits 3 in from center back at armhole-bottom height.
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Add seams if requested
        If (udtSetting.SeamAll > 0) Then AddSeams(104, colUBack, True)
        ' A back belt is added for ULength 2 or a belted back.
        If (udtStyle.ULength = 2) Or (udtStyle.BeltedBack = True) Then BeltBack()

        ' Separate the pieces for marking
        dpP0.X = -FChest
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

    End Sub

    '	Name: ToddlerBlouseFront
    '	Purpose: This Sub draws a Bodice Front
    Friend Sub ToddlerBlouseFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The side lengths are requested too, though this piece has no side panels.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            ' Draw a front neckline and save the top pt
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If (udtSetting.ShoulderLength > 0) Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' ShoulderPt is passed for both output points, so whatever DrawFrontShoulderLine
            ' returns there replaces ShoulderPt.
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)

            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ' Unlike the yoke and dress routines, Armdrop is not subtracted again. With the
            ' earlier example numbers the notch sits at 6.3 instead of 5.8.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' ArmscyeTop is passed as both the notch and the bottom point of the armhole.
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)

            ' With WaistFit 3 and HemlineSweep 2, no bodice side seam is drawn. The skirt then
            ' starts at the armhole bottom, and the recorded side seam length is zero.
            If (udtStyle.WaistFit = 3) And (udtStyle.HemlineSweep = 2) Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                AddLineBP(FArmDepth, FSideWaist)
            End If

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Skip this step if we are making a jumpsuit
            If udtStyleText.UStyle <> "Jumpsuit" Then
                DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            If (udtSetting.SeamAll > 0) Then AddSeams(100, colUFront, True)

            ' Add identifying text
            dpP0.X = -2
            ' The label is placed at half the center front length.
            dpP0.Y = udtMeas.Cf / 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    '	Name: ToddlerBlouseBack
    '	Purpose: This Sub draws a Bodice Back

    Friend Sub ToddlerBlouseBack()
        ' Set the layers
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Same inputs as the blouse front, with the back side-waist point.
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        ' draw the back neckline
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' As in the dress back, a positive ShoulderLength sets the shoulder 0.5 below the back
        ' neck point.
        If (udtSetting.ShoulderLength > 0) Then ShoulderPt.Y = gdpBNeckPt.Y - 0.5
        ' The front's stored shoulder length keeps both shoulders equal.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ' No second Armdrop subtraction, matching the blouse front.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop)

        ' Same WaistFit 3 / HemlineSweep 2 rule as the front: the back skirt starts at the armhole
        ' bottom.
        If (udtStyle.WaistFit = 3) And (udtStyle.HemlineSweep = 2) Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            AddLineBP(BArmDepth, BSideWaist)
        End If

        ' Skip this step if we are making a jumpsuit
        If udtStyleText.UStyle <> "Jumpsuit" Then
            DrawSheathBackSkirt(BSideWaist, BHip)
        End If

        If (udtSetting.SeamAll > 0) Then AddSeams(104, colUBack, True)

        ' Add a bit of text as well
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Sweep 2 uses four times HemFlare here, where the yoke backs use five. Other values leave
        ' dpP0 at the label position.
        Select Case udtStyle.HemlineSweep
            Case 1
                dpP0.X = -FHip
                dpP0.Y = 0
            Case 2
                dpP0.X = -udtSetting.HemFlare * 4
                dpP0.Y = 0
        End Select
        ' Separate the pieces for marking
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Splits the front into a center front panel on layer 100 and a side front on layer 102. The
    ''' split is a seam that runs from a point on the shoulder, curves into the upper dart point,
    ''' and drops to the waist.
    ''' </summary>
    Friend Sub ToddlerBlouseShoulderPrincessFront()

        Try


            ' Set the layers
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' Waist dart width from front waist and hip, used to spread the two seam ends at the
            ' waist.
            FWDart = GetFrontDartWidth(FWaist, FHip)

            Depth = udtMeas.Cb * 0.44

            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            ' The seam ends straddle the dart point at waist height Y = 0. For example,
            ' FUDartPoint.X = -3 and FWDart = 1 give -2.5 for the right end and -3.5 for the left
            ' end.
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            ' Draw a front neckline and save the top pt
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If (udtSetting.ShoulderLength > 0) Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' The split point is half the shoulder length plus ShoulderDartPos from the neck. For
            ' example, a 3-unit shoulder with 0.25 gives 1.75.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Center front panel edge: neck to split point, a curve into the dart point through a
            ' point 0.25 above it, then down to the right (center-side) waist end.
            AddLineBP(NeckPt, ShoulderRight)
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            AddArcBP(ShoulderRight, dpP1, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            'Add the Identifying Text
            dpP0.X = -2
            ' The center front label is drawn while layer 100 is still active.
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' From here lines go to the side front layer. The same princess curve is drawn again
            ' so each panel carries its own copy.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(ShoulderRight, ShoulderPt)
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            AddArcBP(ShoulderRight, dpP1, FUDartPoint)
            ' The side front drops to the left waist end, leaving the dart width between the two
            ' panels.
            AddLineBP(FUDartPoint, WaistLeftDart)

            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ' No second Armdrop subtraction, as in the plain blouse.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)

            ' The grainline is placed 2 in from the side waist before that point may collapse onto
            ' the armhole bottom. It runs from 4 above FrontFinLength down to armhole-bottom
            ' height.
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = FrontFinLength + 4
            dpP1.X = FSideWaist.X + 2
            dpP1.Y = FArmDepth.Y
            DrawGrainline(dpP0, dpP1)

            ' Same WaistFit 3 / HemlineSweep 2 rule as the plain blouse front.
            If (udtStyle.WaistFit = 3) And (udtStyle.HemlineSweep = 2) Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                AddLineBP(FArmDepth, FSideWaist)
            End If

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Extra torso darts are added only when the style has any.
            If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()
            ' Garment type 5 gets no princess skirt and, below, no seam allowances.
            If giGarmentType <> 5 Then
                DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If

            ' Add seams if requested
            If (giGarmentType <> 5) And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If (giGarmentType <> 5) And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            ' Add identifying text
            dpP0.X = FUDartPoint.X - 2
            dpP0.Y = Depth
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            ' Separate the pieces for marking
            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of the front: center back on layer 104 and side back on layer 105, split by a
    ''' shoulder-to-waist seam through the back dart point.
    ''' </summary>
    Friend Sub ToddlerBlouseShoulderPrincessBack()
        ' Set the layers
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        ' Back waist dart width from back waist and hip.
        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        ' Draw the back neckline and save the top point
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Here the left end lies nearer center back, so it closes the center back panel and the
        ' right end closes the side back.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Unlike the other backs, a positive ShoulderLength raises the drafted back shoulder by
        ' 0.25, matching the front rule.
        If (udtSetting.ShoulderLength > 0) Then ShoulderPt.Y = ShoulderPt.Y + 0.25
        ' The back shoulder uses the front's stored length.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' Same split rule as the front: half the shoulder plus ShoulderDartPos from the back neck.
        LegLength = LINELENGTH(BNeckPt, ShoulderPt)
        LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
        Locate(BNeckPt, ShoulderPt, LegLength, ShoulderRight)

        ' Center back panel edge: neck to split point, curve into the dart point, then down to the
        ' left waist end.
        AddLineBP(BNeckPt, ShoulderRight)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ShoulderRight, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistLeftDart)

        ' Side back layer: the same curve is drawn again, ending at the right waist end.
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(ShoulderRight, ShoulderPt)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ShoulderRight, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistRightDart)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop)

        ' The grainline is placed 2 toward center back from the side waist and runs from
        ' armhole-bottom height to 4 above BackFinLength.
        dpP0.X = BSideWaist.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BSideWaist.X - 2
        dpP1.Y = BackFinLength + 4
        DrawGrainline(dpP0, dpP1)

        ' Same WaistFit 3 / HemlineSweep 2 rule as the other blouses.
        If (udtStyle.WaistFit = 3) And (udtStyle.HemlineSweep = 2) Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            AddLineBP(BArmDepth, BSideWaist)
        End If

        ' Extra back torso darts are added only when the style has any.
        If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()

        If giGarmentType <> 5 Then
            DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' The side back label goes 2 units toward the side from the dart point.
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        ' Add seams if requested
        If (giGarmentType <> 5) And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If (giGarmentType <> 5) And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' The side back is separated first: -6 for sweep 1, or -4 × HemFlare for sweep 2. Any
        ' other value leaves the side back label position in dpP0.
        Select Case udtStyle.HemlineSweep
            Case 1
                dpP0.X = -6
                dpP0.Y = 0
            Case 2
                dpP0.X = -udtSetting.HemFlare * 4
                dpP0.Y = 0
        End Select

        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        ' The center back moves 3 further than the side back. For example, HemFlare 2 gives the
        ' side back -8 and the back -11.
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Empire princess dress front. It places empire darts and blousing at the side, splits the
    ''' front at the shoulder as in the blouse version, and finally dispatches to the chosen peplum
    ''' style.
    ''' </summary>
    Friend Sub ToddlerDressShoulderPrincessFront()

        Try

            ' Set the layers
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The dress waist lengths are used for the empire dart calculation and are replaced
            ' further down.
            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' dpP0 only receives the lower dart point as scratch; it is overwritten before use.
            GetFrontDartPoint(FUDartPoint, dpP0)

            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            ' The hem allowance equals the general seam allowance.
            HemAllowance = udtSetting.SeamAll

            ' Draw the garment side of the Empire Waistline
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            ' Add the empire blousing factor to the side of the front
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            ' The waist seam ends are read from the empire dart globals right after
            ' CalcEmpireFrontDarts.
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            ' Draw the closures
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' The neckline uses the empire fin length just fetched, not the dress waist length
            ' from above.
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If (udtSetting.ShoulderLength > 0) Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' The split point is half the shoulder length plus ShoulderDartPos from the neck.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'Create the notch or dart to at the shoulder.
            AddLineBP(NeckPt, ShoulderRight)
            ' The center front edge curves from the split point into the dart point through a
            ' point 0.25 above it.
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            AddArcBP(ShoulderRight, dpP1, FUDartPoint)

            ' add the lower portion of the front shoulder line.
            gActiveCAD.SetLayer(-1, 102)
            ' Side front layer. The shoulder remainder and a second copy of the curve belong to
            ' the side front panel.
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(ShoulderRight, ShoulderPt)
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            AddArcBP(ShoulderRight, dpP1, FUDartPoint)
            ' Upper armhole guide point, 0.125 toward center front and 0.75 below the shoulder.
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ' No second Armdrop subtraction, as in the blouse routines.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)

            ' The length is taken from the blousing-lowered side point, so the blousing amount is
            ' included.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            AddLineBP(FArmDepth, FSideWaist)

            ' add a grainline.
            dpP0.X = FArmDepth.X + 3
            ' The grainline runs 3 in from the armhole bottom down to 0.5 above FrontFinLength.
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 0.5
            DrawGrainline(dpP0, dpP1)

            ' Call the source routine and draw the waistline for the garment.
            EmpirePrincessFrontWaistline()
            ' Add identifying text
            dpP0.X = ShoulderRight.X + 2
            ' Both labels sit 1 below armhole-bottom height: the front beside the shoulder split,
            ' the side front 4 in from the armhole bottom.
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            ' Add seams if requested
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' Seam allowances for both panels only when SeamAll is positive. No garment-type
            ' exception here.
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            ' Separate the pieces for marking
            dpP0.X = -3
            ' Only the side front panel moves, 3 units left.
            dpP0.Y = 0
            SeparatePieces(102, dpP0)

            ' Peplum pieces are drawn after the bodice panels are separated. Tail Coat draws
            ' nothing on the front, and an unlisted peplum style draws nothing.
            Select Case udtStyleText.UStyle
                Case "Tail Coat"

                Case "Peplum"
                    ' Split shares the straight front peplum. Gathered, Flounce, Pleated,
                    ' Handkerchief and Waistband call routines without the side point.
                    Select Case udtStyleText.PeplumStyle
                        Case "Straight"
                            Call StraightPeplumFront(FSideWaist, FHip)
                        Case "Gathered"
                            Call GatheredPeplum()
                        Case "Flounce"
                            Call CircularPeplum()
                        Case "Graduated"
                            Call GraduatedPeplumFront(FSideWaist, FHip)
                        Case "Split"
                            Call StraightPeplumFront(FSideWaist, FHip)
                        Case "Pleated"
                            Call PeplumKnifePleatedSkirt()
                        Case "Petal"
                            Call PetalPeplumFront(FSideWaist, FHip)
                        Case "Handkerchief"
                            Call HandkerchiefSkirt()
                        Case "Waistband"
                            Call PeplumWaistband()
                        Case "Scarf Hem"
                            Call ScarfPeplumFront(FSideWaist)
                    End Select

            End Select

        Catch ex As Exception
            ' As in the other fronts, failures are reported by method name.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the empire princess dress. It has no Try block and only a subset of
    ''' peplum styles.
    ''' </summary>
    Friend Sub ToddlerDressShoulderPrincessBack()

        ' Set the layers
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' These dress waist lengths stay in use here, because the back does not call
        ' GetEmpireFinLength.
        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The upper back dart point anchors both the empire darts and the princess curve.
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        ' Draw the back neckline and save the top point
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        ' Layer 104 is selected again after the neckline routine.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Draw the side of the garment half of the empire waistline.
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        ' add the blousing to the side of the back.
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Only a positive ShoulderLength raises the back shoulder here, as on the front.
        If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = ShoulderPt.Y + 0.25
        ' The back shoulder uses the front's stored shoulder length.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75

        ' The split point is half the back shoulder plus ShoulderDartPos from the back neck.
        LegLength = LINELENGTH(BNeckPt, ShoulderPt)
        LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
        Locate(BNeckPt, ShoulderPt, LegLength, ShoulderRight)

        ' Create the armhole notch or dart.
        AddLineBP(BNeckPt, ShoulderRight)
        ' The center back edge curves from the split point into the back dart point through a
        ' point 0.25 above it.
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ShoulderRight, dpP1, BUDartPoint)

        ' Side back layer. It gets the shoulder remainder and its own copy of the curve.
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Add the lower portion of the back shoulder line
        AddLineBP(ShoulderRight, ShoulderPt)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ShoulderRight, dpP1, BUDartPoint)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ' No second Armdrop subtraction, as in the front.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop)

        ' Only the X of the global back side waist is set, from the blousing-lowered side point.
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.X = BSideWaist.X

        ' The side seam runs to the side point lowered by the blousing amount.
        AddLineBP(BArmDepth, BSideWaist)


        ' Add a grainline.
        dpP0.X = BArmDepth.X - 2
        ' The grainline runs 2 toward center back from the armhole bottom, down to 0.5 above
        ' BackFinLength.
        dpP0.Y = BArmDepth.Y
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 0.5
        DrawGrainline(dpP0, dpP1)

        ' Draw the back of the the waistline yoke and garment.
        EmpirePrincessBackWaistline()

        'Add the Identifying Text
        dpP0.X = -(gdBodyWidth - 1)
        ' The back label goes 1 in from center back at height Depth. The side back label goes 2
        ' toward the side and 1 above the dart point.
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        ' Add seams if requested
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        ' Seam allowances for both back panels only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' Separate the pieces for marking
        dpP0.X = -(FHip + 3)
        dpP0.Y = 0
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 5
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X


        ' Tail Coat adds a back peplum here, though the front adds none. Petal and Split reuse the
        ' straight back peplum, and unlisted styles draw nothing.
        Select Case udtStyleText.UStyle
            Case "Tail Coat"
                TailCoatPeplum()

            Case "Peplum"
                Select Case udtStyleText.PeplumStyle
                    Case "Straight"
                        StraightPeplumBack(BSideWaist, BHip)
                    Case "Graduated"
                        GraduatedPeplumBack(BSideWaist, BHip)
                    Case "Split"
                        Call StraightPeplumBack(BSideWaist, BHip)
                    Case "Petal"
                        Call StraightPeplumBack(BSideWaist, BHip)
                    Case "Scarf Hem"
                        Call ScarfPeplumBack(BSideWaist)
                End Select

        End Select
    End Sub

End Module
