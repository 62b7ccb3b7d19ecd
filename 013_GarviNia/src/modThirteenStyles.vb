' Drafts the front and back pattern pieces for a cyclas style and a ThirteenLateGown style,
' working in a frame where the side waist points sit at Y = 0, the hems sit at -FinLength and
' centre front is X = 0. Each routine derives its key points, draws lines and arcs on layer 100
' for the front or layer 104 for the back, and adds seam allowance when SeamAll is positive. Each
' back routine then moves layer 104 sideways and stores that shift in gdBackXOffset. The gown back
' reads gdFShLth and gdFSideseamLength, which only the gown front sets, so the front must be
' drafted first.
Option Strict Off
Option Explicit On
Module modThirteenStyles
    ''' <summary>
    ''' Module-level scratch points and sizes shared by all four routines; each routine overwrites
    ''' the ones it uses, so none of them carries a value from one routine into the next.
    ''' </summary>
    Dim BArmDepth As modStructures.Point2d
    Dim CfHem As modStructures.Point2d
    Dim CbHem As modStructures.Point2d
    Dim FSideHem As modStructures.Point2d
    Dim BSideHem As modStructures.Point2d
    Dim FArmDepth As modStructures.Point2d
    Dim NeckPt As modStructures.Point2d
    Dim ShoulderPt As modStructures.Point2d
    Dim BSideWaist As modStructures.Point2d
    Dim TopWristPt As modStructures.Point2d
    Dim BottomWristPt As modStructures.Point2d
    Dim BHip As Double
    Dim BChest As Double
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim dAngle As Double
    Dim FChest As Double
    Dim Depth As Double
    Dim FHip As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FSideWaist As modStructures.Point2d
    Dim P1 As modStructures.Point2d
    Dim P2 As modStructures.Point2d
    Dim P3 As modStructures.Point2d
    Dim LegLength As Double

    Friend Sub CyclasFront()
        Try
            Call gActiveCAD.SetLayer(-1, 100)
            Call gActiveCAD.SetColor(-1, colUFront)
            FrontFinLength = -udtSetting.FinLength

            Call GetFrontChestHipStraight(FChest, FHip)

            Call DrawNecklineFront(0.0#, FrontFinLength, 0.0#, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The armhole depth hangs half of (bicep + 2) below the shoulder; for example, a
            ' shoulder at Y 17 and a bicep of 12 give 17 - 7 = 10, and an Armdrop of 1 then puts
            ' FArmDepth at Y 9.
            Depth = ShoulderPt.Y - (udtMeas.Bicep + 2) / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength

            CfHem.X = 0#
            CfHem.Y = FrontFinLength

            ' Stored globally because the gown back routine reuses this front shoulder length for
            ' its own sleeve layout.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Call AddLineBP(NeckPt, ShoulderPt)
            dpP0.X = ShoulderPt.X
            ' The arc's middle point sits 0.25 directly below the shoulder, so the armhole curve
            ' is fixed by the shoulder end.
            dpP0.Y = ShoulderPt.Y - 0.25
            Call AddArcBP(FArmDepth, dpP0, ShoulderPt)

            Call RectangleMarking(FArmDepth)

            LegLength = LINELENGTH(FArmDepth, FSideHem)
            ' INCHtoRAD turns the HemFlare distance into an angle, and LinePt swings the side hem
            ' by that angle while keeping the original leg length.
            dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)
            Call LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
            Call AddLineBP(FArmDepth, FSideHem)

            ' The hem arc's middle point lies 0.25 from centre front toward the side.
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            Call AddArcBP(CfHem, dpP1, FSideHem)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
        End Sub

    Friend Sub CyclasBack()
        Call gActiveCAD.SetLayer(-1, 104)
        Call gActiveCAD.SetColor(-1, colUBack)

        ' The centre back hem lies TrainLength below this side-hem level, so the neckline routine
        ' receives the longer combined length.
        BackFinLength = -udtSetting.FinLength
        Call GetBackChestHipStraight(BChest, BHip)

        Call DrawNecklineBack(-(udtSetting.FinLength + udtSetting.TrainLength), 104, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Depth = ShoulderPt.Y - (udtMeas.Bicep + 2) / 2
        ' The back is laid out from centre back at -gdBodyWidth, with its side to the right of
        ' centre back, the opposite of the front.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = 0
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength - udtSetting.TrainLength

        Call AddLineBP(NeckPt, ShoulderPt)
        dpP0.X = ShoulderPt.X
        dpP0.Y = ShoulderPt.Y - 0.25
        Call AddArcBP(BArmDepth, dpP0, ShoulderPt)
        Call RectangleMarking(BArmDepth)
        LegLength = LINELENGTH(BArmDepth, BSideHem)
        dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare)
        ' The rotation is +dAngle here but -dAngle on the front, because the back's side seam
        ' faces the other way, so each flare swings the hem away from its own centre line.
        Call LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)

        Call AddLineBP(BArmDepth, BSideHem)
        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        Call AddArcBP(CbHem, dpP1, BSideHem)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(104, colUBack, True)
        End If

        'separate the pieces
        dpP0.X = -((gdBodyWidth + BSideHem.X) * 2)
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    Friend Sub ThirteenLateGownFront()
        Try
            Call gActiveCAD.SetLayer(-1, 100)
            Call gActiveCAD.SetColor(-1, colUFront)

            FrontFinLength = -udtSetting.FinLength
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            Call GetWaist(FWaist, BWaist)

            Call GetHip(FHip, BHip)

            Call DrawNecklineFront(0.0#, FrontFinLength, 0.0#, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The gown takes its armhole depth from two thirds of the Cf measure; for example, a
            ' Cf of 15 gives Depth 10 before Armdrop is taken off.
            Depth = udtMeas.Cf / 3 * 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = 0#
            CfHem.Y = FrontFinLength

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' The sleeve runs straight on from the shoulder line, so TopWristPt sits SleeveLength
            ' + 6 + shoulder length from the neck along the neck-to-shoulder direction.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            ' BottomWristPt is first placed half the hem circumference back toward the neck, then
            ' turned by gdRAngle about TopWristPt to give the wrist edge.
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            Call AddLineBP(NeckPt, TopWristPt)
            ' TopWristPt lies on the ray from the neck through the shoulder, so measuring the
            ' shoulder length along it lands on the same shoulder point, which then receives the
            ' marker.
            Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            Call FilledRectangleMarking(ShoulderPt)
            Call AddLineBP(TopWristPt, BottomWristPt)
            ' The wrist edge spans half the sleeve hem, so doubling it gives the full finished
            ' wrist stored globally.
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2

            LegLength = LINELENGTH(FSideWaist, FSideHem)
            dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
            Call LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)

            ' The underarm curve runs from P2, half of HipDepth below the waist, through P1,
            ' midway between the armhole depth and the waist, up to P3.
            Call LocateMid(FArmDepth, FSideWaist, P1)
            Call Locate(FSideWaist, FSideHem, udtSetting.HipDepth / 2, P2)
            Call AddLineBP(P2, FSideHem)
            ' The gown back trims its side seam to this length so that the two side seams match.
            gdFSideseamLength = LINELENGTH(P2, FSideHem)

            ' P3 sits 3 to the outside of the armhole point and joins the underarm curve to the
            ' sleeve's lower edge.
            P3.X = FArmDepth.X - 3
            P3.Y = FArmDepth.Y

            dpP0.X = BottomWristPt.X + 0.25
            dpP0.Y = BottomWristPt.Y
            Call AddArcBP(BottomWristPt, dpP0, P3)
            Call AddArcBP(P2, P1, P3)

            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            Call AddArcBP(CfHem, dpP1, FSideHem)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Friend Sub ThirteenLateGownBack()
        Call gActiveCAD.SetLayer(-1, 104)
        Call gActiveCAD.SetColor(-1, colUBack)

        BackFinLength = -udtSetting.FinLength
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        Call GetWaist(FWaist, BWaist)

        Call GetHip(FHip, BHip)

        ' BackFinLength is lengthened by the train only for the neckline call, then restored so
        ' that the side hem points use the plain finished length.
        BackFinLength = -(udtSetting.FinLength + udtSetting.TrainLength)
        Call DrawNecklineBack(BackFinLength, 104, colUBack)
        BackFinLength = -udtSetting.FinLength

        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength - udtSetting.TrainLength

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' This uses gdFShLth from the gown front, so the back sleeve has the same length as the
        ' front sleeve.
        Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Call AddLineBP(NeckPt, TopWristPt)
        Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        Call FilledRectangleMarking(ShoulderPt)
        ' The back's wrist point is located toward the shoulder and turned by +gdRAngle, the
        ' opposite way to the front's, which mirrors the sleeve.
        Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        Call AddLineBP(TopWristPt, BottomWristPt)

        LegLength = LINELENGTH(BArmDepth, BSideHem)
        dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare)
        Call LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)

        Call LocateMid(BArmDepth, BSideWaist, P1)
        Call Locate(BSideWaist, BSideHem, udtSetting.HipDepth / 2, P2)

        ' The flared side hem is pulled back along the seam so that P2 to BSideHem equals the
        ' front's measured side seam.
        Call Locate(P2, BSideHem, gdFSideseamLength, BSideHem)

        Call AddLineBP(P2, BSideHem)
        ' P3 sits 3 to the outside of the back armhole point, toward the sleeve, because the
        ' back's side lies to the right of centre back.
        P3.X = BArmDepth.X + 3
        P3.Y = BArmDepth.Y

        dpP0.X = BottomWristPt.X - 0.25
        dpP0.Y = BottomWristPt.Y
        Call AddArcBP(BottomWristPt, dpP0, P3)
        Call AddArcBP(P2, P1, P3)

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        Call AddArcBP(CbHem, dpP1, BSideHem)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(104, colUBack, True)
        End If

        'separate the pieces
        dpP0.X = -((udtSetting.SleeveLength + 12) * 2)
        dpP0.Y = 0

        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
