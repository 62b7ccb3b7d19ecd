''' <summary>
''' Drafts infant outerwear pattern pieces (a cape, a plain shrug and an overlapping shrug) as CAD
''' lines and arcs, with fronts on layer 100 and backs on layer 104. Each routine computes points
''' from the measurement and setting structures, draws through shared drawing helpers, optionally
''' adds seam allowances, labels the piece and passes the back layer to SeparatePieces. The
''' module-level points and sizes are scratch state shared between routines. InfantShrugBack reads
''' FChest, the front neck point, the back neck point's X and the sleeve length left by a shrug
''' front routine, so it must run after one of them.
''' </summary>
Module modInfantJackets
    ' ** Jackets, Coats, Outerwear, Raincoats, Overcoats **

    ' ***  PRIVATE VARIABLES ***
    ' ** Measurements **
    ' ** Others **
    Private TopWristPt, BotWristPt, BArmDepth, SideHem As Point2d
    ''' <summary>
    ''' Scratch points, overwritten before every segment; no value carries from one drawing step to
    ''' the next.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As Point2d
    Private FChest, BChest, FSw, Depth, HemAllowance As Double
    Private Bsw, BShHt As Double
    Private LegLength As Double
    Private P0, P1, P2 As Point2d
    Private FinLength As Integer
    Private FHip As Double
    Private FArmDepth As Point2d

    Friend Sub InfantCape()
        Try
            GetFrontChestHip(FChest, FHip)
            ' Negated so the hem sits below the y = 0 reference, while the armhole depth (Depth)
            ' is positive and lies above it.
            FinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.HemWidth
            Depth = udtMeas.Cb * 0.44
            ' Front underarm half-width is a quarter more than the front chest, e.g. FChest 6
            ' gives BChest 7.5.
            BChest = FChest + FChest / 4
            Bsw = udtMeas.BWidth / 2 + gdDesignEase
            ' Shoulder rise by Pythagoras, with the back slope as hypotenuse and half the back
            ' width as base, plus a third of the design ease; if the half width exceeds the slope,
            ' Sqrt returns NaN and the back shoulder point becomes NaN.
            BShHt = System.Math.Sqrt(System.Math.Pow(gdBSlope, 2) - System.Math.Pow(udtMeas.BWidth / 2, 2)) + gdDesignEase / 3
            ' ** Front **
            FArmDepth.X = 0 - BChest
            FArmDepth.Y = Depth
            DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' ** NECK TO SHOULDER **
            AddLineBP(gdpFNeckPt, gdpFShldPt)
            ' The front shoulder length is kept so the back shoulder can be drawn to the same
            ' length.
            gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)
            ' ** ARMHOLE **
            dpP1.X = 0 - (BChest - 0.25)
            dpP1.Y = Depth + 1
            AddArcBP(gdpFShldPt, dpP1, FArmDepth)
            ' ** SIDE SEAMS **
            dpP1.X = 0 - (BChest + 1)
            dpP1.Y = FinLength
            Locate(dpP1, FArmDepth, 0.5, SideHem)
            AddLineBP(FArmDepth, SideHem)
            ' ** HEMLINE **
            dpP2.X = 0
            ' The center-front hem drops by CfExtension, so the hem curves down from the side seam
            ' toward center front.
            dpP2.Y = FinLength - udtSetting.CfExtension
            dpP1.X = -0.25
            dpP1.Y = FinLength - udtSetting.CfExtension
            DrawHemlineCurve(SideHem, dpP1, dpP2)
            dpP0.X = 0 - (BChest - 4)
            dpP0.Y = 2
            dpP1.X = 0 - (BChest - 4)
            dpP1.Y = -1
            DrawMarkings(dpP0, dpP1)
            ' ** SIDE SEAMS WITH SEAM ALLOWANCE **
            If udtSetting.SeamAll > 0 Then
                Locate(FArmDepth, SideHem, udtSetting.SeamAll, P0)
                LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, P0)
                Locate(SideHem, FArmDepth, udtSetting.SeamAll, P1)
                LinePt(SideHem, P1, udtSetting.SeamAll, gdRAngle, P1)
                Locate(P1, P0, -udtSetting.HemWidth, P0)
                Locate(SideHem, FArmDepth, -udtSetting.HemWidth, P2)
                DrawHemlineSeam(P0, P1)
                ' ** HEMLINE WITH SEAM ALLOWANCE **
                dpP2.X = 0
                dpP2.Y = FinLength - udtSetting.CfExtension - udtSetting.HemWidth
                dpP1.X = -3
                dpP1.Y = FinLength - udtSetting.CfExtension - udtSetting.HemWidth
                DrawHemlineSeamCurve(P2, dpP1, dpP2)
                DrawHemlineSeam(P2, P0)
                AddSeams(100, colUFront, True)
            End If
            ' The label goes 2 units inside the underarm at armhole depth; the front uses
            ' DrawStyleText and the back uses DrawText.
            dpP0.X = 0 - (BChest - 2)
            dpP0.Y = Depth
            gsPieceName = "Cape Front"
            DrawStyleText(dpP0, 100)
            ' ** BACK **
            DrawNecklineBack(FinLength, HemAllowance, 104, colUBack)
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            ' ** SHOULDER **
            BArmDepth.X = 0 - (gdBodyWidth - BChest)
            BArmDepth.Y = Depth
            dpP1.X = 0 - (gdBodyWidth - Bsw)
            dpP1.Y = BShHt
            ' The back shoulder aims at the back width and rise point but takes the front
            ' shoulder's length from gdFShLth.
            Locate(gdpBNeckPt, dpP1, gdFShLth, gdpBShldPt)
            AddLineBP(gdpBNeckPt, gdpBShldPt)
            ' ** ARMHOLE **
            dpP1.X = 0 - (gdBodyWidth - (BChest - 0.25))
            dpP1.Y = Depth + 1
            AddArcBP(gdpBShldPt, dpP1, BArmDepth)
            ' ** SIDE SEAM **
            dpP1.X = 0 - (gdBodyWidth - (BChest + 1))
            dpP1.Y = FinLength
            Locate(dpP1, BArmDepth, 0.5, SideHem)
            AddLineBP(BArmDepth, SideHem)
            ' ** HEMLINE **
            dpP2.X = 0 - gdBodyWidth
            dpP2.Y = FinLength
            dpP1.X = 0 - (gdBodyWidth - 3)
            dpP1.Y = FinLength
            DrawHemlineCurve(SideHem, dpP1, dpP2)
            ' ** SIDE SEAMS WITH SEAM ALLOWANCE **
            If udtSetting.SeamAll > 0 Then
                Locate(BArmDepth, SideHem, udtSetting.SeamAll, P0)
                LinePt(BArmDepth, P0, udtSetting.SeamAll, gdRAngle, P0)
                Locate(SideHem, BArmDepth, udtSetting.SeamAll, P1)
                LinePt(SideHem, P1, udtSetting.SeamAll, -gdRAngle, P1)
                Locate(P1, P0, -udtSetting.HemWidth, P0)
                Locate(SideHem, BArmDepth, -udtSetting.HemWidth, P2)
                DrawHemlineSeam(P0, P1)
                ' ** HEMLINE WITH SEAM ALLOWANCE **
                dpP2.X = 0 - gdBodyWidth
                dpP2.Y = FinLength - udtSetting.HemWidth
                dpP1.X = 0 - (gdBodyWidth - 3)
                dpP1.Y = FinLength - udtSetting.HemWidth
                DrawHemlineSeamCurve(P2, dpP1, dpP2)
                DrawHemlineSeam(P2, P0)
                AddSeams(104, colUBack, True)
            End If
            dpP0.X = 0 - (gdBodyWidth - 2)
            dpP0.Y = Depth
            gsPieceName = "Cape Back"
            DrawText(dpP0, 104)
            ' Layer 104 goes to SeparatePieces with a fixed x of -8; the shrug back computes its
            ' value from the body width and sleeve length instead.
            dpP0.X = -8
            dpP0.Y = 0
            SeparatePieces(104, dpP0)
        Catch ex As Exception
            ' Errors are reported under this method's name; pieces already added stay drawn.
            Dim ProcedureName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcedureName, ex)
        End Try
    End Sub

    Friend Sub InfantShrugFront()
        Try
            ' ** BEGIN SHRUG FRONT **
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' ** Calculate Neckline **
            CalcNeckline()
            CalcNeckShoulderPoints()
            ' ** CHEST **
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            ' Depth is set here but not read anywhere in the shrug drawing.
            Depth = udtMeas.Cb * 0.44
            ' ** SLEEVE **
            Dim SleHem As Double = udtSetting.SleeveHemCir / 2
            ' The default is written back into udtSetting, so InfantShrugBack, which reads
            ' SleeveLength without checking it, uses the same length.
            If udtSetting.SleeveLength = 0 Then udtSetting.SleeveLength = gdShWrist
            Dim SleLen As Double = udtSetting.SleeveLength
            dpP1.X = gdpFNeckPt.X
            dpP1.Y = gdpFNeckPt.Y - 0.25
            ' The underarm point sits at chest width and at a third of the neck point's height.
            dpP2.X = -FChest
            dpP2.Y = gdpFNeckPt.Y / 3
            AddArcBP(gdpFNeckPt, dpP1, dpP2)
            ' The overarm runs horizontally from the neck point for shoulder plus sleeve length,
            ' e.g. ShLth 3 and SleLen 7 put the wrist 10 units left.
            TopWristPt.X = gdpFNeckPt.X - (udtMeas.ShLth + SleLen)
            TopWristPt.Y = gdpFNeckPt.Y
            AddLineBP(gdpFNeckPt, TopWristPt)
            ' ** MEASURED SLEEVE LENGTH **
            gdSleeveOverarmLength = LINELENGTH(gdpFNeckPt, TopWristPt)
            BotWristPt.X = gdpFNeckPt.X - (udtMeas.ShLth + SleLen)
            ' The wrist opening uses half the sleeve hem circumference because the front and back
            ' each carry half.
            BotWristPt.Y = gdpFNeckPt.Y - SleHem
            AddLineBP(TopWristPt, BotWristPt)
            dpP1.X = BotWristPt.X + 0.25
            dpP1.Y = BotWristPt.Y
            dpP2.X = -FChest
            dpP2.Y = gdpFNeckPt.Y / 3
            AddArcBP(dpP2, dpP1, BotWristPt)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            dpP0.X = -4
            dpP0.Y = gdpBNeckPt.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' ** BEGIN SHRUG BACK **
            InfantShrugBack()
        Catch ex As Exception
            Dim ProcedureName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcedureName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back as a mirror of the front, with the sleeve going right from the back neck
    ''' point and center back at x = -gdBodyWidth.
    ''' </summary>
    Friend Sub InfantShrugBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Dim SleHem As Double = udtSetting.SleeveHemCir / 2
        Dim SleLen As Double = udtSetting.SleeveLength
        ' ** NECK TO SHOULDER BACK **
        Dim BCBCent As Double = udtMeas.Cb
        ' Levels the back neck with the front so both sleeves share the same overarm height.
        gdpBNeckPt.Y = gdpFNeckPt.Y
        ' The center back line runs from underarm height up to the back neck depth below the Cb
        ' measurement.
        dpP0.X = 0 - gdBodyWidth
        dpP0.Y = gdpFNeckPt.Y / 3
        dpP1.X = 0 - gdBodyWidth
        dpP1.Y = BCBCent - udtSetting.BNeckDepth
        AddLineBP(dpP0, dpP1)
        ' ** BACK NECKLINE **
        dpP0.X = 0 - gdBodyWidth
        dpP0.Y = BCBCent - udtSetting.BNeckDepth
        dpP1.X = 0 - (gdBodyWidth - 0.5)
        dpP1.Y = BCBCent - udtSetting.BNeckDepth
        AddArcBP(dpP0, dpP1, gdpBNeckPt)
        ' ** SLEEVE **
        TopWristPt.X = gdpBNeckPt.X + (udtMeas.ShLth + SleLen)
        TopWristPt.Y = gdpBNeckPt.Y
        AddLineBP(gdpBNeckPt, TopWristPt)
        BotWristPt.X = gdpBNeckPt.X + (udtMeas.ShLth + SleLen)
        BotWristPt.Y = gdpBNeckPt.Y - SleHem
        AddLineBP(TopWristPt, BotWristPt)
        dpP1.X = BotWristPt.X - 0.25
        dpP1.Y = BotWristPt.Y
        ' The back underarm lies FChest in from center back, matching the front's chest width.
        dpP2.X = 0 - (gdBodyWidth - FChest)
        dpP2.Y = gdpFNeckPt.Y / 3
        AddArcBP(BotWristPt, dpP1, dpP2)
        ' ** HEM LINE **
        dpP0.X = 0 - (gdBodyWidth - FChest)
        dpP0.Y = gdpFNeckPt.Y / 3
        dpP1.X = 0 - gdBodyWidth
        dpP1.Y = gdpFNeckPt.Y / 3
        AddLineBP(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        dpP0.X = 0 - (gdBodyWidth - 2)
        dpP0.Y = gdpBNeckPt.Y - 1
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        ' The value is the body width plus the full shoulder-and-sleeve span, e.g. gdBodyWidth 12,
        ' ShLth 3 and SleLen 7 give -22.
        dpP0.X = -(gdBodyWidth + (udtMeas.ShLth + SleLen))
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
    End Sub

    Friend Sub InfantOverlapShrugFront()
        'BEGIN SHRUG FRONT
        Dim SleHem, SleLenth, ArmScye, ShoulderLength As Double
        Dim NeckDepth, PPt1Y, ShHt As Double
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            'front chest calculations
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            FSw = udtMeas.FWidth / 2
            ' Shoulder height from the front slope as hypotenuse and half the front width as base.
            ShHt = System.Math.Sqrt(System.Math.Pow(gdFSlope, 2) - System.Math.Pow(FSw, 2))
            'pythagorus right angle measures - 1:hypotenuse 2 & 3: base and sleeve length
            PPt1Y = udtMeas.Cf + 1.5 - ShHt
            ShoulderLength = (System.Math.Pow(udtMeas.ShLth, 2) - System.Math.Pow(PPt1Y, 2))
            ArmScye = FSw - System.Math.Sqrt(ShoulderLength)
            Depth = udtMeas.Cb * 0.44

            dpP0.X = -ArmScye
            dpP0.Y = udtMeas.Cf + 1.5
            dpP1.X = -FSw
            dpP1.Y = ShHt
            ' The neck point is found with Locate from the armscye point at neck level toward the
            ' shoulder point, using NeckWidth.
            Locate(dpP0, dpP1, udtSetting.NeckWidth, gdpFNeckPt)
            ' InfantShrugBack starts the back sleeve from the back neck point: it mirrors the front's
            ' from center back, level with it.
            gdpBNeckPt.X = -(gdBodyWidth + gdpFNeckPt.X)
            gdpBNeckPt.Y = gdpFNeckPt.Y
            SleHem = udtSetting.SleeveHemCir / 2
            If udtSetting.SleeveLength = 0 Then udtSetting.SleeveLength = gdShWrist
            SleLenth = udtSetting.SleeveLength
            NeckDepth = udtMeas.Cf - udtSetting.FNeckDepth
            'front neck line
            dpP0.X = 0
            dpP0.Y = NeckDepth
            dpP1.X = 0
            dpP1.Y = NeckDepth - 5
            DrawMarkings(dpP0, dpP1)
            'neck line shoulder
            dpP0.X = 0
            dpP0.Y = NeckDepth
            ' When FNeckWidth is above 0.25, these x values lie right of x = 0, beyond the center
            ' line marked above.
            dpP1.X = -0.25 + udtSetting.FNeckWidth
            dpP1.Y = NeckDepth
            AddLineBP(dpP0, dpP1)
            LegLength = LINELENGTH(dpP0, dpP1)

            'front neck curve
            dpP0.X = -0.25 + udtSetting.FNeckWidth
            dpP0.Y = NeckDepth
            dpP1.X = -0.5 + udtSetting.FNeckWidth
            dpP1.Y = NeckDepth + udtSetting.FNeckHeight
            AddArcBP(dpP0, dpP1, gdpFNeckPt)
            ' The neckline length counts both the arc and the straight leg drawn before it.
            gdFNeckLength = LENGTHOFARC(dpP0, dpP1, gdpFNeckPt) + LegLength

            'shoulder to underarm
            dpP0.X = 0
            dpP0.Y = NeckDepth
            dpP1.X = 4
            dpP1.Y = NeckDepth - 0.75
            AddLineBP(dpP0, dpP1)
            dpP0.X = 4
            dpP0.Y = NeckDepth - 0.75
            dpP1.X = -(FChest - 0.25)
            dpP1.Y = gdpFNeckPt.Y / 3
            dpP2.X = -FChest
            dpP2.Y = gdpFNeckPt.Y / 3
            AddArcBP(dpP0, dpP1, dpP2)
            dpP1.X = gdpFNeckPt.X - (udtMeas.ShLth + SleLenth)
            dpP1.Y = gdpFNeckPt.Y
            AddLineBP(gdpFNeckPt, dpP1)

            'begin of sleeve
            dpP0.X = gdpFNeckPt.X - (udtMeas.ShLth + SleLenth)
            dpP0.Y = gdpFNeckPt.Y
            dpP1.X = gdpFNeckPt.X - (udtMeas.ShLth + SleLenth)
            dpP1.Y = gdpFNeckPt.Y - SleHem
            AddLineBP(dpP0, dpP1)

            'sleeve hem/ wrist line
            dpP0.X = gdpFNeckPt.X - (udtMeas.ShLth + SleLenth)
            dpP0.Y = gdpFNeckPt.Y - SleHem
            ' The wrist line ends at x = -(FChest + 4 + SleHem), where the underarm arc begins.
            dpP1.X = -(FChest + 4 + SleHem)
            dpP1.Y = gdpFNeckPt.Y - SleHem
            AddLineBP(dpP0, dpP1)

            'front armscye
            dpP0.X = -(FChest + 4 + SleHem)
            dpP0.Y = gdpFNeckPt.Y - SleHem
            dpP1.X = -FChest
            dpP1.Y = gdpFNeckPt.Y / 3 + 0.25
            dpP1.X = -(FChest + 4 + SleHem - 0.25)
            dpP1.Y = gdpFNeckPt.Y - SleHem
            dpP2.X = -FChest
            dpP2.Y = gdpFNeckPt.Y / 3
            ' The arc runs from the underarm to the wrist-line end, with its middle point 0.25 in
            ' from that end.
            AddArcBP(dpP2, dpP1, dpP0)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            ' The label is placed from the back neck height set earlier in this routine.
            dpP0.X = -8
            dpP0.Y = gdpBNeckPt.Y - 4

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'start of back calculations
            InfantShrugBack()

        Catch ex As Exception
            Dim ProcedureName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcedureName, ex)
        End Try
    End Sub

End Module
