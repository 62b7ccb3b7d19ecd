''' <summary>
''' Builds sloper outlines for shirt, leotard, sleeve and pants patterns. It computes points from
''' udtMeas, udtShell, udtSetting and udtDefault and adds lines and arcs to gActiveCAD on the sloper
''' layers. Every routine shares the module-level fields below, so each depends on values left there
''' by earlier calls: SloperShirtFront, SloperLeotardFront and PantsSloperFront each end by calling
''' their back counterpart, which reuses front results such as dSloperFShlth and dPantSsLength.
''' Bodice routines also publish armhole lengths in globals that SleeveSloper reads, so a bodice
''' must be drafted before the sleeve. Pants geometry flows from GetPantSloperDimensions, which gets
''' dart widths from CalcSloperPantDartUptake and corrects them against ShellCalcFrontWaistLength
''' and ShellCalcBackWaistLength before the dart routines draw the waistline.
''' </summary>
Module modSloperStyles

    Private bReturnVal As Boolean
    ''' <summary>
    ''' Angle in radians from INCHtoRAD, set only when udtShell.BellyAdj is positive and used to
    ''' swing the front arm-depth point about ArmscyeTop.
    ''' </summary>
    Private dShellBellyAdjAngle As Double
    ''' <summary>
    ''' Y of the knee line; each pants routine recomputes it from its own side-waist Y,
    ''' udtShell.KneeDepth and udtShell.SsDrop.
    ''' </summary>
    Private dKneeLine As Double
    ''' <summary>
    ''' Front side-seam length from the side-hip level to the hem; PantsSloperFront stores it so
    ''' PantsSloperBack can lay the same length off on the back side seam, which only holds when the
    ''' front runs first.
    ''' </summary>
    Private dPantSsLength As Double
    ''' <summary>
    ''' The point and length fields below are shared scratch state: GetPantSloperDimensions fills
    ''' many of them by reference, and the drawing routines overwrite dpP0, dpP1, dpP2, LegLength
    ''' and Distance freely between steps.
    ''' </summary>
    Private FMidSideHip As Point2d, BMidSideHip As Point2d, WaistLen1 As Double, WaistLen2 As Double, WaistLen3 As Double
    Private WaistLen4 As Double, SloperBShoulderDtPt As Point2d, SloperLeftDt As Point2d, SloperRightDt As Point2d, dSloperShlth As Double
    Private FMidCrotch As Point2d, BMidCrotch As Point2d, FMidHip As Point2d, BMidHip As Point2d, FSideHip As Point2d, BSideHip As Point2d
    Private CfWaistPt As Point2d, BSideWaist As Point2d, SloperFNeckPt As Point2d, SloperBNeckPt As Point2d, dSloperFShlth As Double
    Private CbAtNeck As Double, lReturnVal As Long, CbDartPt As Point2d, RDartLen As Double, LDartLen As Double, MidDart2 As Point2d
    Private MidDart3 As Point2d, FWaistLen As Double, BWaistLen As Double, CenterWaist As Point2d, SideLength As Double
    Private BCrotchPt As Point2d, FCrotchPt As Point2d, Ss As Point2d, Inseam As Point2d, Distance As Double, NtData As Int64, LastEntity As Long
    Private dpTNotch As Point2d, dpBNotch As Point2d, dAngle As Double, MidShlth As Point2d, NewBShldArm As Point2d, ArmscyeTop As Point2d
    Private UArmMid As Point2d, LArmMid As Point2d, BArmDepth As Point2d, CfAtNeck As Double, SloperFShoulderPt As Point2d
    Private SloperBShoulderPt As Point2d, CbWaistPt As Point2d, FHip As Double, BHip As Double, BChest As Double, FWaist As Double
    Private BWaist As Double, SDart As Double, Sideseam As Double, CFront As Double, CBack As Double, Crotch As Double, FGrain As Double
    Private BGrain As Double, FHem As Double, BHem As Double, FCrotchExt As Double, BCrotchExt As Double
    Private RDart1 As Point2d, LDart1 As Point2d, DartPt1 As Point2d, RDart2 As Point2d, LDart2 As Point2d, DartPt2 As Point2d
    Private RDart3 As Point2d, LDart3 As Point2d, DartPt3 As Point2d, FDart As Double, BDart As Double, FSideWaist As Point2d
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, Neck As Double, Cf As Double, Depth As Double, FChest As Double
    Private Cb As Double, Fb As Double, BShHt As Double, Bsw As Double, FinLength As Double, P0 As Point2d, P1 As Point2d, P2 As Point2d
    Private Ff As Double, FSw As Double, FShHt As Double, FShRise As Double, RiseA As Double, RiseB As Double, FArmDepth As Point2d
    Private LegLength As Double

    ''' <summary>
    ''' Drafts the front bodice on the Sloper layer, then chains to SloperShirtBack so the back uses
    ''' the freshly computed neck, shoulder and arm-depth values; an exception in either half is
    ''' reported once through GeneralError under this method's name.
    ''' </summary>
    Friend Sub SloperShirtFront()

        Try
            gActiveCAD.SetLayer(-1, PatternLayers.Sloper)
            gActiveCAD.SetColor(-1, colSloper)

            ' CalcSloperNeckline sets the neck and shoulder construction values (and the Cb field
            ' through ByRef); CalcSloperNeckShoulderPoints turns them into SloperFNeckPt,
            ' SloperBNeckPt and both shoulder points, so this order is required.
            CalcSloperNeckline(Cb)
            CalcSloperNeckShoulderPoints()

            ' Leotard bodies end at the waist (FinLength 0); other garments store the finished
            ' length as a negative Y because everything below the waist line y = 0 is drawn
            ' downward.
            If giGarmentType = GarmentTypes.Leotard Then
                FinLength = 0

            Else
                FinLength = -udtShell.FinLength

            End If

            ' Worked example: udtMeas.Cf 15 and udtMeas.Cb 16.5 give 15 - 5.5 - 1 = 8.5, and the
            ' arm-depth point then sits udtShell.ArmDrop below that.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
            ' Quarter-circumference widths include ease; ChestCir 36 with ChestEase 4 gives FChest
            ' 10, so FArmDepth lands at x = -10.
            FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4
            FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
            FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtShell.ArmDrop
            CfAtNeck = udtMeas.Cf - udtShell.FNeckDepth

            ' A positive ShoulderLength first lifts the shoulder 0.25; the point is then moved
            ' along its line from SloperFNeckPt by the negated length, so the sign of
            ' ShoulderLength decides the direction of the move. Zero leaves the point unchanged.
            If udtShell.ShoulderLength <> 0 Then
                If udtShell.ShoulderLength > 0 Then SloperFShoulderPt.Y = SloperFShoulderPt.Y + 0.25
                Locate(SloperFShoulderPt, SloperFNeckPt, -(udtShell.ShoulderLength), SloperFShoulderPt)
            End If

            ' Measured after the adjustment because SloperBackShoulderDarts compares the back
            ' shoulder with dSloperFShlth to size the back dart.
            dSloperFShlth = LINELENGTH(SloperFNeckPt, SloperFShoulderPt)

            ' dpP0, dpP1 and dpP2 are reused scratch points; each step sets the coordinates it
            ' needs before drawing.
            dpP0.X = 0
            dpP0.Y = FArmDepth.Y
            AddLineBP(dpP0, FArmDepth)

            ' The front edge at x = 0 runs from the hem at FinLength up to CfAtNeck, which is
            ' FNeckDepth below udtMeas.Cf.
            dpP0.X = 0
            dpP0.Y = FinLength
            dpP1.X = 0
            dpP1.Y = CfAtNeck
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = CfAtNeck
            dpP1.X = -0.25
            dpP1.Y = CfAtNeck
            ' The neck curve starts on x = 0 with a guide 0.25 to its left, so it leaves that edge
            ' nearly square before curving up to SloperFNeckPt.
            AddArcBP(dpP0, dpP1, SloperFNeckPt)

            AddLineBP(SloperFNeckPt, SloperFShoulderPt)

            ' UArmMid is a guide point just outside and 0.75 below the shoulder that bends the
            ' upper armhole arc.
            UArmMid.X = SloperFShoulderPt.X + 0.125
            UArmMid.Y = SloperFShoulderPt.Y - 0.75

            ' ArmscyeTop sits halfway down between shoulder and arm depth, shifted by FChestLevel
            ' and moved in by FChestWidth; a shoulder at Y 16 and arm depth at Y 8 put it at Y 12
            ' before the level shift.
            ArmscyeTop.X = (SloperFShoulderPt.X + 0.25) - udtShell.FChestWidth
            ArmscyeTop.Y = SloperFShoulderPt.Y - ((SloperFShoulderPt.Y - FArmDepth.Y) / 2) + udtShell.FChestLevel

            ' This call may rotate FArmDepth (passed ByRef) when a belly adjustment is set, so it
            ' must run before any line or arc that ends at FArmDepth.
            Call GetSloperFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)

            AddArcBP(SloperFShoulderPt, UArmMid, ArmscyeTop)
            ' Both armhole arc lengths are published in globals; SleeveSloper later sizes the cap
            ' from their sum, so they must be current before the sleeve is drafted.
            gdSloperFArmTop = LENGTHOFARC(SloperFShoulderPt, UArmMid, ArmscyeTop)

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdSloperFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)

            gdSloperFArmLength = gdSloperFArmTop + gdSloperFArmBot

            dpP0.X = 0
            dpP0.Y = FArmDepth.Y
            AddLineBP(dpP0, FArmDepth)

            dpP0.X = 0
            dpP0.Y = 0
            ' Waist line from x = 0 to the side waist at -FWaist, then the side seam from the arm
            ' depth down to it.
            dpP1.X = -FWaist
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)
            AddLineBP(FArmDepth, dpP1)

            ' Only non-leotard bodies continue below the waist: a hem line at FinLength and a hip
            ' arc from the side waist through a guide 0.25 above the hem at -FHip, so the side
            ' meets the hem vertically.
            If Not (giGarmentType = GarmentTypes.Leotard) Then
                dpP0.X = 0
                dpP0.Y = FinLength
                dpP1.X = -FHip
                dpP1.Y = FinLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = -FWaist
                dpP0.Y = 0
                dpP1.X = -FHip
                dpP1.Y = FinLength + 0.25
                dpP2.X = -FHip
                dpP2.Y = FinLength
                AddArcBP(dpP0, dpP1, dpP2)

            End If

            ' The back is drafted inside this Try, so its errors are reported under this method.
            SloperShirtBack()
        Catch ex As Exception
            Dim methodname As String
            methodname = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(methodname, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the back bodice on layer Sloper2, measured in from x = -gdSloperBodyWidth, using the
    ''' neck and shoulder points and dSloperFShlth left by SloperShirtFront. It has no error handler
    ''' of its own and relies on its caller's.
    ''' </summary>
    Friend Sub SloperShirtBack()

        gActiveCAD.SetLayer(-1, PatternLayers.Sloper2)
        gActiveCAD.SetColor(-1, colSloper)

        If giGarmentType = GarmentTypes.Leotard Then
            FinLength = 0

        Else
            FinLength = -udtShell.FinLength

        End If

        ' A local BChest is declared here, so the module-level BChest field is not updated by this
        ' routine.
        Dim BChest As Double = (udtMeas.ChestCir + udtShell.ChestEase) / 4

        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4

        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4

        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

        ' Back widths are measured inward from -gdBodyWidth, so the back arm depth sits at x =
        ' -(gdBodyWidth - BChest).
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtShell.ArmDrop

        ' Mirrors the front's 0.25 shoulder lift for a positive ShoulderLength; the back shoulder
        ' is not relengthened here, and its dart absorbs the difference from the front.
        If (udtShell.ShoulderLength > 0) Then SloperBShoulderPt.Y = SloperBShoulderPt.Y + 0.25

        CbAtNeck = udtMeas.Cb - udtShell.BNeckDepth

        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = FinLength
        dpP1.X = -gdSloperBodyWidth
        dpP1.Y = CbAtNeck
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = CbAtNeck
        dpP1.X = -(gdSloperBodyWidth - 0.5)
        dpP1.Y = CbAtNeck
        AddArcBP(dpP0, dpP1, SloperBNeckPt)

        ' Builds the back shoulder dart from SloperBNeckPt, SloperBShoulderPt and dSloperFShlth;
        ' the argument 0 aims the dart tip toward the waist line y = 0.
        Call SloperBackShoulderDarts(0.0#)

        ' The shoulder is drawn as neck to left leg, left leg to tip, right leg to shoulder and
        ' right leg to tip, which leaves the dart opening between the legs.
        AddLineBP(SloperBNeckPt, SloperLeftDt)
        AddLineBP(SloperLeftDt, SloperBShoulderDtPt)
        AddLineBP(SloperRightDt, SloperBShoulderPt)
        AddLineBP(SloperRightDt, SloperBShoulderDtPt)

        UArmMid.X = SloperBShoulderPt.X - 0.125
        UArmMid.Y = SloperBShoulderPt.Y - 0.75

        ' Mirrors the front ArmscyeTop rule, using BChestWidth and BChestLevel and adding the
        ' width because the back is mirrored.
        ArmscyeTop.X = (UArmMid.X - 0.25) + udtShell.BChestWidth
        ArmscyeTop.Y = SloperBShoulderPt.Y - ((SloperBShoulderPt.Y - BArmDepth.Y) / 2) + udtShell.BChestLevel

        Call GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)

        AddArcBP(SloperBShoulderPt, UArmMid, ArmscyeTop)
        gdSloperBArmTop = LENGTHOFARC(SloperBShoulderPt, UArmMid, ArmscyeTop)

        ' The lower back armhole arc bends through a point 0.25 below ArmscyeTop.
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25

        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdSloperBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

        gdSloperBArmLength = gdSloperBArmTop + gdSloperBArmBot

        dpP1.X = -gdSloperBodyWidth
        dpP1.Y = BArmDepth.Y
        ' Back chest line runs from the arm depth across to the back edge at -gdSloperBodyWidth.
        AddLineBP(BArmDepth, dpP1)

        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = 0
        dpP1.X = -(gdSloperBodyWidth - BWaist)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        AddLineBP(BArmDepth, dpP1)

        ' Hem and hip curve mirror the front: the hip arc passes through a guide at -(gdBodyWidth
        ' - BHip), 0.25 above the hem.
        If Not (giGarmentType = GarmentTypes.Leotard) Then

            dpP0.X = -gdBodyWidth
            dpP0.Y = FinLength
            dpP1.X = -(gdBodyWidth - BHip)
            dpP1.Y = FinLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - BWaist)
            dpP0.Y = 0
            dpP1.X = -(gdBodyWidth - BHip)
            dpP1.Y = FinLength + 0.25
            dpP2.X = -(gdBodyWidth - BHip)
            dpP2.Y = FinLength

            AddArcBP(dpP0, dpP1, dpP2)

        End If

        ' The drawn back is shifted by gdSloperXOffset through SeparatePieces so that it sits
        ' apart from the front.
        dpP0.X = gdSloperXOffset
        dpP0.Y = 0
        SeparatePieces(196, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts a one-piece sleeve whose cap is sized from the bodice armholes. A quarter of the two
    ''' armhole lengths added together becomes the cap height, and each armhole length acts as a
    ''' hypotenuse from the cap top to an underarm corner, so Pythagoras gives the two half-widths.
    ''' The cap is sketched around x = 0, the underarms are joined to a hem of width
    ''' udtShell.SleeveHem, and the piece is moved so the cap top lands at gdSleeveSloperYOffset.
    ''' </summary>
    Friend Sub SleeveSloper()

        Dim B0 As Point2d, B1 As Point2d, B2 As Point2d, B3 As Point2d, B4 As Point2d, B5 As Point2d, B6 As Point2d, B7 As Point2d
        Dim B8 As Point2d, B9 As Point2d, B10 As Point2d, B11 As Point2d, B12 As Point2d, B18 As Point2d, B19 As Point2d
        Dim dBicep As Double, dFArmTop As Double, dBArmTop As Double, dBArmWidth As Double, dBicepAdj As Double, dFRightAngle As Double
        Dim dFArmLength As Double, SlvLength As Double, dSleeveHt As Double, dBRightAngle As Double
        Dim dHemAtBody As Double, dFEase As Double, dBEase As Double, SleeveHem As Double, B1HY As Double
        Dim BArmRatio As Double

        Try

            gActiveCAD.SetLayer(-1, PatternLayers.Sloper)
            gActiveCAD.SetColor(-1, colSloper)

            ' A zero sleeve length or hem falls back to the udtDefault value, and the fallback is
            ' written into udtShell, so later readers see it too.
            If udtShell.SleeveLength = 0 Then udtShell.SleeveLength = udtDefault.SleeveWristLen
            If udtShell.SleeveHem = 0 Then udtShell.SleeveHem = udtDefault.SleeveWristHem

            dBArmTop = gdSloperBArmLength
            dFArmTop = gdSloperFArmLength

            BArmRatio = 0.5
            ' Worked example: back 9 and front 8 give (17 / 2) * 0.5 = 4.25 as the cap height.
            dFArmLength = (dBArmTop + dFArmTop) / 2 * BArmRatio

            SlvLength = dFArmLength + udtShell.SleeveLength
            ' With those numbers dSleeveHt = √(81 - 18.06) ≈ 7.93 and dBArmWidth = √(64 - 18.06) ≈
            ' 6.78, so dBicep ≈ 14.71; an armhole length below the cap height makes Math.Sqrt
            ' return NaN.
            dSleeveHt = Math.Sqrt((dBArmTop ^ 2) - (dFArmLength ^ 2))
            dBArmWidth = Math.Sqrt((dFArmTop ^ 2) - (dFArmLength ^ 2))
            dBicep = dSleeveHt + dBArmWidth

            If dBicep > udtMeas.Bicep Then
                dBicepAdj = udtMeas.Bicep - 0.125
            Else
                dBicepAdj = (dBicep - 0.25)
            End If

            dFRightAngle = (dBicepAdj / 2)

            dBRightAngle = dBicepAdj / 2

            ' The underarm height B1HY equals the sleeve length because the hem is built at y = 0
            ' and the cap rises above it.
            B1HY = udtShell.SleeveLength

            dBEase = -(dSleeveHt - (dBicep / 2))
            dFEase = B1HY / 2 + 1

            SleeveHem = udtShell.SleeveHem / 2

            ' The X simplifies to -7/8 of dSleeveHt, and B4 is dSleeveHt/8 along the line toward
            ' the cap point (-dBicep/8, SlvLength); with a height of 8 the line starts at x = -7
            ' and B4 is 1 unit along it.
            dpP0.X = -(dSleeveHt - (dSleeveHt / 2 - (dSleeveHt / 4) - (dSleeveHt / 8)))
            dpP0.Y = B1HY
            dpP1.X = -(dBicep / 8)
            dpP1.Y = SlvLength
            Distance = (dSleeveHt / 2) - (dSleeveHt / 4) - (dSleeveHt / 8)

            Locate(dpP0, dpP1, Distance, B4)
            B0.X = -(dSleeveHt - (dSleeveHt / 2))
            B0.Y = B1HY
            B1.X = -(dBicepAdj / 4)
            B1.Y = dFEase
            B2.X = -(dBicep / 8)
            B2.Y = SlvLength
            B3.X = -(dSleeveHt - (dSleeveHt / 8))
            B3.Y = B1HY

            FindInt(B0, B1, B2, B3, B5)
            Locate(B5, B0, -0.25, B5)

            ' B6 is dBicep/8 down from the left cap point toward (-7/8 of dSleeveHt, B1HY) and is
            ' where the top cap arc ends.
            dpP0.X = -(dBicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(dSleeveHt - (dSleeveHt / 8))
            dpP1.Y = B1HY
            Distance = dBicep / 8

            Locate(dpP0, dpP1, Distance, B6)

            ' B7 and B8 mirror B4 and B6 on the positive side, starting from 3/4 of dBArmWidth
            ' instead of 7/8 of dSleeveHt.
            dpP0.X = dBArmWidth / 2 + (dBArmWidth / 4)
            dpP0.Y = B1HY
            dpP1.X = dBicep / 8
            dpP1.Y = SlvLength
            Distance = dBArmWidth / 4

            Locate(dpP0, dpP1, Distance, B7)

            dpP0.X = dBicep / 8
            dpP0.Y = SlvLength
            dpP1.X = dBArmWidth / 2 + (dBArmWidth / 4)
            dpP1.Y = B1HY
            Distance = dBicep / 8

            Locate(dpP0, dpP1, Distance, B8)

            ' B9 and B10 are the underarm corners at height B1HY; the span from x = -dSleeveHt to
            ' x = dBArmWidth adds up to dBicep.
            B9.X = -(dSleeveHt)
            B9.Y = B1HY
            B11.X = -dBRightAngle
            B11.Y = dFEase
            B10.X = dBArmWidth
            B10.Y = B1HY
            B12.X = dFRightAngle
            B12.Y = dFEase

            dpP1.X = B9.X + 0.25
            dpP1.Y = B9.Y

            ' Cap outline from left to right: an arc from B9 to B4, a line to B6, two arcs leaving
            ' the cap top (0, SlvLength) to either side through 0.25 guides, a line from B8 to B7
            ' and an arc from B7 to B10; the 0.25 guides keep each arc nearly horizontal at its
            ' ends.
            AddArcBP(B9, dpP1, B4)
            AddLineBP(B4, B6)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength

            AddArcBP(dpP0, dpP1, B6)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength

            AddArcBP(dpP0, dpP1, B8)
            AddLineBP(B7, B8)

            dpP1.X = B10.X - 0.25
            dpP1.Y = B10.Y

            AddArcBP(B7, dpP1, B10)

            ' The hem centre sits at -(dSleeveHt - dBicep/2), the middle of the bicep span; with
            ' 7.93 and 14.71 that is about -0.58, and the hem runs SleeveHem/2 to either side.
            dHemAtBody = -(dSleeveHt - (dBicep / 2))
            B19.X = (dHemAtBody - SleeveHem)
            B19.Y = 0
            B18.X = (dHemAtBody + SleeveHem)
            B18.Y = 0

            ' Each underseam is cut to exactly udtShell.SleeveLength from its underarm corner
            ' toward its hem end; B18 then takes B19's Y so the hem stays level even when the
            ' seams lean differently.
            Call Locate(B9, B19, udtShell.SleeveLength, B19)
            Call Locate(B10, B18, udtShell.SleeveLength, B18)

            B18.Y = B19.Y

            AddLineBP(B9, B19)
            AddLineBP(B10, B18)
            AddLineBP(B19, B18)

            ' Moves everything on the Sloper layer so that the cap top (0, SlvLength) goes to (0,
            ' gdSleeveSloperYOffset).
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = gdSleeveSloperYOffset
            MoveSelectedPiece(PatternLayers.Sloper, dpP0, dpP1)

        Catch ex As Exception
            Dim methodname As String
            methodname = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(methodname, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the front pants sloper on Sloper3. It fetches the key points from
    ''' GetPantSloperDimensions, lets the dart routine for udtShell.NumFWaistDarts draw the
    ''' waistline for pants, derives the hem, knee and side-seam points, places the piece for its
    ''' style and then chains to PantsSloperBack inside the same error handler.
    ''' </summary>
    Friend Sub PantsSloperFront()

        Try
            gActiveCAD.SetLayer(-1, PatternLayers.Sloper3)
            gActiveCAD.SetColor(-1, colSloper)

            Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt,
            BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            ' Both hem points start on y = 0, so the intersection below puts them on a common
            ' horizontal line.
            Ss.Y = 0
            Inseam.Y = 0

            ' Only pants get front darts, and those routines rerun GetPantSloperDimensions and
            ' draw the waist segments themselves; a count other than 1, 2 or 3 draws none here.
            ' Other garments instead pull the side waist 0.75 in from the side hip.
            If giGarmentType = GarmentTypes.Pants Then

                If udtShell.NumFWaistDarts = 1 Then
                    Call DrawSloperOneFrontPantDart()

                ElseIf udtShell.NumFWaistDarts = 2 Then
                    Call DrawSloperTwoFrontPantDarts()

                ElseIf udtShell.NumFWaistDarts = 3 Then
                    Call DrawSloperThreeFrontPantDarts()

                End If
            Else
                FSideWaist.X = FSideHip.X + 0.75
            End If

            ' Inseam is placed PantsFinLength - FCrotchExt along the line from near the crotch
            ' extension toward the inseam end of the hem at y = 0.
            dpP0.X = FCrotchExt - 0.75
            dpP0.Y = FCrotchPt.Y - FCrotchExt
            dpP1.X = FSideHip.X + FGrain + (FHem / 2)
            dpP1.Y = 0
            Call Locate(dpP0, dpP1, udtShell.PantsFinLength - FCrotchExt, Inseam)

            P2.X = Inseam.X - 20
            P2.Y = Inseam.Y
            P0.X = FSideHip.X
            P0.Y = FSideWaist.Y - (udtShell.HipDepth + 1) + udtShell.SsDrop
            P1.X = FSideHip.X + FGrain - (FHem / 2)
            P1.Y = 0
            Call FindInt(Inseam, P2, P0, P1, Ss)

            ' Hem ends are then fixed around the grain line at FSideHip.X + FGrain, FHem/2 to each
            ' side, and hem and grain shift by PantHemMove; FGrain 6, FHem 8 and a move of 0.5 put
            ' the hem from FSideHip.X + 1.5 to FSideHip.X + 9.5.
            Inseam.X = FSideHip.X + FGrain + (FHem / 2) - udtShell.PantHemMove
            Ss.X = FSideHip.X + FGrain - (FHem / 2) - udtShell.PantHemMove
            FGrain = FGrain - udtShell.PantHemMove

            ' Stored before the back is drafted; PantsSloperBack lays off this length on its own
            ' side seam.
            dPantSsLength = LINELENGTH(P0, Ss)

            ' The knee is measured down from the side waist, and SsDrop is added back to offset
            ' the lowered side waist.
            dKneeLine = FSideWaist.Y - udtShell.KneeDepth + udtShell.SsDrop

            Call AddLineBP(CfWaistPt, FSideWaist)

            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            Call AddLineBP(dpP0, FSideHip)

            ' add side hip arc
            FMidSideHip.X = FSideHip.X
            ' The side-hip curve bends through a point 0.25 above FSideHip at the same X, so it
            ' meets the hip vertically.
            FMidSideHip.Y = FSideHip.Y + 0.25
            Call AddArcBP(FSideWaist, FMidSideHip, FSideHip)
            ' **************************

            dpP1.X = FSideHip.X
            ' A straight stretch of 1 + LowHipDepth continues below the hip before the leg tapers
            ' toward the knee.
            dpP1.Y = FSideHip.Y - (1 + udtShell.LowHipDepth)
            Call AddLineBP(FSideHip, dpP1)

            ' Front rise: an arc from FMidHip through FMidCrotch out to FCrotchPt, plus a straight
            ' line from CfWaistPt down to FMidHip.
            Call AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            Call AddLineBP(CfWaistPt, FMidHip)

            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y - (1 + udtShell.LowHipDepth)
            ' Knee points sit KneeWidth beyond each hem end and use FGrain after it was reduced by
            ' PantHemMove, so the knee moves with the hem.
            dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtShell.KneeWidth
            dpP1.Y = dKneeLine
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtShell.KneeWidth
            dpP0.Y = dKneeLine
            Call AddLineBP(dpP0, Ss)

            ' The inseam arc from FCrotchPt reaches the knee through a guide 0.25 above it, so it
            ' enters the knee vertically.
            dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtShell.KneeWidth
            dpP1.Y = dKneeLine + 0.25
            dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtShell.KneeWidth
            dpP2.Y = dKneeLine
            Call AddArcBP(FCrotchPt, dpP1, dpP2)

            dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtShell.KneeWidth
            dpP0.Y = dKneeLine
            Call AddLineBP(dpP0, Inseam)

            dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtShell.KneeWidth
            dpP0.Y = dKneeLine
            dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtShell.KneeWidth
            dpP1.Y = dKneeLine
            Call AddLineBP(dpP0, dpP1)

            Call AddLineBP(Inseam, Ss)

            ' Placement depends on garment and style: leotards shift by gdSloperYOffset, tights
            ' drop by SideLength less that offset, and sweat pants, work out and dojo pants use
            ' CFront - SideLength. Other pants styles stay where they were drawn.
            Select Case giGarmentType
                Case GarmentTypes.Leotard
                    dpP0.X = 0
                    dpP0.Y = gdSloperYOffset
                    Call SeparatePieces(197, dpP0)

                Case GarmentTypes.Pants

                    Select Case udtStyleText.LStyle
                        Case "Tights"

                            ' SideLength adds finished length, crotch depth and ease, plus two
                            ' waistband widths; for example 30 + 10 + 1 + 2 × 1.5 = 44.
                            SideLength = (udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase) + (udtSetting.WaistbandWidth * 2)
                            dpP0.X = 0
                            dpP0.Y = -(SideLength - gdSloperYOffset)
                            Call SeparatePieces(197, dpP0)

                        Case "Sweat Pants", "Work Out", "Dojo Pants"

                            SideLength = (udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase) + (udtSetting.WaistbandWidth * 2)
                            dpP0.X = 0
                            dpP0.Y = -(CFront - SideLength)
                            Call SeparatePieces(197, dpP0)

                    End Select

            End Select

            Call PantsSloperBack()

        Catch ex As Exception
            Dim methodname As String
            methodname = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(methodname, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the back pants sloper on Sloper4, mirrored about -gdBodyWidth. It must follow
    ''' PantsSloperFront because it reuses dPantSsLength for the side seam, and it has no error
    ''' handler of its own.
    ''' </summary>
    Friend Sub PantsSloperBack()

        gActiveCAD.SetLayer(-1, PatternLayers.Sloper4)
        gActiveCAD.SetColor(-1, colSloper)

        Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt,
        BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        Ss.Y = 0
        Inseam.Y = 0

        ' udtShell.WildCut selects the routines that rotate the back waist about BSideHip; a dart
        ' count outside 1 to 3 draws no waist line here. Non-pants garments pull the side waist
        ' 0.75 in from the side hip.
        If giGarmentType = GarmentTypes.Pants Then

            Select Case udtShell.NumBWaistDarts

                Case 1
                    If (udtShell.WildCut = True) Then
                        DrawSloperWildCutOneBackPantDart()
                    Else
                        DrawSloperOneBackPantDart()
                    End If

                Case 2

                    If (udtShell.WildCut = True) Then
                        DrawSloperWildCutTwoBackPantDarts()
                    Else
                        DrawSloperTwoBackPantDarts()
                    End If

                Case 3
                    If (udtShell.WildCut = True) Then
                        DrawSloperWildCutThreeBackPantDarts()
                    Else
                        Call DrawSloperThreeBackPantDarts()
                    End If

            End Select

        Else
            BSideWaist.X = BSideHip.X - 0.75

        End If

        ' Provisional hem ends mirror the front: the inseam lies on the other side of the grain,
        ' and PantHemMove is added rather than subtracted because the piece is mirrored.
        Inseam.X = BSideHip.X - BGrain - (BHem / 2) + udtShell.PantHemMove
        Ss.X = BSideHip.X - BGrain + (BHem / 2) + udtShell.PantHemMove
        BGrain = BGrain - udtShell.PantHemMove

        ' correction for hip depth used for hip curve
        If udtShell.HipDepth <= 4 Then
            ' This clamp writes into udtShell, so a HipDepth of 4 or less becomes 5 for every
            ' later reader; the side-hip points were already computed with the old value.
            udtShell.HipDepth = 5
        End If

        ' Guide point 0.25 above BSideHip for the side-hip arc.
        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        dpP0.X = BSideHip.X
        dpP0.Y = BSideWaist.Y - (udtShell.HipDepth + 1) + udtShell.SsDrop
        dpP1.X = BSideHip.X - BGrain + (BHem / 2)
        dpP1.Y = 0

        ' Ss is laid off the front's side-seam length from the side-hip level toward the
        ' provisional hem side end, so that both side seams are equal.
        Call Locate(dpP0, dpP1, dPantSsLength, Ss)

        P2.X = Ss.X + 20
        P2.Y = Ss.Y
        P0.X = -(gdBodyWidth + BCrotchExt)
        P0.Y = BCrotchPt.Y
        P1.X = BSideHip.X - BGrain - (BHem / 2)
        P1.Y = 0
        Call FindInt(Ss, P2, P0, P1, Inseam)

        Inseam.X = BSideHip.X - BGrain - (BHem / 2)
        Ss.X = BSideHip.X - BGrain + (BHem / 2)

        dKneeLine = BSideWaist.Y - udtShell.KneeDepth + udtShell.SsDrop

        ' correction for hip depth used for hip curve
        If udtShell.HipDepth <= 4 Then
            udtShell.HipDepth = 5
        End If

        AddLineBP(CbWaistPt, BSideWaist)

        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y
        AddLineBP(dpP0, BSideHip)

        ' The side waist to hip is straight when udtStyle.WildCut is set and curved otherwise; the
        ' dart choice above reads udtShell.WildCut instead.
        If udtStyle.WildCut = True Then
            AddLineBP(BSideWaist, BSideHip)
        Else

            AddArcBP(BSideWaist, BMidSideHip, BSideHip)

        End If

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtShell.LowHipDepth)
        AddLineBP(BSideHip, dpP1)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (1 + udtShell.LowHipDepth)
        dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtShell.KneeWidth
        dpP1.Y = dKneeLine
        AddLineBP(dpP0, dpP1)

        dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtShell.KneeWidth
        dpP0.Y = dKneeLine
        AddLineBP(dpP0, Ss)

        dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtShell.KneeWidth
        dpP0.Y = dKneeLine
        dpP1.X = BSideHip.X - BGrain - (BHem / 2) - udtShell.KneeWidth
        dpP1.Y = dKneeLine + 0.25

        ' The inseam curve runs from the knee's inseam end, through a guide 0.25 above it, to
        ' BCrotchPt.
        AddArcBP(dpP0, dpP1, BCrotchPt)

        dpP1.X = BSideHip.X - BGrain - (BHem / 2) - udtShell.KneeWidth
        dpP1.Y = dKneeLine
        AddLineBP(Inseam, dpP1)

        dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtShell.KneeWidth
        dpP0.Y = dKneeLine
        dpP1.X = BSideHip.X - BGrain - (BHem / 2) - udtShell.KneeWidth
        dpP1.Y = dKneeLine
        AddLineBP(dpP0, dpP1)

        AddLineBP(Ss, Inseam)

        ' Back rise: an arc from BMidHip through BMidCrotch to BCrotchPt, and a straight line up
        ' to CbWaistPt.
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)

        ' Back placement follows the front's cases with gdSloperXOffset added; Tap Shorts also get
        ' a Y offset here, and any other pants style gets only the X offset.
        Select Case giGarmentType
            Case GarmentTypes.Leotard
                dpP0.X = gdSloperXOffset
                dpP0.Y = gdSloperYOffset
                SeparatePieces(198, dpP0)

            Case GarmentTypes.Pants
                Select Case udtStyleText.LStyle
                    Case "Tights"
                        SideLength = (udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase) + (udtSetting.WaistbandWidth * 2)
                        dpP0.X = 0
                        dpP0.Y = -(SideLength - gdSloperYOffset)
                        SeparatePieces(198, dpP0)

                    Case "Sweat Pants", "Work Out", "Dojo Pants"
                        SideLength = (udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase) + (udtSetting.WaistbandWidth * 2)
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -(CFront - SideLength)
                        SeparatePieces(198, dpP0)

                    Case "Tap Shorts"
                        SideLength = (udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase) + (udtSetting.WaistbandWidth * 2)
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -(SideLength - gdSloperYOffset)
                        SeparatePieces(198, dpP0)

                    Case Else
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = 0
                        SeparatePieces(198, dpP0)
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Works on the global back neck and shoulder points and gdFShLth. It decides whether the back
    ''' shoulder needs a dart by comparing the back and front shoulder lengths, builds the dart, and
    ''' re-seats SloperBShoulderPt so the shoulder keeps its line with the dart closed. The results
    ''' go to gdBShldDiff, gbBackShoulderDart, gdpLeftBackDt, gdpRightBackDt and gdpBShoulderDtPt.
    ''' </summary>
    Friend Sub SloperCalcBackArmscyeDarts()

        Call LocateMid(gdpBNeckPt, SloperBShoulderPt, MidShlth)

        Dim BAngle As Double = LINELENGTH(gdpBNeckPt, SloperBShoulderPt)

        gdBShldDiff = BAngle - gdFShLth

        ' Three cases: a difference of 0.25 or more becomes the dart; zero or less means no dart,
        ' and the back shoulder is cut to the front length; anything in between, such as 0.1, is
        ' raised to a 0.25 dart.
        If gdBShldDiff >= 0.25 Then
            gbBackShoulderDart = True

        ElseIf gdBShldDiff <= 0 Then
            gbBackShoulderDart = False
            Call Locate(gdpBNeckPt, SloperBShoulderPt, gdFShLth, SloperBShoulderPt)

        Else

            gdBShldDiff = 0.25
            gbBackShoulderDart = True

        End If

        If gbBackShoulderDart = True Then

            ' The dart tip lies 3 units from the shoulder midpoint toward (-gdBodyWidth, 0), and
            ' the legs start half the difference to either side of the midpoint, for example 0.15
            ' each for a 0.3 difference.
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            Call Locate(MidShlth, dpP0, 3, gdpBShoulderDtPt)

            Call Locate(MidShlth, gdpBNeckPt, (gdBShldDiff / 2), gdpLeftBackDt)

            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            ' The right leg is pushed out to the left leg's distance from the tip, so both legs
            ' are equal before the angle between them is taken.
            Call Locate(MidShlth, SloperBShoulderPt, (gdBShldDiff / 2), gdpRightBackDt)
            Call Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)

            LegLength = LINELENGTH(gdpBShoulderDtPt, SloperBShoulderPt)
            ' Rotating the shoulder about the tip by the dart angle gives NewBShldArm; the left
            ' leg then moves to where the neck–NewBShldArm line crosses the tip–left-leg line, so
            ' the shoulder is straight when the dart is closed.
            LinePt(gdpBShoulderDtPt, SloperBShoulderPt, LegLength, dAngle, NewBShldArm)

            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)

            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Call Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Call Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)

            LegLength = LINELENGTH(gdpBShoulderDtPt, SloperBShoulderPt)
            LinePt(gdpBShoulderDtPt, SloperBShoulderPt, LegLength, -dAngle, SloperBShoulderPt)

            ' dpP0 and dpP1 lie on a vertical 0.5 left of the shoulder (plus BChestWidth), 5 and
            ' 6.5 below it (plus BChestLevel); FindArcInt uses them with the tip and shoulder to
            ' recompute gdpLeftBackDt, and the right leg is rebuilt at -dAngle from it.
            dpP0.X = SloperBShoulderPt.X - 0.5 + udtSetting.BChestWidth
            dpP0.Y = SloperBShoulderPt.Y - 5 + udtSetting.BChestLevel
            dpP1.X = SloperBShoulderPt.X - 0.5 + udtSetting.BChestWidth
            dpP1.Y = SloperBShoulderPt.Y - 6.5 + udtSetting.BChestLevel
            P0.X = 0
            P0.Y = gdpBShoulderDtPt.Y

            Call FindArcInt(gdpBShoulderDtPt, P0, SloperBShoulderPt, dpP0, dpP1, gdpLeftBackDt, P0, lReturnVal)

            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)

            LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, -dAngle, gdpRightBackDt)

        End If

    End Sub

    ''' <summary>
    ''' Drafts a leotard front on the Sloper layer from measurements without ease: a bodice from
    ''' neck to waist, then a leg opening and crotch below the waist. It then chains to
    ''' SloperLeotardBack, which reads dSloperFShlth from here.
    ''' </summary>
    Friend Sub SloperLeotardFront()

        Try

            gActiveCAD.SetLayer(-1, PatternLayers.Sloper)
            gActiveCAD.SetColor(-1, colSloper)

            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

            FChest = udtMeas.ChestCir / 4
            FWaist = udtMeas.WaistCir / 4
            FHip = udtMeas.HipCir / 4
            ' The crotch and leg curve depend on udtMeas.CrotchLength; 26 gives Crotch = 13 - 1.25
            ' = 11.75 and FEase = 4.875, which puts the hip guides at y = -4.375 and -4.75 and the
            ' crotch at y = -11.75.
            Crotch = (udtMeas.CrotchLength / 2) - 1.25

            Dim FEase As Double = (Crotch / 2) - 1
            Dim FCrEase As Double = udtSetting.CrotchWidth / 2

            Cf = udtMeas.Cf
            Ff = udtMeas.Cf + 3
            FSw = udtMeas.FWidth / 2
            ' Shoulder height is the leg of a right triangle with hypotenuse gdFSlope and base
            ' FSw, plus the point and height offsets; gdFSlope 17 and FSw 7 give √240 ≈ 15.49.
            ' FShRise fits udtMeas.ShLth the same way, which needs ShLth to be at least |RiseA|.
            FShHt = Math.Sqrt(gdFSlope ^ 2 - FSw ^ 2) + udtShell.FShoulderPoint + udtShell.ShoulderHeight
            RiseA = Ff - FShHt
            RiseB = udtMeas.ShLth ^ 2 - RiseA ^ 2
            FShRise = FSw - Math.Sqrt(RiseB)

            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtShell.ArmDrop

            SloperFShoulderPt.X = -FSw
            SloperFShoulderPt.Y = FShHt

            FinLength = 0
            dpP0.X = 0
            dpP0.Y = FinLength
            dpP1.X = 0
            dpP1.Y = Cf
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = FArmDepth.Y
            AddLineBP(dpP0, FArmDepth)

            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)

            dpP0.X = 0
            dpP0.Y = Cf
            dpP1.X = -0.25
            dpP1.Y = Cf
            ' The neckline is two arcs joined at (-FShRise + 0.6875, Cf + 0.8125): the first
            ' leaves x = 0 square at Cf, and the second rises to the neck-shoulder point
            ' (-FShRise, Ff).
            dpP2.X = -FShRise + 0.6875
            dpP2.Y = Cf + 0.8125
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -FShRise + 0.6875
            dpP0.Y = Cf + 0.8125
            dpP1.X = -FShRise + 0.25
            dpP1.Y = Cf + 1.75
            dpP2.X = -FShRise
            dpP2.Y = Ff
            AddArcBP(dpP0, dpP1, dpP2)

            ' ArmscyeTop is placed half the shoulder-to-arm-depth drop along the shoulder line and
            ' rotated by -gdRAngle, then its X is overwritten to 0.125 right of the shoulder, so
            ' only the rotated Y is kept; it guides a single armhole arc whose length is published
            ' for the sleeve.
            Call Locate(SloperFShoulderPt, dpP2, (SloperFShoulderPt.Y - FArmDepth.Y) / 2, ArmscyeTop)
            Call LinePt(SloperFShoulderPt, ArmscyeTop, (SloperFShoulderPt.Y - FArmDepth.Y) / 2, -gdRAngle, ArmscyeTop)
            ArmscyeTop.X = SloperFShoulderPt.X + 0.125
            dpP0.X = -FShRise
            dpP0.Y = Ff
            AddLineBP(dpP0, SloperFShoulderPt)
            AddArcBP(SloperFShoulderPt, ArmscyeTop, FArmDepth)

            gdSloperFArmLength = LENGTHOFARC(SloperFShoulderPt, ArmscyeTop, FArmDepth)
            ' The front shoulder length is kept for the back, which forces its own shoulder to the
            ' same length.
            dSloperFShlth = LINELENGTH(dpP0, SloperFShoulderPt)

            ' dpTNotch is 1 unit up the side from FSideWaist, and dpBNotch is found with
            ' LocatePtArc on the waist-to-hip arc; the 3/4 call overwrites dpP0 so it can serve as
            ' the middle guide of the arc between the two notches.
            Call Locate(FSideWaist, FArmDepth, 1, dpTNotch)
            AddLineBP(FArmDepth, dpTNotch)

            dpP0.X = -FWaist
            dpP0.Y = 0
            dpP1.X = -FHip
            dpP1.Y = -(FEase - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(FEase - 0.125)
            Call LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            Call LocatePtArc(dpP0, dpP1, dpP2, (3 / 4), dpP0)
            Call AddArcBP(dpTNotch, dpP0, dpBNotch)

            dpP1.X = -FHip
            dpP1.Y = -(FEase - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(FEase - 0.125)
            Call AddArcBP(dpBNotch, dpP1, dpP2)

            ' The leg-opening arc runs from the lower hip point to the crotch corner (-FCrEase,
            ' -Crotch) and enters it vertically through a guide 0.25 above.
            dpP0.X = -FHip
            dpP0.Y = -(FEase - 0.125)
            dpP1.X = -FCrEase
            dpP1.Y = -Crotch + 0.25
            dpP2.X = -FCrEase
            dpP2.Y = -Crotch
            Call AddArcBP(dpP0, dpP1, dpP2)

            ' The front edge below the waist and the crotch line close the piece at y = -Crotch,
            ' FCrEase wide (half of udtSetting.CrotchWidth).
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -Crotch
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = -Crotch
            dpP1.X = -FCrEase
            dpP1.Y = -Crotch
            Call AddLineBP(dpP0, dpP1)

            Call SloperLeotardBack()

        Catch ex As Exception
            Dim methodname As String
            methodname = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(methodname, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the back half of the leotard on Sloper2, mirrored about -gdBodyWidth. Run it only
    ''' after SloperLeotardFront, because it copies dSloperFShlth and uses FinLength as left there
    ''' (0); it has no error handler of its own.
    ''' </summary>
    Friend Sub SloperLeotardBack()
        gActiveCAD.SetLayer(-1, PatternLayers.Sloper2)
        gActiveCAD.SetColor(-1, colSloper)

        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

        BChest = udtMeas.ChestCir / 4
        BWaist = udtMeas.WaistCir / 4
        BHip = udtMeas.HipCir / 4
        Crotch = (udtMeas.CrotchLength / 2) - 1.25

        Dim FEase As Double = (Crotch / 2) - 1
        Dim FCrEase As Double = udtSetting.CrotchWidth / 2

        Fb = udtMeas.Cb + 1
        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
        ' Neck half-width comes from the neck circumference; NeckCir 14 gives ((15 / 2) - 1) / 2 =
        ' 3.25.
        Neck = (((udtMeas.NeckCir + 1) / 2) - 1) / 2
        Bsw = udtMeas.BWidth / 2
        BShHt = Math.Sqrt(gdBSlope ^ 2 - (udtMeas.BWidth / 2) ^ 2) + udtShell.BShoulderPoint + udtShell.ShoulderHeight

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtShell.ArmDrop

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0

        dpP0.X = -(gdBodyWidth - Neck)
        dpP0.Y = Fb
        SloperBShoulderPt.X = -(gdBodyWidth - Bsw)
        SloperBShoulderPt.Y = BShHt

        ' The back shoulder point is pulled along the neck–shoulder line to the front shoulder
        ' length, so both shoulders seam equally without a dart.
        Call Locate(dpP0, SloperBShoulderPt, dSloperFShlth, SloperBShoulderPt)

        Call Locate(BSideWaist, BArmDepth, 1, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(FEase - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(FEase - 0.125)
        Call LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)

        dpP0.X = -(gdBodyWidth - Neck)
        dpP0.Y = Fb
        ' Uses the same ArmscyeTop construction as the front, rotated by +gdRAngle because the
        ' piece is mirrored, with X then set 0.125 left of the shoulder.
        Call Locate(SloperBShoulderPt, dpP0, (SloperBShoulderPt.Y - BArmDepth.Y) / 2, ArmscyeTop)
        Call LinePt(SloperBShoulderPt, ArmscyeTop, (SloperBShoulderPt.Y - BArmDepth.Y) / 2, gdRAngle, ArmscyeTop)

        ArmscyeTop.X = SloperBShoulderPt.X - 0.125

        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = udtMeas.Cb
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - Neck)
        dpP0.Y = Fb
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = udtMeas.Cb
        dpP2.X = -(gdBodyWidth)
        dpP2.Y = udtMeas.Cb
        ' The back neck arc is drawn from x = -gdBodyWidth at udtMeas.Cb up to (-(gdBodyWidth -
        ' Neck), Fb), where Fb is 1 above udtMeas.Cb.
        Call AddArcBP(dpP2, dpP1, dpP0)

        dpP0.X = -(gdBodyWidth - Neck)
        dpP0.Y = Fb
        Call AddLineBP(dpP0, SloperBShoulderPt)

        Call AddArcBP(SloperBShoulderPt, ArmscyeTop, BArmDepth)
        gdSloperBArmLength = LENGTHOFARC(SloperBShoulderPt, ArmscyeTop, BArmDepth)

        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = BArmDepth.Y
        AddLineBP(dpP0, BArmDepth)

        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = BSideWaist.Y
        AddLineBP(dpP0, BSideWaist)

        AddLineBP(BArmDepth, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(FEase - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(FEase - 0.125)
        Call LocatePtArc(BSideWaist, dpP1, dpP2, (3 / 4), dpP1)

        Call AddArcBP(dpTNotch, dpP1, dpBNotch)
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(FEase - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(FEase - 0.125)
        Call AddArcBP(dpBNotch, dpP1, dpP2)

        ' The back leg opening is cut deeper than the front: a first arc carries it 2 and then
        ' 3.75 in from the hip line while dropping to FEase + 2.5, and a second arc reaches the
        ' crotch corner.
        dpP0.X = -(gdBodyWidth - BHip)
        dpP0.Y = -(FEase - 0.125)
        dpP1.X = -(gdBodyWidth - (BHip - 2))
        dpP1.Y = -(FEase + 1.75)
        dpP2.X = -(gdBodyWidth - (BHip - 3.75))
        dpP2.Y = -(FEase + 2.5)
        Call AddArcBP(dpP0, dpP1, dpP2)

        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

        dpP0.X = -(gdBodyWidth - (BHip - 3.75))
        dpP0.Y = -(FEase + 2.5)
        dpP1.X = -(gdBodyWidth - FCrEase - 0.25)
        dpP1.Y = -(Crotch - 0.25)
        dpP2.X = -(gdBodyWidth - FCrEase)
        dpP2.Y = -Crotch
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        dpP1.X = -gdBodyWidth
        dpP1.Y = -Crotch
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = -Crotch
        dpP1.X = -(gdBodyWidth - FCrEase)
        dpP1.Y = -Crotch
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = gdSloperXOffset
        dpP0.Y = 0
        Call SeparatePieces(196, dpP0)

    End Sub

    ''' <summary>
    ''' Computes every pants point and width from udtMeas and udtShell and returns them ByRef. It
    ''' also writes module fields such as FHip, BHip, CFront, CBack, Sideseam, Crotch, FMidHip,
    ''' BMidHip, FMidCrotch, BMidCrotch, FWaistLen and BWaistLen. The ByRef parameters share names
    ''' with module fields, and callers pass those fields, so each call overwrites them. Every pants
    ''' drawing and dart routine calls it first.
    ''' </summary>
    Friend Sub GetPantSloperDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCrotchPt As Point2d,
                                       ByRef BCrotchPt As Point2d, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double, ByRef BGrain As Double, ByRef FHem As Double, ByRef BHem As Double, ByRef FCrotchExt As Double,
                                       ByRef BCrotchExt As Double, ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        Dim SideseamLen As Double, HipLength As Double
        Select Case giGarmentType

            Case GarmentTypes.Leotard

                ' Leotards use the full waist measurement with ease; the side-seam height
                ' gdSideseam is lowered 0.125 at the front and 0.25 at the back.
                FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
                BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
                FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
                BHip = (udtMeas.HipCir + udtShell.HipEase) / 4

                Sideseam = gdSideseam
                CFront = Sideseam - 0.125
                CBack = Sideseam - 0.25

            Case Else

                ' Other garments size the waist from udtShell.LowWaist, and SsMove moves width
                ' between halves: LowWaist 32, WaistEase 0 and SsMove 1 give FWaist 8.5 and BWaist
                ' 7.5. A negative SsMove does the reverse, because the front takes the signed half
                ' and the back the absolute half.
                FWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4
                BWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4

                If udtShell.SsMove = 0 Then
                    ' do nothing
                ElseIf udtShell.SsMove > 0 Then
                    FWaist = FWaist + udtShell.SsMove / 2
                    BWaist = BWaist - udtShell.SsMove / 2
                ElseIf udtShell.SsMove < 0 Then
                    FWaist = FWaist + udtShell.SsMove / 2
                    BWaist = BWaist + System.Math.Abs(udtShell.SsMove / 2)
                End If

                ' Hip widths get the same SsMove transfer.
                FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
                BHip = (udtMeas.HipCir + udtShell.HipEase) / 4

                If udtShell.SsMove = 0 Then '   do nothing
                ElseIf udtShell.SsMove > 0 Then
                    FHip += udtShell.SsMove / 2
                    BHip -= udtShell.SsMove / 2
                ElseIf udtShell.SsMove < 0 Then
                    FHip += udtShell.SsMove / 2
                    BHip += Math.Abs(udtShell.SsMove / 2)
                End If

                CFront = gdSideseam
                CBack = gdSideseam
                Sideseam = CFront
        End Select

        ' Crotch extensions scale with the quarter hip via gdFCrotch and gdBCrotch; the back loses
        ' 0.75 before its shell adjustment.
        FCrotchExt = (FHip * gdFCrotch) + udtShell.FCrotchExt
        BCrotchExt = (BHip * gdBCrotch) - 0.75 + udtShell.BCrotchExt

        ' Ensures the leg width at the crotch reaches gdThighCir + 2.5: a total of 22 against 24.5
        ' gives HipLength -2.5, and each extension grows by 1.25 to close the gap.
        SideseamLen = FHip + BHip + (FCrotchExt + BCrotchExt)
        HipLength = SideseamLen - (gdThighCir + 2.5)

        If SideseamLen < gdThighCir + 2.5 Then
            FCrotchExt += Math.Abs(HipLength / 2)
            BCrotchExt += Math.Abs(HipLength / 2)
        End If

        ' Grain lines sit halfway across each leg: the front between -FHip and FCrotchExt, and the
        ' back between -(gdBodyWidth - BHip) and -(gdBodyWidth + BCrotchExt), so BGrain simplifies
        ' to (BHip + BCrotchExt) / 2.
        FGrain = (FHip + FCrotchExt) / 2
        BGrain = (gdBodyWidth + BCrotchExt - (gdBodyWidth - BHip)) / 2

        ' The hem circumference is split in half for front and back and then shifted by SsMove,
        ' like the waist and hip.
        FHem = udtShell.PantsHemCir / 2
        BHem = udtShell.PantsHemCir / 2

        If udtShell.SsMove = 0 Then
            ' do nothing
        ElseIf udtShell.SsMove > 0 Then
            FHem = FHem + udtShell.SsMove / 2
            BHem = BHem - udtShell.SsMove / 2
        ElseIf udtShell.SsMove < 0 Then
            FHem = FHem + udtShell.SsMove / 2
            BHem = BHem + System.Math.Abs(udtShell.SsMove / 2)
        End If

        ' Dart widths must be known before the waist points, because those points are inset by
        ' FDart, BDart and SDart below.
        Call CalcSloperPantDartUptake(FDart, BDart, SDart)

        Select Case giGarmentType

            Case GarmentTypes.Leotard
                ' Leotards put the waist at gdSideseam with a fixed 0.75 side inset and the
                ' mid-hip half of HipDepth down; other garments inset the waist ends by the dart
                ' uptake and put the mid-hip a full HipDepth down.
                CfWaistPt.X = 0
                CfWaistPt.Y = gdSideseam

                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = gdSideseam

                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = gdSideseam

                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                BSideWaist.Y = gdSideseam

                Crotch = gdCrotchDepth + udtSetting.CrotchEase

                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch

                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch

                FMidHip.X = 0
                FMidHip.Y = gdSideseam - (udtShell.HipDepth / 2)

                BMidHip.X = -gdBodyWidth
                BMidHip.Y = gdSideseam - (udtShell.HipDepth / 2)

            Case Else
                ' CfWaistPt moves in by one FDart and CbWaistPt by one BDart, so one share of each
                ' uptake is taken at those edges.
                CfWaistPt.X = -FDart
                CfWaistPt.Y = CFront

                CbWaistPt.X = -(gdBodyWidth - BDart)
                CbWaistPt.Y = CBack

                FSideWaist.X = -(FHip - SDart)
                FSideWaist.Y = Sideseam

                BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
                BSideWaist.Y = Sideseam

                Crotch = gdCrotchDepth + udtShell.CrotchEase

                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch

                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch

                FMidHip.X = 0
                FMidHip.Y = FSideWaist.Y - udtShell.HipDepth

                BMidHip.X = CbWaistPt.X
                BMidHip.Y = BSideWaist.Y - udtShell.HipDepth
        End Select

        ' Side-hip points always sit HipDepth below the side waist, at the full hip width.
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtShell.HipDepth

        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtShell.HipDepth

        ' *********************   Handle cf/cb/ss drop

        If udtShell.CfDrop > 0.0# Then Call Locate(CfWaistPt, FMidHip, udtShell.CfDrop, CfWaistPt)
        ' Positive drops slide each waist end toward its hip point by the drop amount, and SsDrop
        ' moves both side waists; zero or negative drops are ignored.
        If udtShell.CbDrop > 0.0# Then Call Locate(CbWaistPt, BMidHip, udtShell.CbDrop, CbWaistPt)
        If udtShell.SsDrop > 0.0# Then
            Call Locate(FSideWaist, FSideHip, udtShell.SsDrop, FSideWaist)
            Call Locate(BSideWaist, BSideHip, udtShell.SsDrop, BSideWaist)
        End If
        Select Case giGarmentType
            Case GarmentTypes.Leotard
                ' Leotards stop here after setting the crotch guides 0.25 beyond the mid-hip, and
                ' skip the waist-length correction and the crotch shaping below.
                Call Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                Call Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
                Exit Sub

            Case Else
                ' The drafted waist is measured between dart legs and compared with the target
                ' width to 3 decimals, and any difference is spread over the darts; FWaistLen 9.2
                ' against FWaist 8.5 with 2 darts adds 0.35 to FDart. With no front darts the
                ' difference moves CfWaistPt along x, and with no back darts the back difference
                ' is not applied.
                FWaistLen = ShellCalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)
                BWaistLen = ShellCalcBackWaistLength(CbWaistPt, BSideWaist, BDart)

                If Math.Round(FWaistLen, 3) = Math.Round(FWaist, 3) And Math.Round(BWaistLen, 3) = Math.Round(BWaist, 3) Then
                    'DO NOTHING
                Else
                    If udtShell.NumFWaistDarts > 0 Then
                        FDart = FDart + ((FWaistLen - FWaist) / udtShell.NumFWaistDarts)
                    Else
                        FDart = FWaistLen - FWaist
                        CfWaistPt.X -= FDart
                    End If

                    If udtShell.NumBWaistDarts > 0 Then
                        BDart = BDart + ((BWaistLen - BWaist) / udtShell.NumBWaistDarts)
                    End If

                End If
        End Select

        ' FMidHip is re-placed a full FHip from the side hip along the hip line, and the crotch
        ' guide extends 0.25 past it, away from the waist, so the crotch arc leaves the rise
        ' smoothly.
        Call Locate(FSideHip, FMidHip, FHip, FMidHip)
        Call Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)

        Call Locate(BSideHip, BMidHip, BHip, BMidHip)
        Call Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)

        '*********************************

        FMidHip.X += udtShell.FCrotchWidth
        ' The shell crotch width and height adjustments shift the mid-hip and its crotch guide
        ' together, so the spacing between them is kept.
        FMidHip.Y += udtShell.FCrotchHeight

        BMidHip.X += udtShell.BCrotchWidth
        BMidHip.Y += udtShell.BCrotchHeight

        FMidCrotch.X += udtShell.FCrotchWidth
        FMidCrotch.Y += udtShell.FCrotchHeight

        BMidCrotch.X += udtShell.BCrotchWidth
        BMidCrotch.Y += udtShell.BCrotchHeight

    End Sub

    ''' <summary>
    ''' Returns the sewn front waist length: the sum of the waistline segments between CfWaistPt,
    ''' the dart legs and FSideWaist, leaving out each dart opening. The first dart sits
    ''' udtSetting.FDartPosition from CfWaistPt; for two or three darts, the others are centred a
    ''' third of the way along the rest of the waist from each end. It also overwrites the module's
    ''' LegLength and WaistLen fields.
    ''' </summary>
    Friend Function ShellCalcFrontWaistLength(CfWaistPt As Point2d, FSideWaist As Point2d, FDart As Double) As Double

        Dim WaistLenA As Point2d, WaistLenB As Point2d, WaistLenC As Point2d, WaistLenD As Point2d, WaistLenE As Point2d, WaistLenF As Point2d, WaistLenG As Point2d
        Dim WaistLenH As Point2d, WaistLenI As Point2d

        WaistLenG.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
        WaistLenG.Y = CfWaistPt.Y
        ' One third of the waist beyond the first dart sets where darts 2 and 3 are centred.
        LegLength = (LINELENGTH(WaistLenG, FSideWaist) / 3)

        Select Case udtShell.NumFWaistDarts

            Case 1
                WaistLenA.X = CfWaistPt.X - udtSetting.FDartPosition
                WaistLenA.Y = CfWaistPt.Y
                WaistLenB.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                WaistLenB.Y = CfWaistPt.Y
                WaistLen1 = LINELENGTH(CfWaistPt, WaistLenA)
                WaistLen2 = LINELENGTH(WaistLenB, FSideWaist)
                ' One dart with position 3, FDart 1 and a waist 9 wide gives 3 + 5 = 8.
                ShellCalcFrontWaistLength = WaistLen1 + WaistLen2

            Case 2
                WaistLenA.X = CfWaistPt.X - udtSetting.FDartPosition
                WaistLenA.Y = CfWaistPt.Y
                WaistLenB.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                WaistLenB.Y = CfWaistPt.Y
                Call Locate(WaistLenG, FSideWaist, LegLength, WaistLenF)
                Call Locate(WaistLenF, WaistLenG, (FDart / 2), WaistLenC)
                Call Locate(WaistLenF, WaistLenG, -(FDart / 2), WaistLenD)
                WaistLen1 = LINELENGTH(CfWaistPt, WaistLenA)
                WaistLen2 = LINELENGTH(WaistLenB, WaistLenC)
                WaistLen3 = LINELENGTH(WaistLenD, FSideWaist)
                ShellCalcFrontWaistLength = WaistLen1 + WaistLen2 + WaistLen3

            Case 3
                WaistLenA.X = CfWaistPt.X - udtSetting.FDartPosition
                WaistLenA.Y = CfWaistPt.Y
                WaistLenB.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                WaistLenB.Y = CfWaistPt.Y
                Call Locate(WaistLenG, FSideWaist, LegLength, WaistLenF)
                Call Locate(WaistLenF, WaistLenG, (FDart / 2), WaistLenC)
                Call Locate(WaistLenF, WaistLenG, -(FDart / 2), WaistLenD)
                Call Locate(FSideWaist, WaistLenG, LegLength, WaistLenH)
                Call Locate(WaistLenH, WaistLenG, (FDart / 2), WaistLenE)
                Call Locate(WaistLenH, WaistLenG, -(FDart / 2), WaistLenI)
                WaistLen1 = LINELENGTH(CfWaistPt, WaistLenA)
                WaistLen2 = LINELENGTH(WaistLenB, WaistLenC)
                WaistLen3 = LINELENGTH(WaistLenD, WaistLenE)
                WaistLen4 = LINELENGTH(WaistLenI, FSideWaist)
                ShellCalcFrontWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4

            Case Else
                ' With no darts, or any count above 3, the straight distance is returned.
                ShellCalcFrontWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        End Select
    End Function

    ''' <summary>
    ''' Back counterpart, measuring from CbWaistPt in +x toward BSideWaist. The legs of dart 2 are
    ''' trued, so the result reflects the sewn dart. Case Else, which covers one dart and every
    ''' count outside 2 and 3, still leaves out a single BDart opening.
    ''' </summary>
    Friend Function ShellCalcBackWaistLength(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BDart As Double) As Double

        Dim WaistLenA As Point2d, WaistLenB As Point2d, WaistLenC As Point2d, WaistLenD As Point2d, WaistLenE As Point2d, WaistLenF As Point2d, WaistLenG As Point2d
        Dim p1 As Double, p2 As Double, WaistLenH As Point2d, WaistLenI As Point2d

        WaistLenG.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        WaistLenG.Y = CbWaistPt.Y
        LegLength = LINELENGTH(WaistLenG, BSideWaist) / 3

        Select Case udtShell.NumBWaistDarts

            Case 2
                Call Locate(WaistLenG, BSideWaist, LegLength, WaistLenF)
                Call Locate(WaistLenF, WaistLenG, -BDart / 2, WaistLenC)
                Call Locate(WaistLenF, WaistLenG, BDart / 2, WaistLenD)
                WaistLenH.X = WaistLenF.X
                ' The tip of dart 2 is straight below its centre at udtSetting.LBDartLength; leg C
                ' is extended by the difference in leg lengths (3.0 against 3.1 moves it 0.1), so
                ' both legs match when sewn.
                WaistLenH.Y = CbWaistPt.Y - udtSetting.LBDartLength
                p1 = LINELENGTH(WaistLenC, WaistLenH)
                p2 = LINELENGTH(WaistLenD, WaistLenH)
                p1 = p2 - p1

                Call Locate(WaistLenC, WaistLenH, -p1, WaistLenC)

                WaistLenB.X = CbWaistPt.X + udtSetting.BDartPosition
                WaistLenB.Y = CbWaistPt.Y
                WaistLenA.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                WaistLenA.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, WaistLenB)
                WaistLen2 = LINELENGTH(WaistLenA, WaistLenD)
                WaistLen3 = LINELENGTH(WaistLenC, BSideWaist)
                ShellCalcBackWaistLength = WaistLen1 + WaistLen2 + WaistLen3

            Case 3
                Call Locate(WaistLenG, BSideWaist, LegLength, WaistLenF)
                Call Locate(WaistLenF, WaistLenG, -BDart / 2, WaistLenC)
                Call Locate(WaistLenF, WaistLenG, BDart / 2, WaistLenD)
                WaistLenH.X = WaistLenF.X
                WaistLenH.Y = CbWaistPt.Y - udtSetting.LBDartLength
                p1 = LINELENGTH(WaistLenC, WaistLenH)
                p2 = LINELENGTH(WaistLenD, WaistLenH)
                p1 = p2 - p1

                Call Locate(WaistLenC, WaistLenH, -p1, WaistLenC)

                ' Dart 3 is centred a third of the way in from BSideWaist, and unlike dart 2 its
                ' legs are not trued.
                Call Locate(BSideWaist, WaistLenG, LegLength, WaistLenH)
                Call Locate(WaistLenH, BSideWaist, -BDart / 2, WaistLenE)
                Call Locate(WaistLenH, BSideWaist, BDart / 2, WaistLenI)

                WaistLenB.X = CbWaistPt.X + udtSetting.BDartPosition
                WaistLenB.Y = CbWaistPt.Y
                WaistLenA.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                WaistLenA.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, WaistLenB)
                WaistLen2 = LINELENGTH(WaistLenA, WaistLenD)
                WaistLen3 = LINELENGTH(WaistLenC, WaistLenE)
                WaistLen4 = LINELENGTH(WaistLenI, BSideWaist)
                ShellCalcBackWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4

            Case Else
                WaistLenB.X = CbWaistPt.X + udtSetting.BDartPosition
                WaistLenB.Y = CbWaistPt.Y
                WaistLenA.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                WaistLenA.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, WaistLenB)
                WaistLen2 = LINELENGTH(WaistLenA, BSideWaist)
                ShellCalcBackWaistLength = WaistLen1 + WaistLen2
        End Select
    End Function

    ''' <summary>
    ''' Splits the hip-to-waist difference into per-dart widths: 30/30/40 percent front/back/side by
    ''' default, with 10 points of the back share moved to the front when SsMove is negative and the
    ''' reverse when it is positive. Each share is divided by its dart count + 1, matching the one
    ''' FDart and one BDart that GetPantSloperDimensions takes at CfWaistPt and CbWaistPt, and the
    ''' side share by 2.
    ''' </summary>
    Friend Sub CalcSloperPantDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)

        Dim DartUptake As Double, FDartPercent As Double, BDartPercent As Double, SDartPercent As Double

        Select Case giGarmentType

            Case GarmentTypes.Leotard
                DartUptake = (((udtMeas.HipCir + udtShell.HipEase) / 2) - (udtMeas.WaistCir + udtShell.WaistEase) / 2)

            Case Else
                DartUptake = (((udtMeas.HipCir + udtShell.HipEase) / 2) - (udtShell.LowWaist + udtShell.WaistEase) / 2)

        End Select

        If udtShell.SsMove = 0 Then
            FDartPercent = 0.3
            BDartPercent = 0.3
            SDartPercent = 0.4
        ElseIf udtShell.SsMove < 0 Then
            FDartPercent = 0.4
            BDartPercent = 0.2
            SDartPercent = 0.4
        ElseIf udtShell.SsMove > 0 Then
            FDartPercent = 0.2
            BDartPercent = 0.4
            SDartPercent = 0.4
        End If

        ' Worked example: HipCir 40, HipEase 2, LowWaist 30 and no waist ease give an uptake of 21
        ' - 15 = 6; with SsMove 0, one front and two back darts, FDart = 1.8 / 2 = 0.9, BDart =
        ' 1.8 / 3 = 0.6 and SDart = 2.4 / 2 = 1.2. With zero darts the whole share goes to the
        ' edge inset.
        FDart = Math.Round(((DartUptake * FDartPercent) / (udtShell.NumFWaistDarts + 1)), 3)
        BDart = Math.Round(((DartUptake * BDartPercent) / (udtShell.NumBWaistDarts + 1)), 3)
        SDart = Math.Round(((DartUptake * SDartPercent) / 2), 3)

    End Sub

    ''' <summary>
    ''' Draws the front pants waist with one dart: a waist segment, two legs meeting at a tip
    ''' LFDartLength below, then the rest of the waist to FSideWaist. Positions come from
    ''' udtDefault.
    ''' </summary>
    Friend Sub DrawSloperOneFrontPantDart()
        Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt,
        BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CenterWaist.X = -(udtDefault.FDartPosition + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = (LINELENGTH(CenterWaist, FSideWaist) / 3)

        RDart1.X = CfWaistPt.X - udtDefault.FDartPosition
        RDart1.Y = CfWaistPt.Y
        ' The tip is centred under the dart opening: position 3 and FDart 1 put the legs 3 and 4
        ' left of CfWaistPt and the tip 3.5 left.
        DartPt1.X = CfWaistPt.X - (udtDefault.FDartPosition + (FDart / 2))
        DartPt1.Y = CfWaistPt.Y - udtDefault.LFDartLength
        LDart1.X = CfWaistPt.X - (udtDefault.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y

        Call AddLineBP(CfWaistPt, RDart1)
        ' Tags the first waist segment with extended data 1, only when gActiveCAD.Last returns the
        ' new entity.
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then gActiveCAD.SetXData(LastEntity, EntDataNDX.Text, NtData)
        Call AddLineBP(RDart1, DartPt1)
        Call AddLineBP(DartPt1, LDart1)

        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y - 0.05
        Call AddLineBP(LDart1, FSideWaist)

    End Sub

    ''' <summary>
    ''' Two-dart variant: the second dart is centred a third of the way from the first dart's outer
    ''' leg to FSideWaist, is FDart wide, and has its tip LFDartLength from the waist, square to it.
    ''' </summary>
    Friend Sub DrawSloperTwoFrontPantDarts()

        Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt,
        BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CenterWaist.X = CfWaistPt.X - (udtDefault.FDartPosition + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = (LINELENGTH(CenterWaist, FSideWaist) / 3)

        Call Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Call Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
        Call Locate(MidDart2, CenterWaist, -(FDart / 2), LDart2)
        ' The tip is first laid along the waist toward CenterWaist and then turned by -gdRAngle
        ' about MidDart2, so it ends square to a sloping waist.
        Call Locate(MidDart2, CenterWaist, udtDefault.LFDartLength, DartPt2)
        Call LinePt(MidDart2, DartPt2, udtDefault.LFDartLength, -gdRAngle, DartPt2)

        RDart1.X = CfWaistPt.X - udtDefault.FDartPosition
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtDefault.FDartPosition + (FDart / 2))
        DartPt1.Y = CfWaistPt.Y - udtDefault.LFDartLength
        LDart1.X = CfWaistPt.X - (udtDefault.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y

        Call AddLineBP(CfWaistPt, RDart1)
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then gActiveCAD.SetXData(LastEntity, EntDataNDX.Text, NtData)
        Call AddLineBP(RDart1, DartPt1)
        Call AddLineBP(DartPt1, LDart1)
        ' The lines run from CfWaistPt toward FSideWaist, and each dart opening between its two
        ' legs is left undrawn.
        Call AddLineBP(LDart1, RDart2)
        Call AddLineBP(RDart2, DartPt2)
        Call AddLineBP(LDart2, DartPt2)

        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y - 0.05
        Call AddLineBP(LDart2, FSideWaist)

    End Sub

    ''' <summary>
    ''' Adds a third dart a third of the way in from FSideWaist, built like the second, so darts 2
    ''' and 3 split the waist beyond the first into thirds.
    ''' </summary>
    Friend Sub DrawSloperThreeFrontPantDarts()

        Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt,
        BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CenterWaist.X = CfWaistPt.X - (udtDefault.FDartPosition + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = (LINELENGTH(CenterWaist, FSideWaist) / 3)

        Call Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Call Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
        Call Locate(MidDart2, CenterWaist, -(FDart / 2), LDart2)
        Call Locate(MidDart2, CenterWaist, udtDefault.LFDartLength, DartPt2)
        Call LinePt(MidDart2, DartPt2, udtDefault.LFDartLength, -gdRAngle, DartPt2)

        Call Locate(FSideWaist, CenterWaist, LegLength, MidDart3)
        Call Locate(MidDart3, CenterWaist, FDart / 2, RDart3)
        Call Locate(MidDart3, CenterWaist, -(FDart / 2), LDart3)
        ' Dart 3 is also built toward CenterWaist, so its legs and tip follow the same direction
        ' rules as dart 2.
        Call Locate(MidDart3, CenterWaist, udtDefault.LFDartLength, DartPt3)
        Call LinePt(MidDart3, DartPt3, udtDefault.LFDartLength, -gdRAngle, DartPt3)

        RDart1.X = CfWaistPt.X - udtDefault.FDartPosition
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtDefault.FDartPosition + (FDart / 2))
        DartPt1.Y = CfWaistPt.Y - udtDefault.LFDartLength
        LDart1.X = CfWaistPt.X - (udtDefault.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y

        Call AddLineBP(CfWaistPt, RDart1)
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then gActiveCAD.SetXData(LastEntity, EntDataNDX.Text, NtData)
        Call AddLineBP(RDart1, DartPt1)
        Call AddLineBP(DartPt1, LDart1)
        Call AddLineBP(LDart1, RDart2)
        Call AddLineBP(RDart2, DartPt2)
        Call AddLineBP(LDart2, DartPt2)
        Call AddLineBP(LDart2, RDart3)
        Call AddLineBP(RDart3, DartPt3)
        Call AddLineBP(LDart3, DartPt3)
        Call AddLineBP(LDart3, FSideWaist)

    End Sub

    ''' <summary>
    ''' Back waist with one dart, measured in +x from CbWaistPt using udtShell positions; the tip is
    ''' BDart/2 past LDart1 and LBDartLength straight below the waist.
    ''' </summary>
    Friend Sub DrawSloperOneBackPantDart()
        Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt,
        BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = (LINELENGTH(CenterWaist, BSideWaist) / 3)
        Call Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        dpP1.X = CbWaistPt.X + udtShell.BDartPosition
        dpP1.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, dpP1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, BSideWaist)
    End Sub

    ''' <summary>
    ''' WildCut variant: builds the same points, then rotates the waist ends, dart legs and tip
    ''' about BSideHip by -gdWildCutAngle (converted from degrees), which tilts the back waist while
    ''' the side hip stays fixed.
    ''' </summary>
    Friend Sub DrawSloperWildCutOneBackPantDart()
        Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt,
        BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = (LINELENGTH(CenterWaist, BSideWaist) / 3)
        Call Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        dAngle = DEG2RAD(gdWildCutAngle)

        dpP1.X = CbWaistPt.X + udtShell.BDartPosition
        dpP1.Y = CbWaistPt.Y
        LegLength = LINELENGTH(BSideHip, dpP1)
        ' dpP1 has LDart1's position, so CbDartPt is the rotated first dart leg and ends the first
        ' waist segment.
        LinePt(BSideHip, dpP1, LegLength, -dAngle, CbDartPt)

        LegLength = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
        LegLength = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)
        LegLength = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        ' BSideWaist and CbWaistPt are module fields rotated in place, so PantsSloperBack later
        ' draws its side and rise lines from the tilted points.
        LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)

        AddLineBP(CbWaistPt, CbDartPt)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, BSideWaist)

    End Sub

    ''' <summary>
    ''' Two back darts: the second is centred a third of the way from the first dart's outer leg to
    ''' BSideWaist, with its tip straight below at LBDartLength. On a sloping waist its legs differ,
    ''' so RDart2 is extended by the difference.
    ''' </summary>
    Friend Sub DrawSloperTwoBackPantDarts()
        Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt,
        BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = (LINELENGTH(CenterWaist, BSideWaist) / 3)
        Call Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Call Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Call Locate(MidDart2, CenterWaist, BDart / 2, LDart2)
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength

        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        ' Legs of 3.0 and 3.1 give RDartLen 0.1.
        RDartLen = LDartLen - RDartLen
        Call Locate(RDart2, DartPt2, -RDartLen, RDart2)

        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, BSideWaist)
    End Sub

    ''' <summary>
    ''' WildCut version of the two-dart back waist: dart 2 is trued first, then every waist, leg and
    ''' tip point is rotated about BSideHip by -gdWildCutAngle before drawing.
    ''' </summary>
    Friend Sub DrawSloperWildCutTwoBackPantDarts()
        Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt,
        BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = (LINELENGTH(CenterWaist, BSideWaist) / 3)
        Call Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Call Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Call Locate(MidDart2, CenterWaist, BDart / 2, LDart2)
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength

        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        RDartLen = LINELENGTH(RDart2, DartPt2)

        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen

        Call Locate(RDart2, DartPt2, -RDartLen, RDart2)
        dAngle = DEG2RAD(gdWildCutAngle)

        ' Rotation follows the truing; rotating all points by the same angle keeps the trued legs
        ' equal.
        LegLength = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
        LegLength = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)
        LegLength = LINELENGTH(BSideHip, LDart2)
        LinePt(BSideHip, LDart2, LegLength, -dAngle, LDart2)
        LegLength = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)
        LegLength = LINELENGTH(BSideHip, RDart2)
        LinePt(BSideHip, RDart2, LegLength, -dAngle, RDart2)

        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)
        LegLength = LINELENGTH(BSideHip, DartPt2)
        LinePt(BSideHip, DartPt2, LegLength, -dAngle, DartPt2)
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, BSideWaist)

    End Sub

    ''' <summary>
    ''' Three back darts: darts 2 and 3 are centred a third of the way in from each end of the waist
    ''' beyond dart 1, with every tip LBDartLength below CbWaistPt's level; only dart 2 has its legs
    ''' trued.
    ''' </summary>
    Friend Sub DrawSloperThreeBackPantDarts()
        Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt,
        BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = (LINELENGTH(CenterWaist, BSideWaist) / 3)

        Call Locate(BSideWaist, CenterWaist, LegLength, MidDart3)
        Call Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Call Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Call Locate(MidDart2, CenterWaist, BDart / 2, LDart2)
        ' The legs of dart 3 are laid out toward BSideWaist from MidDart3, which is why the signs
        ' are swapped compared with dart 2.
        Call Locate(MidDart3, BSideWaist, -(BDart / 2), LDart3)
        Call Locate(MidDart3, BSideWaist, BDart / 2, RDart3)

        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        DartPt3.X = MidDart3.X
        DartPt3.Y = CbWaistPt.Y - udtShell.LBDartLength

        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Call Locate(RDart2, DartPt2, -RDartLen, RDart2)
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, LDart3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(RDart3, BSideWaist)
    End Sub

    ''' <summary>
    ''' WildCut version of the three-dart back waist; every waist, leg and tip point is rotated
    ''' about BSideHip by -gdWildCutAngle after dart 2 is trued.
    ''' </summary>
    Friend Sub DrawSloperWildCutThreeBackPantDarts()
        Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt,
        BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = (LINELENGTH(CenterWaist, BSideWaist) / 3)

        Call Locate(BSideWaist, CenterWaist, LegLength, MidDart3)
        Call Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Call Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Call Locate(MidDart2, CenterWaist, BDart / 2, LDart2)
        Call Locate(MidDart3, BSideWaist, -(BDart / 2), LDart3)
        Call Locate(MidDart3, BSideWaist, BDart / 2, RDart3)

        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2))
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        DartPt3.X = MidDart3.X
        DartPt3.Y = CbWaistPt.Y - udtShell.LBDartLength

        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Call Locate(RDart2, DartPt2, -RDartLen, RDart2)

        dAngle = DEG2RAD(gdWildCutAngle)
        LegLength = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
        LegLength = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)

        LegLength = LINELENGTH(BSideHip, LDart2)
        LinePt(BSideHip, LDart2, LegLength, -dAngle, LDart2)

        LegLength = LINELENGTH(BSideHip, LDart3)
        LinePt(BSideHip, LDart3, LegLength, -dAngle, LDart3)

        LegLength = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)

        LegLength = LINELENGTH(BSideHip, RDart2)
        LinePt(BSideHip, RDart2, LegLength, -dAngle, RDart2)

        LegLength = LINELENGTH(BSideHip, RDart3)
        LinePt(BSideHip, RDart3, LegLength, -dAngle, RDart3)

        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)

        LegLength = LINELENGTH(BSideHip, DartPt2)
        LinePt(BSideHip, DartPt2, LegLength, -dAngle, DartPt2)

        LegLength = LINELENGTH(BSideHip, DartPt3)
        LinePt(BSideHip, DartPt3, LegLength, -dAngle, DartPt3)

        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)

        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, LDart3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(RDart3, BSideWaist)
    End Sub

    ''' <summary>
    ''' Shirt back shoulder dart from the sloper neck and shoulder points. The dart width is the
    ''' back shoulder's excess over dSloperFShlth, at least 0.25, so gbBackShoulderDart always ends
    ''' True here. The tip is 3 units from the shoulder midpoint toward (-gdBodyWidth, CbWaist), and
    ''' the left leg is moved so that neck, left leg and the rotated shoulder line up when the dart
    ''' is closed.
    ''' </summary>
    Friend Sub SloperBackShoulderDarts(CbWaist As Double)

        Call LocateMid(SloperBNeckPt, SloperBShoulderPt, MidShlth)
        Dim BAngle As Double = LINELENGTH(SloperBNeckPt, SloperBShoulderPt)
        ' A back of 5.2 against a front of 4.9 gives 0.3, split 0.15 to each side of the midpoint;
        ' a difference of 0.1, or a negative one, becomes 0.25.
        gdBShldDiff = BAngle - dSloperFShlth

        If gdBShldDiff >= 0.25 Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If

        If gbBackShoulderDart = True Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = CbWaist
            Call Locate(MidShlth, dpP0, 3, SloperBShoulderDtPt)
            Call Locate(MidShlth, SloperBNeckPt, gdBShldDiff / 2, SloperLeftDt)
            LegLength = LINELENGTH(SloperLeftDt, SloperBShoulderDtPt)
            Call Locate(MidShlth, SloperBShoulderPt, gdBShldDiff / 2, SloperRightDt)
            ' The right leg is pushed to the left leg's distance from the tip, so the angle taken
            ' next is the full dart angle.
            Call Locate(SloperBShoulderDtPt, SloperRightDt, LegLength, SloperRightDt)
            dAngle = CalcAngle(SloperBShoulderDtPt, SloperRightDt, SloperLeftDt)
            LegLength = LINELENGTH(SloperBShoulderDtPt, SloperBShoulderPt)
            ' Rotating the shoulder by the dart angle shows where it lies with the dart closed;
            ' the neck–NewBShldArm line crossed with the tip–left-leg line re-seats the left leg,
            ' and the right leg is then matched to it again.
            LinePt(SloperBShoulderDtPt, SloperBShoulderPt, LegLength, dAngle, NewBShldArm)
            FindInt(SloperBNeckPt, NewBShldArm, SloperLeftDt, SloperBShoulderDtPt, SloperLeftDt)
            LegLength = LINELENGTH(SloperBShoulderDtPt, SloperLeftDt)
            Call Locate(SloperBShoulderDtPt, SloperRightDt, LegLength, SloperRightDt)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the guide for the lower front armhole arc. With a positive BellyAdj, FArmDepth
    ''' (ByRef, so the caller's point) is rotated about ArmscyeTop by an angle from INCHtoRAD, and
    ''' the guide 0.25 below ArmscyeTop is turned with it. Otherwise the guide is 0.25 right of
    ''' FArmDepth when ChestCir is above 45, and 0.25 below ArmscyeTop for 45 or less.
    ''' </summary>
    Friend Sub GetSloperFrontLowerArmholePoint(ArmscyeTop As Point2d, ByRef FArmDepth As Point2d, ByRef LArmMid As Point2d)

        If udtShell.BellyAdj > 0 Then

            ' Reference point straight below ArmscyeTop at -udtSetting.FinLength; INCHtoRAD uses
            ' it with BellyAdj.
            dpP0.X = ArmscyeTop.X
            dpP0.Y = -udtSetting.FinLength

            dShellBellyAdjAngle = INCHtoRAD(ArmscyeTop, dpP0, udtShell.BellyAdj)

            LegLength = LINELENGTH(ArmscyeTop, FArmDepth)
            LinePt(ArmscyeTop, FArmDepth, LegLength, -dShellBellyAdjAngle, FArmDepth)

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            LinePt(ArmscyeTop, LArmMid, -0.25, -dShellBellyAdjAngle, LArmMid)

        Else

            If udtMeas.ChestCir > 45.0# Then
                LArmMid.X = FArmDepth.X + 0.25
                LArmMid.Y = FArmDepth.Y

            Else
                LArmMid.X = ArmscyeTop.X
                LArmMid.Y = ArmscyeTop.Y - 0.25

            End If

        End If

    End Sub

    ''' <summary>
    ''' Computes the shared neck and shoulder construction values that CalcSloperNeckShoulderPoints
    ''' reads, and returns udtMeas.Cb through the ByRef Cb.
    ''' </summary>
    Friend Sub CalcSloperNeckline(ByRef Cb As Double)

        ' FWidth 14 and NeckCir 15 give 15 / π ≈ 4.775 and (14 - 4.775) / 2 - 0.625 ≈ 3.99.
        dSloperShlth = System.Math.Round((((udtMeas.FWidth - udtMeas.NeckCir / 3.14159265358979) / 2) - 0.625), 2)

        Ff = udtMeas.Cf + 2.75 + udtShell.FNeckPoint
        FSw = udtMeas.FWidth / 2
        ' Shoulder height uses the slope as a hypotenuse over FSw; FShRise then fits dSloperShlth
        ' as a hypotenuse over the vertical rise RiseA, so dSloperShlth must be at least |RiseA|
        ' for Math.Sqrt to stay real.
        FShHt = Math.Sqrt(udtMeas.FSlope ^ 2 - FSw ^ 2) + udtShell.ShoulderHeight + udtShell.FShoulderPoint
        RiseA = Ff - FShHt
        RiseB = dSloperShlth ^ 2 - RiseA ^ 2
        FShRise = FSw - Math.Sqrt(RiseB)

        Depth = (udtMeas.Cf / 3) * 2
        Cb = udtMeas.Cb
        Fb = Cb + 1.0# + udtShell.BNeckPoint
        Bsw = udtMeas.BWidth / 2
        BShHt = Math.Sqrt(udtMeas.BSlope ^ 2 - (udtMeas.BWidth / 2) ^ 2) + udtShell.ShoulderHeight + udtShell.BShoulderPoint
        Neck = (((udtMeas.NeckCir + 1) / 2) - 1) / 2

        ' With tests on both signs, any nonzero split adds half its signed value: FNeckSplit
        ' changes FSw and FShRise, and BNeckSplit changes Bsw and Neck. FNeckSplit -1 reduces both
        ' FSw and FShRise by 0.5.
        If udtShell.FNeckSplit < 0.0# Then FSw += udtShell.FNeckSplit / 2
        If udtShell.FNeckSplit < 0.0# Then FShRise += udtShell.FNeckSplit / 2
        If udtShell.BNeckSplit > 0.0# Then Bsw += udtShell.BNeckSplit / 2
        If udtShell.BNeckSplit > 0.0# Then Neck += udtShell.BNeckSplit / 2
        If udtShell.FNeckSplit > 0.0# Then FSw += udtShell.FNeckSplit / 2
        If udtShell.FNeckSplit > 0.0# Then FShRise += udtShell.FNeckSplit / 2
        If udtShell.BNeckSplit < 0.0# Then Bsw += udtShell.BNeckSplit / 2
        If udtShell.BNeckSplit < 0.0# Then Neck += udtShell.BNeckSplit / 2

    End Sub

    ''' <summary>
    ''' Turns the CalcSloperNeckline results into the four sloper points and must run after it. Each
    ''' neck point is moved udtShell.NeckWidth along the line from its raw neck point toward the
    ''' matching shoulder point, and the shoulder points are set from the width and height values.
    ''' </summary>
    Friend Sub CalcSloperNeckShoulderPoints()

        Dim FNeckPt As Point2d, BNeckPt As Point2d
        Dim NecklineFrontPt As Point2d, NecklineBackPt As Point2d

        FNeckPt.X = -FShRise
        FNeckPt.Y = Ff

        NecklineFrontPt.X = -FSw
        NecklineFrontPt.Y = FShHt

        ' The back neck starts 0.25 less than Neck in from -gdBodyWidth, at height Fb.
        BNeckPt.X = -(gdBodyWidth - (Neck - 0.25))
        BNeckPt.Y = Fb
        NecklineBackPt.X = -(gdBodyWidth - Bsw)
        NecklineBackPt.Y = BShHt

        Call Locate(FNeckPt, NecklineFrontPt, udtShell.NeckWidth, SloperFNeckPt)
        Call Locate(BNeckPt, NecklineBackPt, udtShell.NeckWidth, SloperBNeckPt)

        SloperFShoulderPt.X = -FSw
        SloperFShoulderPt.Y = FShHt

        SloperBShoulderPt.X = NecklineBackPt.X
        SloperBShoulderPt.Y = NecklineBackPt.Y

    End Sub

End Module
