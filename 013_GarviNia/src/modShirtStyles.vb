''' <summary>
''' Builds flat pattern outlines for several shirt, caftan, tie-top, waistband-top and blouse
''' styles. It computes points from udtMeas, udtSetting and udtStyle and hands them to shared line,
''' arc, marking, seam and layout helpers. Front pieces extend from X = 0 toward negative X, and
''' back pieces extend from X = -gdBodyWidth toward positive X. Side-waist points sit on Y = 0 and
''' hems at negative Y. Most front routines end by calling a back routine, and that back reads
''' fields the front left behind (such as Depth, gdFShLth, gdFSideseamLength, FArmDepth and the
''' front yoke points), so it depends on the front having run first. Routines named with Front wrap
''' their work in a Try that reports through GeneralError; the rest have no handler.
''' </summary>
Module modShirtStyles

    ''' <summary>
    ''' NeckPt through colLayerColor are module-wide working values that no routine resets on entry.
    ''' Each routine overwrites the ones it needs, and a back routine or DressShirtYoke reads what
    ''' the front left, so changing the call order changes the geometry.
    ''' </summary>
    Dim NeckPt As modStructures.Point2d
    Dim BNeckPt As modStructures.Point2d
    Dim ArmscyeBottom As modStructures.Point2d
    Dim ShoulderRight As modStructures.Point2d
    Dim ShoulderLeft As modStructures.Point2d
    Dim FSideHem As modStructures.Point2d
    Dim BSideHem As modStructures.Point2d
    Dim WaistRightDart As modStructures.Point2d
    Dim WaistLeftDart As modStructures.Point2d
    ''' <summary>
    ''' Waist dart widths from GetFrontDartWidth and GetBackDartWidth; the princess routines place
    ''' each dart leg half of this width either side of the dart point's X.
    ''' </summary>
    Dim FWDart As Double
    Dim BWDart As Double
    Dim CfNeckPt As modStructures.Point2d
    Dim bReturnVal As Boolean
    Dim ShoulderPt As modStructures.Point2d
    Dim BShoulderPt As modStructures.Point2d
    Dim FUDartPoint As modStructures.Point2d
    Dim FLDartPoint As modStructures.Point2d
    Dim BUDartPoint As modStructures.Point2d
    Dim BLDartPoint As modStructures.Point2d
    Dim SideTop As modStructures.Point2d
    Dim SideBottom As modStructures.Point2d
    Dim SideDartCenter As modStructures.Point2d
    Dim SideDartPt As modStructures.Point2d
    Dim SideDartAngle As Double
    ''' <summary>
    ''' Scratch term in the Depth formula of the waistband and blouse routines; nothing reads it
    ''' after Depth has been reduced by it.
    ''' </summary>
    Dim CbWaist As Double
    ''' <summary>
    ''' Filled by BustCupAdjustment where that is called; several routines add twice this value to a
    ''' height, so a value of 0.25 shifts a point by 0.5.
    ''' </summary>
    Dim BustAdj As Double
    Dim FExtension As Double
    Dim BExtension As Double
    Dim ArmscyeTop As modStructures.Point2d
    Dim UarmMid As modStructures.Point2d
    Dim LArmMid As modStructures.Point2d
    Dim BYokeArmPt As modStructures.Point2d
    Dim BArmDepth As modStructures.Point2d
    Dim BSideWaist As modStructures.Point2d
    Dim FSideWaist As modStructures.Point2d
    ''' <summary>
    ''' Horizontal gap between the front and back shoulder points, set in DressShirtYoke and used to
    ''' shift the front yoke points over to the back piece.
    ''' </summary>
    Dim FXOffset As Double
    Dim FYokeNeck As modStructures.Point2d
    Dim FYokeArm As modStructures.Point2d
    Dim FArmDepth As modStructures.Point2d
    ''' <summary>
    ''' Throwaway points reassigned before nearly every helper call; a value here is only meaningful
    ''' until the next assignment, and dpP0 is also reused to carry separation offsets.
    ''' </summary>
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim dpP2 As modStructures.Point2d
    Dim FChest As Double
    Dim BChest As Double
    Dim Depth As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FHip As Double
    Dim BHip As Double
    ''' <summary>
    ''' dAngle and LegLength hold the turn angle and the radius used when DressShirtYoke rotates the
    ''' front yoke points around BShoulderPt.
    ''' </summary>
    Dim dAngle As Double
    Dim LegLength As Double
    ''' <summary>
    ''' Results from Locate, LocateMid, LocatePtArc and LinePt, each used as an end or middle point
    ''' for the line or arc that follows.
    ''' </summary>
    Dim P0 As modStructures.Point2d
    Dim P1 As modStructures.Point2d
    Dim P2 As modStructures.Point2d
    ''' <summary>
    ''' Hem heights filled by reference from GetSkirtFinLength, GetDressWaistLength or
    ''' GetEmpireFinLength. Some routines overwrite them with -udtSetting.FinLength or a fixed
    ''' negative number, which keeps hems below the Y = 0 side-waist line.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double
    ''' <summary>
    ''' Starts at -1; each GetLayer call fills it together with colLayerColor. The pair is handed on
    ''' to DrawSheathFrontSkirt, DrawSheathBackSkirt and DrawShirtYokeFrontNeckline.
    ''' </summary>
    Dim iLayerNum As Integer = -1
    Dim colLayerColor As Color

#Region "Casual Shirt"
    ''' <summary>
    ''' Drafts the casual shirt front: a shoulder lengthened by 5, a sleeve edge dropping 10 below
    ''' it, and a curved side to the side-waist point, followed by optional darts and skirt, the
    ''' title, the seams and finally the back. An exception here or inside CasualShirtBack lands in
    ''' this Catch and is reported under this method's name, because GetCurrentMethod runs in the
    ''' Catch.
    ''' </summary>
    Friend Sub CasualShirtFront()
        'Creates front casual shirts.

        Try

            ' Call routine to get front side waist length
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            ' GetTShirtChest fills all four widths by reference; when WaistFit is 1, FHip is
            ' replaced just below by GetHip.
            GetTShirtChest(FChest, BChest, FHip, BHip)

            ' Depth only positions the title on this piece. Example: Cf 16 and DartPtVert 1 give
            ' 16 + 2.75 - 1 + 2 = 19.75.
            Depth = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + 2

            SideDartAngle = 0

            ' With WaistFit 1, the side point sits 0.75 inside the hip width, so FHip 10 puts it
            ' at X = -9.25. Otherwise it drops straight from the chest width.
            If udtStyle.WaistFit = 1 Then
                GetWaist(FWaist, BWaist)
                GetHip(FHip, BHip)
                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = 0
            Else
                FSideWaist.X = -FChest
                FSideWaist.Y = 0
                ' FHip is negative here. For WaistFit 2 it is set back to |FSideWaist.X| further
                ' down, which equals FChest, before the skirt is drawn.
                FHip = -FChest
            End If
            ' The front globals are captured here, before the WaistFit 2 reset of FHip, so
            ' gdFrontHip keeps the value this branch produced.
            gdFrontChest = FChest
            gdFrontWaist = Math.Abs(FSideWaist.X)
            gdFrontHip = FHip

            ' Draw Necklines

            OversizedShirtNecklines(FrontFinLength, BackFinLength)

            'Find Layer and Color for Waist and Hip Markings

            GetLayer(iLayerNum, colLayerColor, 1)

            'Locate Shoulder Point

            gdpFShldPt.X = gdpFShldPt.X - 5
            ' The shoulder X has just been moved 5 further from X = 0. Pinning Y to the neck point
            ' makes the shoulder line horizontal, and gdFShLth records its length for
            ' CasualShirtBack.
            gdpFShldPt.Y = gdpFNeckPt.Y                      'Shoulderline

            AddLineBP(gdpFNeckPt, gdpFShldPt)
            gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)

            'Draw Sleeve

            dpP0.X = gdpFShldPt.X
            ' The sleeve end differs from the shoulder point only by 10 in Y; its length becomes
            ' gdFArmLength, and the end gets a filled rectangle marking.
            dpP0.Y = gdpFShldPt.Y - 10

            AddLineBP(gdpFShldPt, dpP0)

            gdFArmLength = LINELENGTH(gdpFShldPt, dpP0)
            FilledRectangleMarking(dpP0)

            ' dpP0 is set again to the sleeve end. dpP1, on the side-waist X line at 0.25 above Y
            ' = 0, steers the underarm arc into the side point.
            dpP0.X = gdpFShldPt.X
            dpP0.Y = gdpFShldPt.Y - 10
            dpP1.X = FSideWaist.X
            dpP1.Y = 0.25

            ' When the sleeve end and the side-waist point share an X, all three points lie on one
            ' vertical line and cannot define an arc, so a straight line is drawn instead.
            If dpP0.X = FSideWaist.X Then
                AddLineBP(dpP0, FSideWaist)
            Else
                AddArcBP(dpP0, dpP1, FSideWaist)
            End If

            DrawDiamondMarking(FSideWaist)

            ' Draw waist darts

            If udtStyle.WaistFit = 2 Then
                ' FSideWaist.X is -FChest for WaistFit 2, so FHip becomes FChest again; that
                ' positive value is what DrawSheathFrontSkirt receives.
                FHip = Math.Abs(FSideWaist.X)
            End If

            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            ' Draw front skirt

            If giGarmentType <> 5 Then
                ' When giGarmentType is 5, no skirt is drawn and the piece ends at the side-waist
                ' point.
                DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End If

            ' Add Garment Outline Title
            dpP0.X = -(FChest / 2)
            ' The title sits at half the front chest width toward negative X, 2 above Depth;
            ' DrawStyleText and AddSeams both receive 100.
            dpP0.Y = Depth + 2
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            ' Seam outlines are added only for a positive SeamAll; with zero, the piece keeps just
            ' the outline drawn above.
            If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
                AddSeams(100, colUFront, True)
            End If

            ' The back is drawn last because it reuses gdFShLth measured above.
            CasualShirtBack()

        Catch ex As System.Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the casual shirt back, mirrored from X = -gdBodyWidth. It repeats the width lookups,
    ''' gives the shoulder the front shoulder length, and draws the sleeve, side curve, optional
    ''' darts and skirt, title and seams before passing the piece to SeparatePieces. It has no
    ''' handler of its own, so errors surface in the caller's Catch.
    ''' </summary>
    Friend Sub CasualShirtBack()

        'Find Layer and Color for Necklines
        GetLayer(iLayerNum, colLayerColor, 2)

        'Get Skirt Length
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        ' The widths are fetched again rather than taken from the front's fields, so this back can
        ' recompute them even though the same module fields are shared.
        GetTShirtChest(FChest, BChest, FHip, BHip)

        Depth = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + 2

        'Get Curved Side Waist
        If udtStyle.WaistFit = 1 Then
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' Back widths are measured from -gdBodyWidth. Example: gdBodyWidth 25 and BHip 10 give
            ' X = -(25 - 9.25) = -15.75.
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0
        Else
            BSideWaist.X = -(gdBodyWidth - BChest)
            BSideWaist.Y = 0
            ' BHip is negative here. The WaistFit 2 step below resets it to |BSideWaist.X|, which
            ' is gdBodyWidth - BChest for that branch.
            BHip = -BChest
        End If
        gdBackChest = FChest
        gdBackWaist = BHip
        gdBackHip = BHip

        'Find Layer and Color for Waist and Hip Markings
        GetLayer(iLayerNum, colLayerColor, 2)

        ' The back shoulder Y is pinned to the back neck point before Locate, so the point is
        ' placed on a horizontal line from the neck.
        gdpBShldPt.Y = gdpBNeckPt.Y                      'Shoulderline

        ' Locate receives gdFShLth, the front shoulder length measured in CasualShirtFront, so
        ' this back depends on that front having run first.
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)
        AddLineBP(gdpBNeckPt, gdpBShldPt)

        'Draw Sleeve

        dpP1.X = gdpBShldPt.X
        ' The back sleeve end is 10 below the back shoulder, the same drop as the front sleeve.
        dpP1.Y = gdpBShldPt.Y - 10

        AddLineBP(gdpBShldPt, dpP1)

        gdBArmLength = LINELENGTH(gdpBShldPt, dpP1)
        ' The back sleeve end gets a filled circle marking, where the front sleeve end got a
        ' filled rectangle.
        FilledCircleMarking(dpP1)

        dpP0.X = gdpBShldPt.X
        dpP0.Y = gdpBShldPt.Y - 10
        dpP1.X = BSideWaist.X
        dpP1.Y = 0.25

        ' Same vertical-line case as on the front: three points sharing an X cannot form an arc,
        ' so a line joins the sleeve end to the side point.
        If dpP0.X = BSideWaist.X Then
            AddLineBP(dpP0, BSideWaist)
        Else
            AddArcBP(dpP0, dpP1, BSideWaist)
        End If

        DrawDiamondMarking(BSideWaist)

        'Draw Back Waist Darts
        If udtStyle.WaistFit = 2 Then
            ' Only WaistFit 2 rewrites BHip before DrawSheathBackSkirt; for other values it keeps
            ' whatever the branch above assigned.
            BHip = Math.Abs(BSideWaist.X)
        End If

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        'Draw Back Skirt
        If giGarmentType <> 5 Then
            DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End If

        ' Add Garment Outline Title
        dpP0.X = -(gdBodyWidth - 2)
        ' The title sits 2 in from -gdBodyWidth at Depth, the value this routine recomputed above.
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' dpP0 is reused to hold the offset from GetSeparatePiecesBackOffset, and that offset is
        ' passed directly to SeparatePieces with 104.
        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(104, dpP0)

    End Sub
#End Region

#Region "Caftan"
    ''' <summary>
    ''' Drafts a caftan front as a straight-sided block: a horizontal shoulder YokeWidth long, a
    ''' drop of YokeHgt, a slanted side to 6 above the hem, a rounded corner, and a straight hem
    ''' back to X = 0, followed by the back.
    ''' </summary>
    Friend Sub CaftanFront()
        'Creates front casual shirts.

        Try

            ' Call routine to get front side waist length
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            ' A quarter of chest plus ease, plus 3, used alike for chest, waist and hip. Example:
            ' ChestCir 36 and ChestEase 4 give 40 / 4 + 3 = 13.
            FChest = (udtMeas.ChestCir + (udtSetting.ChestEase)) / 4 + 3
            FHip = FChest
            gdFrontChest = FChest
            gdFrontWaist = FChest
            gdFrontHip = FChest

            Dim YokeWidth As Double
            Dim YokeHgt As Double

            ' The shoulder drop is fixed at 10 and is recorded as gdFArmLength. The width just
            ' below follows: with FChest 13 and NeckWidth 2.5, YokeWidth is 13 - 2.5 - 2.5 = 8,
            ' measured from the neck point toward negative X.
            YokeHgt = 10
            SideDartAngle = 0

            ' draw front shoulder point

            YokeWidth = FChest - 2.5 - udtSetting.NeckWidth
            gdFArmLength = YokeHgt

            ' Draw Necklines

            OversizedShirtNecklines(FrontFinLength, BackFinLength)

            'Find Layer and Color for Waist and Hip Markings

            GetLayer(iLayerNum, colLayerColor, 1)

            'Locate Shoulder Point

            gdpFShldPt.X = gdpFNeckPt.X - YokeWidth
            ' The shoulder point is YokeWidth from the neck at the same height; the next line
            ' drops YokeHgt straight down from it.
            gdpFShldPt.Y = gdpFNeckPt.Y

            AddLineBP(gdpFNeckPt, gdpFShldPt)

            dpP1.X = gdpFNeckPt.X - YokeWidth
            dpP1.Y = gdpFNeckPt.Y - YokeHgt

            AddLineBP(gdpFShldPt, dpP1)

            ' Draw Yoke

            dpP0.X = gdpFNeckPt.X - YokeWidth
            dpP0.Y = gdpFNeckPt.Y - YokeHgt
            ' From the bottom of that drop, the side slants out to X = -FHip, reaching it 6 above
            ' the front hem height.
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength + 6

            AddLineBP(dpP0, dpP1)

            ' The corner arc starts at the side point, passes 0.25 below it, and ends 6 inside the
            ' side on the hem. The start gets a circle marking.
            dpP0.X = -FHip
            dpP0.Y = FrontFinLength + 6
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength + 5.75
            dpP2.X = -FHip + 6
            dpP2.Y = FrontFinLength

            AddArcBP(dpP0, dpP1, dpP2)
            CircleMarking(dpP0)

            dpP0.X = -FHip + 6
            dpP0.Y = FrontFinLength
            dpP1.X = 0
            dpP1.Y = FrontFinLength

            AddLineBP(dpP0, dpP1)

            ' The notch runs 0.25 toward X = 0 from the bottom of the shoulder drop.
            dpP0.X = (gdpFNeckPt.X - YokeWidth) + 0.25
            dpP0.Y = gdpFNeckPt.Y - YokeHgt


            dpP1.X = gdpFNeckPt.X - YokeWidth
            dpP1.Y = gdpFNeckPt.Y - YokeHgt

            DrawNotch(dpP0, dpP1)


            'Add Garment Outline Title
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
                AddSeams(100, colUFront, True)
            End If

            ' CaftanBack recomputes its own widths, so it reads no widths from this front.
            CaftanBack()

        Catch ex As System.Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of the caftan front from X = -gdBodyWidth. The yoke runs toward positive X and the
    ''' side sits at -gdBodyWidth + BHip. The rounded corner ends 6 back toward the center, and the
    ''' hem runs from there to -gdBodyWidth.
    ''' </summary>
    Friend Sub CaftanBack()

        Dim YokeWidth As Double
        Dim YokeHgt As Double

        YokeHgt = 10

        'Find Layer and Color for Necklines
        GetLayer(iLayerNum, colLayerColor, 2)

        BChest = (udtMeas.ChestCir + (udtSetting.ChestEase)) / 4 + 3
        BHip = BChest
        gdBackChest = BChest
        gdBackWaist = BChest
        gdBackHip = BChest

        ' Replaces the back hem height left by GetSkirtFinLength in CaftanFront with -FinLength.
        BackFinLength = -udtSetting.FinLength

        YokeWidth = BChest - 2.5 - udtSetting.NeckWidth
        gdBArmLength = YokeHgt

        gdpBShldPt.X = gdpBNeckPt.X + YokeWidth
        gdpBShldPt.Y = gdpBNeckPt.Y

        AddLineBP(gdpBNeckPt, gdpBShldPt)

        dpP1.X = gdpBNeckPt.X + YokeWidth
        dpP1.Y = gdpBNeckPt.Y - YokeHgt

        AddLineBP(gdpBShldPt, dpP1)

        ' Draw Yoke

        dpP0.X = gdpBNeckPt.X + YokeWidth
        dpP0.Y = gdpBNeckPt.Y - YokeHgt
        ' The side point is counted from -gdBodyWidth. Example: gdBodyWidth 25 and BHip 13 put it
        ' at X = -12, at 6 above the back hem height.
        dpP1.X = -gdBodyWidth + BHip
        dpP1.Y = BackFinLength + 6

        AddLineBP(dpP0, dpP1)

        ' Corner arc as on the front, but its end is 6 back toward -gdBodyWidth, at X =
        ' -gdBodyWidth + BHip - 6.
        dpP0.X = -gdBodyWidth + BHip
        dpP0.Y = BackFinLength + 6
        dpP1.X = -gdBodyWidth + BHip
        dpP1.Y = BackFinLength + 5.75
        dpP2.X = -gdBodyWidth + (BHip - 6)
        dpP2.Y = BackFinLength

        AddArcBP(dpP0, dpP1, dpP2)
        CircleMarking(dpP0)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -gdBodyWidth + (BHip - 6)
        dpP1.Y = BackFinLength

        AddLineBP(dpP0, dpP1)

        ' The notch points 0.25 toward -gdBodyWidth, mirroring the +0.25 on the front.
        dpP0.X = gdpBNeckPt.X + YokeWidth - 0.25
        dpP0.Y = gdpBNeckPt.Y - YokeHgt

        dpP1.X = gdpBNeckPt.X + YokeWidth
        dpP1.Y = gdpBNeckPt.Y - YokeHgt

        DrawNotch(dpP0, dpP1)

        'Add Garment Outline Title
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(104, dpP0)

    End Sub
#End Region

    ''' <summary>
    ''' Drafts an oversized front. The sleeve is one straight line from the shoulder to a side point
    ''' found on Y = 0, the side runs straight to the hem, and the hem is either slanted toward a
    ''' closure edge or plain. It then draws the back.
    ''' </summary>
    Friend Sub OversizedShirtFront()

        Try

            'Get Front side extensions
            GetExtensions(FExtension, BExtension)

            ' Call routine to get front side waist length
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            ' Hip plus ChestEase, quartered. Example: HipCir 40 and ChestEase 4 give 44 / 4 = 11,
            ' so the side hem sits at X = -11 at the front hem height.
            FHip = (udtMeas.HipCir + (udtSetting.ChestEase)) / 4

            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength

            gdFrontHip = FHip

            ' Draw Necklines

            OversizedShirtNecklines(FrontFinLength, BackFinLength)

            'Find Layer and Color for Necklines
            GetLayer(iLayerNum, colLayerColor, 1)

            ' Locate gets -6 for ShoulderPt, measured from gdpFShldPt against the neck point, and
            ' the result is raised 2. ShoulderPt itself is not drawn; it anchors the intersection
            ' line and the shoulder end below.
            Locate(gdpFShldPt, gdpFNeckPt, -6, ShoulderPt)
            ShoulderPt.Y = ShoulderPt.Y + 2

            ' P0, placed by Locate at -0.5 from ShoulderPt relative to the neck, ends the drawn
            ' shoulder line. gdFShLth records that line's length for OversizedShirtBack.
            Locate(ShoulderPt, gdpFNeckPt, -0.5, P0)
            AddLineBP(gdpFNeckPt, P0)

            gdFShLth = LINELENGTH(gdpFNeckPt, P0)

            ' Get Side Waist Point

            dpP0.X = 0
            ' FindInt intersects the horizontal line Y = 0 (X from 0 to -20) with the line from
            ' ShoulderPt to FSideHem. Locate then moves the result by -5 relative to FSideHem.
            dpP0.Y = 0
            dpP1.X = -20
            dpP1.Y = 0
            FindInt(dpP0, dpP1, ShoulderPt, FSideHem, FSideWaist)
            Locate(FSideWaist, FSideHem, -5, FSideWaist)

            AddLineBP(FSideWaist, FSideHem)

            ' The front chest and waist globals both take the shifted side point's distance from X
            ' = 0.
            gdFrontChest = Math.Abs(FSideWaist.X)
            gdFrontWaist = gdFrontChest

            ' Draw Sleeve

            AddLineBP(P0, FSideWaist)
            ' The sleeve edge is one segment from the shoulder end to the side point, so its
            ' length is stored directly as gdFArmLength.
            gdFArmLength = LINELENGTH(P0, FSideWaist)

            ' Draw Closure

            Select Case udtStyle.UClosure
                Case 11
                    ' UClosure 11 draws a front edge from (FExtension, 0) to a point DartPtHorz in
                    ' from X = 0 and FrontHemDepth below the hem height, then joins the side hem
                    ' to that same point.
                    dpP0.X = FExtension
                    dpP0.Y = 0
                    dpP1.X = -udtSetting.DartPtHorz
                    dpP1.Y = FrontFinLength - udtSetting.FrontHemDepth

                    AddLineBP(dpP0, dpP1)

                    AddLineBP(FSideHem, dpP1)


                ' Any other closure gives a straight hem from the side hem to X = 0.
                Case Else
                    dpP1.X = 0
                    dpP1.Y = FrontFinLength

                    AddLineBP(FSideHem, dpP1)

            End Select

            FilledRectangleMarking(FSideWaist)

            ' Add Garment Outline Title
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
                AddSeams(100, colUFront, True)
            End If

            OversizedShirtBack()


        Catch ex As System.Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the oversized back from X = -gdBodyWidth. It reuses the front's gdFShLth, gdpFShldPt.Y
    ''' and gdFrontChest, so OversizedShirtFront has to run first.
    ''' </summary>
    Friend Sub OversizedShirtBack()

        ' Same quarter formula as the front, so the front and back hip widths match.
        BHip = (udtMeas.HipCir + (udtSetting.ChestEase)) / 4

        BackFinLength = -udtSetting.FinLength

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength

        'Find Layer and Color for Necklines
        GetLayer(iLayerNum, colLayerColor, 2)

        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
        ' The back shoulder point takes the front shoulder height. P0 is then set with gdFShLth on
        ' the neck-to-ShoulderPt line and ends the drawn back shoulder.
        ShoulderPt.Y = gdpFShldPt.Y
        Locate(gdpBNeckPt, ShoulderPt, gdFShLth, P0)

        AddLineBP(gdpBNeckPt, P0)

        ' Get Side Waist Point
        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        ' The intersection line here runs from -gdBodyWidth to 0 at Y = 0; as on the front, Locate
        ' then moves the result by -5 relative to the side hem.
        FindInt(dpP0, dpP1, ShoulderPt, BSideHem, BSideWaist)
        Locate(BSideWaist, BSideHem, -5, BSideWaist)

        ' The back chest and waist globals copy gdFrontChest; only gdBackHip uses this routine's
        ' BHip.
        gdBackChest = gdFrontChest
        gdBackWaist = gdBackChest
        gdBackHip = BHip

        AddLineBP(BSideWaist, BSideHem)
        AddLineBP(P0, BSideWaist)
        gdBArmLength = LINELENGTH(P0, BSideWaist)

        ' The hem runs from X = -gdBodyWidth to the side hem at the back hem height.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, BSideHem)

        FilledRectangleMarking(BSideWaist)

        ' The back kick pleat is drawn at BackFinLength only when BKickPleat is set.
        If udtStyle.BKickPleat Then
            DrawBackKickPleat(BackFinLength)
        End If

        ' Add Garment Outline Title
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts the dress shirt front below the yoke line. It sets widths by WaistFit, computes the
    ''' neckline and armhole, runs a yoke line from a point on the neck curve to a point on the
    ''' armhole curve, and adds the side seam, a shirt-tail hem and optional darts. It does not call
    ''' the back; DressShirtBack and DressShirtYoke later read Depth, ShoulderPt, FYokeNeck and
    ''' FYokeArm from this run.
    ''' </summary>
    Friend Sub DressShirtFront()

        ' Draws Dress Shirts
        Dim FrontExtension As Double

        Try

            GetLayer(iLayerNum, colLayerColor, 1)

            ' WaistFit 2 takes the GetTShirtChest widths and draws a straight side to the hem. Any
            ' other value fills separate chest, waist and hip widths for a side that bends at the
            ' waist.
            Select Case udtStyle.WaistFit
                Case 2
                    GetTShirtChest(FChest, BChest, FHip, BHip)
                Case Else
                    GetChest(FChest, BChest)
                    GetWaist(FWaist, BWaist)
                    GetHip(FHip, BHip)
            End Select

            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            'Get Front side extensions
            GetExtensions(FrontExtension, BExtension)

            CalcNeckline()

            CalcNeckShoulderPoints(0)

            ' Example: Cf 16 and Cb 15 give 16 - 5 - 1 = 10. The arm depth sits Armdrop below
            ' this, and the title is placed at it.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' The side hem sits 2 above the front hem height, and the hem curves below climb from
            ' the center to meet it.
            FrontFinLength = -udtSetting.FinLength
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength + 2

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' calculate yoke length  
            dpP1.X = gdpFNeckPt.X + 0.25
            ' Two fixed offsets from Cf - FNeckDepth shape the arc from gdpFNeckPt: 0.25 over and
            ' 1.75 up, then 11/16 over and 13/16 up. FYokeNeck is taken on that arc with parameter
            ' 1.
            dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + (1 + 3 / 4)

            dpP2.X = gdpFNeckPt.X + (11 / 16)
            dpP2.Y = udtMeas.Cf - udtSetting.FNeckDepth + (13 / 16)

            LocatePtArc(gdpFNeckPt, dpP1, dpP2, 1, FYokeNeck)

            DrawShirtYokeFrontNeckline(FYokeNeck, FrontFinLength, iLayerNum, colLayerColor)

            ' FYokeArm is taken the same way on the armhole arc from ShoulderPt. Both yoke points
            ' stay in module fields, where DressShirtYoke later shifts and rotates them onto the
            ' back yoke.
            LocatePtArc(ShoulderPt, UarmMid, ArmscyeTop, 1, FYokeArm)

            ' Only the armhole from FYokeArm downward is drawn on this piece; the stretch from
            ' ShoulderPt to FYokeArm is not drawn here.
            AddLineBP(FYokeArm, ArmscyeTop)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            ' The upper length is still measured from ShoulderPt, so gdFArmLength covers the full
            ' armhole, including the part above the yoke line.
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            AddLineBP(FYokeNeck, FYokeArm)

            FilledRectangleMarking(ArmscyeTop)

            Select Case udtStyle.WaistFit
                Case 2
                    AddLineBP(FArmDepth, FSideHem)
                Case Else
                    AddLineBP(FArmDepth, FSideWaist)

                    ' The curve from the side waist to the side hem passes 0.25 above the hem
                    ' point on the same X.
                    dpP0.X = FSideHem.X
                    dpP0.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP0, FSideHem)


            End Select

            DrawDiamondMarking(FSideWaist)
            ' Draw hemline arc
            dpP0.X = 0
            ' The shirt-tail hem is flat from X = 0 to a third of the chest width, then made of
            ' two arcs meeting at P0. P0 is the midpoint toward a point 0.5 inside the chest line
            ' and 2 higher. Example: FChest 12 gives a flat run to -4 and P0 at (-7.75,
            ' FrontFinLength + 1).
            dpP0.Y = FrontFinLength
            dpP1.X = -FChest / 3
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = -FChest / 3
            dpP0.Y = FrontFinLength
            dpP1.X = -FChest + (1 * 1 / 2)
            dpP1.Y = FrontFinLength + 2

            LocateMid(dpP0, dpP1, P0)

            dpP1.X = -(FChest / 3) - 1 / 4
            dpP1.Y = FrontFinLength
            dpP2.X = -(FChest / 3)
            dpP2.Y = FrontFinLength
            ' This arc reaches the flat run's end through a point 0.25 further out on the same hem
            ' height.
            AddArcBP(P0, dpP1, dpP2)

            dpP1.X = FSideHem.X + 0.25
            dpP1.Y = FSideHem.Y
            ' The outer arc ends at the side hem through a point 0.25 inside it at the same
            ' height.
            AddArcBP(P0, dpP1, FSideHem)

            ' Draw waist Darts
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            ' Draw Plot Lines
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)

            End If


            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

        Catch ex As System.Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the dress shirt back below the yoke. It gives the shoulder the front shoulder length,
    ''' takes the yoke height from the back armhole, and draws the side, a shirt-tail hem that is
    ''' lower at the center, optional darts, the title and the seams, then draws the yoke. It reads
    ''' Depth from DressShirtFront and does not recompute it.
    ''' </summary>
    Friend Sub DressShirtBack()

        GetLayer(iLayerNum, colLayerColor, 2)

        Select Case udtStyle.WaistFit
            Case 2
                GetTShirtChest(FChest, BChest, FHip, BHip)
            Case Else
                GetChest(FChest, BChest)
                GetWaist(FWaist, BWaist)
                GetHip(FHip, BHip)
        End Select

        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        BackFinLength = -udtSetting.FinLength
        ' Back points are offset from -gdBodyWidth. The side hem sits 2 above BackFinLength while
        ' the center hem below sits 2 under it, so the hem drops 4 from side to center.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength + 2

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ' Get back shoulder Point
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        ' Locate with gdFShLth gives the back shoulder the front shoulder length. A positive
        ' ShoulderLength then raises the point by half of it; for example, 0.5 raises it 0.25.
        Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)

        If udtSetting.ShoulderLength > 0 Then
            BShoulderPt.Y = BShoulderPt.Y + udtSetting.ShoulderLength / 2
        End If

        ' get back yoke point
        CalcBackArmhole(BShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        ' BYokeArmPt is taken on the upper back armhole arc with BYokeDepth, then clamped so it
        ' never sits lower than ArmscyeTop.
        LocatePtArc(BShoulderPt, UarmMid, ArmscyeTop, udtSetting.BYokeDepth, BYokeArmPt)

        If BYokeArmPt.Y < ArmscyeTop.Y Then
            BYokeArmPt.Y = ArmscyeTop.Y
        End If

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - 2
        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y

        ' The center back runs from the yoke height down to 2 below BackFinLength, matching the
        ' lowered center hem drawn below.
        DrawAlternateCenterBack(dpP1, dpP0.Y, 0, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y

        AddLineBP(BYokeArmPt, dpP1)

        ' The link from ArmscyeTop to the yoke point is drawn only when the clamped point is more
        ' than 0.125 higher, which avoids a near-zero segment after the clamp.
        If BYokeArmPt.Y > ArmscyeTop.Y + 0.125 Then
            AddLineBP(ArmscyeTop, BYokeArmPt)
        End If

        ' The lower back armhole is an arc from ArmscyeTop through a point 0.25 below it to the
        ' arm depth. Its length plus the upper arc from BShoulderPt gives gdBArmLength, which
        ' includes the part above the yoke line.
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)

        gdBArmTop = LENGTHOFARC(BShoulderPt, UarmMid, ArmscyeTop)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        FilledCircleMarking(ArmscyeTop)

        Select Case udtStyle.WaistFit
            Case 2
                AddLineBP(BArmDepth, BSideHem)
            Case Else
                AddLineBP(BArmDepth, BSideWaist)

                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y + 0.25
                AddArcBP(BSideWaist, dpP0, BSideHem)
        End Select

        DrawDiamondMarking(BSideWaist)
        ' Draw hemline arc
        dpP0.X = -gdBodyWidth
        ' The flat part of the back hem runs from -gdBodyWidth to a third of the back chest width,
        ' at 2 below BackFinLength.
        dpP0.Y = BackFinLength - 2
        dpP1.X = -gdBodyWidth + BChest / 3
        dpP1.Y = BackFinLength - 2
        AddLineBP(dpP0, dpP1)

        ' P0 is midway between a point 0.25 outside the side at 2 above BackFinLength and the end
        ' of the flat run. Example: gdBodyWidth 25 and BChest 12 put the flat end at -21 and P0 at
        ' (-17.125, BackFinLength).
        dpP0.X = BArmDepth.X - 1 / 4
        dpP0.Y = BackFinLength + 2

        dpP1.X = -gdBodyWidth + BChest / 3
        dpP1.Y = BackFinLength - 2

        LocateMid(dpP0, dpP1, P0)

        ' The side arc runs from the side hem to P0 through a point 0.5 toward the center at the
        ' side hem height.
        dpP1.X = BSideHem.X - 1 / 2
        dpP1.Y = BSideHem.Y
        AddArcBP(BSideHem, dpP1, P0)

        ' The inner arc leaves the flat run's end through a point 0.25 further along, then meets
        ' P0.
        dpP0.X = -gdBodyWidth + BChest / 3
        dpP0.Y = BackFinLength - 2
        dpP1.X = -gdBodyWidth + BChest / 3 + 1 / 4
        dpP1.Y = BackFinLength - 2
        AddArcBP(dpP0, dpP1, P0)

        ' Draw waist Darts
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        ' Draw Plot Lines
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)

        End If

        ' The X of the separation offset is saved in gdBackXOffset before DressShirtYoke reuses
        ' dpP0.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

        ' The yoke gets the clamped yoke point as an argument. It also reads BNeckPt, BShoulderPt,
        ' NeckPt, ShoulderPt, FYokeNeck and FYokeArm from the module fields.
        DressShirtYoke(BYokeArmPt)
    End Sub

    ''' <summary>
    ''' Builds the back yoke. It joins the back section above the yoke line to the front strip
    ''' between FYokeNeck and FYokeArm, shifted and turned so it sits against the back shoulder. It
    ''' relies on a dress shirt front and a back having already filled the module fields it reads.
    ''' </summary>
    Friend Sub DressShirtYoke(ByVal BYokeArmPt As modStructures.Point2d)

        Dim YokeCfPt As modStructures.Point2d

        GetLayer(iLayerNum, colLayerColor, 10)

        Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)

        DrawMarkings(BNeckPt, BShoulderPt)

        ' FXOffset is the horizontal distance between the two shoulder points, whichever side each
        ' one lies on.
        FXOffset = Math.Abs(ShoulderPt.X - BShoulderPt.X)

        YokeCfPt.X = -gdBodyWidth
        ' YokeCfPt sits at X = -gdBodyWidth at the height Cb less BNeckDepth; the back neck curve
        ' below starts there.
        YokeCfPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

        GetLayer(iLayerNum, colLayerColor, 10)

        dpP0.X = YokeCfPt.X
        ' DrawCB is given ends extended by SeamAll above the neck height and below the yoke line.
        dpP0.Y = YokeCfPt.Y + udtSetting.SeamAll

        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y - udtSetting.SeamAll

        DrawCB(dpP0, dpP1)

        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y

        AddLineBP(BYokeArmPt, dpP1)

        ' Front points are shifted by -FXOffset in X and by the shoulder height difference in Y.
        ' When ShoulderPt.X is at least BShoulderPt.X, this moves ShoulderPt exactly onto
        ' BShoulderPt. Example: ShoulderPt (-5, 15) and BShoulderPt (-20, 14) give shifts of 15
        ' and 1.
        dpP2.X = NeckPt.X - FXOffset
        dpP2.Y = NeckPt.Y - (ShoulderPt.Y - BShoulderPt.Y)
        ' CalcAngle receives BShoulderPt, the back neck point and the shifted front neck point;
        ' the result drives the turn described below.
        dAngle = CalcAngle(BShoulderPt, BNeckPt, dpP2)

        dpP1.X = FYokeNeck.X - FXOffset
        dpP1.Y = FYokeNeck.Y - (ShoulderPt.Y - BShoulderPt.Y)

        LegLength = LINELENGTH(BShoulderPt, dpP1)
        ' Keeps the shifted point's distance from BShoulderPt and turns it by -dAngle, the turn
        ' that takes the shifted front neck onto the back neck, so the front yoke strip lies on the
        ' back shoulder line, above it. FYokeArm gets the same turn below so the strip keeps its shape.
        LinePt(BShoulderPt, dpP1, LegLength, -dAngle, FYokeNeck)

        ' The back neck curve runs from the center back neck height, through a point 0.5 over at
        ' that same height, to BNeckPt.
        dpP1.X = -gdBodyWidth + 1 / 2
        dpP1.Y = udtMeas.Cb - udtSetting.BNeckDepth

        dpP2.X = -gdBodyWidth
        dpP2.Y = udtMeas.Cb - udtSetting.BNeckDepth

        AddArcBP(dpP2, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(dpP2, dpP1, BNeckPt)

        AddLineBP(BNeckPt, FYokeNeck)
        ' gdBNeckLength adds the straight run from BNeckPt to the turned FYokeNeck to the curve,
        ' so it covers the whole neck edge of the yoke.
        gdBNeckLength = gdBNeckLength + LINELENGTH(BNeckPt, FYokeNeck)

        dpP1.X = FYokeArm.X - FXOffset
        dpP1.Y = FYokeArm.Y - (ShoulderPt.Y - BShoulderPt.Y)

        LegLength = LINELENGTH(BShoulderPt, dpP1)
        LinePt(BShoulderPt, dpP1, LegLength, -dAngle, FYokeArm)

        dpP0.X = FYokeArm.X - 1 / 20
        dpP0.Y = FYokeArm.Y - 1 / 4

        AddLineBP(FYokeArm, BShoulderPt)

        ' UarmMid is reused as the middle point of the yoke's armhole edge, 1/8 in from and 3/4
        ' below BShoulderPt; the armhole value left by the back routine is replaced here.
        UarmMid.X = BShoulderPt.X - 1 / 8
        UarmMid.Y = BShoulderPt.Y - 3 / 4

        AddArcBP(BShoulderPt, UarmMid, BYokeArmPt)

        AddLineBP(FYokeNeck, FYokeArm)

        dpP0.X = -gdBodyWidth + 3
        dpP0.Y = udtMeas.Cb - 1
        gsPieceName = "Yoke"

        DrawText(dpP0, 132)

        If udtSetting.SeamAll > 0 Then                 ' draw plotline
            AddSeams(132, colYBack, True)
        End If

        ' The yoke is passed the back X offset, with Y forced to 5.
        GetSeparatePiecesBackOffset(dpP0)
        dpP0.Y = 5
        SeparatePieces(132, dpP0)

    End Sub

    ''' <summary>
    ''' Dress shirt front split by a princess line. The line runs from the midpoint of the yoke line
    ''' through the dart point and a waist dart, giving pieces titled under 100 and 102. Shared seam
    ''' lines are drawn once before and once after the GetLayer call for the side part. Only 102 is
    ''' passed to SeparatePieces, and no back is called.
    ''' </summary>
    Friend Sub DressShirtShoulderPrincessFront()

        Dim FrontExtension As Double

        Try

            GetLayer(iLayerNum, colLayerColor, 1)

            Select Case udtStyle.WaistFit
                Case 2
                    GetTShirtChest(FChest, BChest, FHip, BHip)
                Case Else
                    GetChest(FChest, BChest)
                    GetWaist(FWaist, BWaist)
                    GetHip(FHip, BHip)
            End Select

            ' The dart width and dart point come before the side-waist lookup; the legs built from
            ' them below sit on Y = 0.
            FWDart = GetFrontDartWidth(FWaist, FHip)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Get Front side extensions
            GetExtensions(FrontExtension, BExtension)

            CalcNeckline()

            CalcNeckShoulderPoints(0)

            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FrontFinLength = -udtSetting.FinLength
            FSideHem.X = FArmDepth.X
            ' The side hem drops straight from the arm depth X, not from -FHip as in
            ' DressShirtFront.
            FSideHem.Y = FrontFinLength + 2

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Example: FUDartPoint.X -4 and FWDart 1 put the right leg at -3.5 and the left at
            ' -4.5.
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            ' calculate yoke length  
            dpP1.X = gdpFNeckPt.X + 0.25
            dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + (1 + 3 / 4)

            dpP2.X = gdpFNeckPt.X + (11 / 16)
            dpP2.Y = udtMeas.Cf - udtSetting.FNeckDepth + (13 / 16)

            LocatePtArc(gdpFNeckPt, dpP1, dpP2, 1, FYokeNeck)

            DrawShirtYokeFrontNeckline(FYokeNeck, FrontFinLength, iLayerNum, colLayerColor)

            LocatePtArc(ShoulderPt, UarmMid, ArmscyeTop, 1, FYokeArm)

            ' ShoulderLeft, the midpoint of the yoke line, is where the princess line leaves the
            ' yoke.
            LocateMid(FYokeNeck, FYokeArm, ShoulderLeft)
            AddLineBP(FYokeNeck, ShoulderLeft)
            AddLineBP(ShoulderLeft, FUDartPoint)

            AddLineBP(FUDartPoint, WaistRightDart)

            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y

            DrawNotch(WaistRightDart, dpP1)

            ' Filled rectangle markings go 2 along each line from the dart point, one on the
            ' princess line and one on the dart leg.
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' draw center front

            dpP1.X = FUDartPoint.X
            ' From the dart leg, the seam runs to the dart point's X at 1 above the hem, then down
            ' 1 to the hem, so it meets the hem at the dart X.
            dpP1.Y = FrontFinLength + 1
            AddLineBP(WaistRightDart, dpP1)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength + 1
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength

            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength

            AddLineBP(dpP0, dpP1)

            ' After this GetLayer call, the side part's lines follow; the princess line and the
            ' left dart leg are drawn again so that part has its own copy.
            GetLayer(iLayerNum, colLayerColor, 7)
            AddLineBP(ShoulderLeft, FYokeArm)

            AddLineBP(FYokeArm, ArmscyeTop)

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)

            Select Case udtStyle.WaistFit
                Case 2
                    AddLineBP(FArmDepth, FSideHem)
                Case Else
                    AddLineBP(FArmDepth, FSideWaist)

                    dpP0.X = FSideHem.X
                    dpP0.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP0, FSideHem)


            End Select

            DrawDiamondMarking(FSideWaist)
            ' These repeat the princess line but end on the left dart leg, the one farther from X
            ' = 0.
            AddLineBP(ShoulderLeft, FUDartPoint)
            AddLineBP(FUDartPoint, WaistLeftDart)

            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y

            DrawNotch(WaistLeftDart, dpP1)

            ' draw center front

            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength + 1
            AddLineBP(WaistLeftDart, dpP1)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength + 1
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength

            AddLineBP(dpP0, dpP1)

            ' Draw hemline arc
            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength
            ' The side part's hem uses the same midpoint rule as DressShirtFront, but the inner
            ' arc ends at the dart X instead of a third of the chest width.
            dpP1.X = -FChest + (1 * 1 / 2)
            dpP1.Y = FrontFinLength + 2

            LocateMid(dpP0, dpP1, P0)

            dpP1.X = FUDartPoint.X - 1 / 4
            dpP1.Y = FrontFinLength
            dpP2.X = FUDartPoint.X
            dpP2.Y = FrontFinLength
            AddArcBP(P0, dpP1, dpP2)

            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FSideHem.Y
            AddArcBP(P0, dpP1, FSideHem)

            ' The grainline sits 3 inside the arm depth X and runs from the arm depth height to 3
            ' above the hem.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"

            DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
                AddSeams(100, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If

            ' The front offset is applied only to 102; the center front part is not passed to
            ' SeparatePieces.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As System.Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Dress shirt back split by a vertical princess line from the yoke line to the dart point and
    ''' waist dart, giving pieces titled under 104 and 105. Like DressShirtBack, it reads Depth and
    ''' gdFShLth from the front run. Both pieces are passed to SeparatePieces, and the yoke is drawn
    ''' last.
    ''' </summary>
    Friend Sub DressShirtShoulderPrincessBack()

        GetLayer(iLayerNum, colLayerColor, 2)

        Select Case udtStyle.WaistFit
            Case 2
                GetTShirtChest(FChest, BChest, FHip, BHip)
            Case Else
                GetChest(FChest, BChest)
                GetWaist(FWaist, BWaist)
                GetHip(FHip, BHip)
        End Select

        ' The dart width and dart point are fetched before GetBackSideWaist, whose X is then
        ' overridden below.
        BWDart = GetBackDartWidth(BWaist, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        BackFinLength = -udtSetting.FinLength

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        ' This replaces the side-waist X from GetBackSideWaist with -gdBodyWidth + BWaist.
        BSideWaist.X = -gdBodyWidth + BWaist
        BSideWaist.Y = 0

        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength + 2

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ' Get back shoulder Point
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)

        If udtSetting.ShoulderLength > 0 Then
            BShoulderPt.Y = BShoulderPt.Y + udtSetting.ShoulderLength / 2
        End If

        ' get back yoke point
        CalcBackArmhole(BShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        LocatePtArc(BShoulderPt, UarmMid, ArmscyeTop, udtSetting.BYokeDepth, BYokeArmPt)

        If BYokeArmPt.Y < ArmscyeTop.Y Then
            BYokeArmPt.Y = ArmscyeTop.Y
        End If

        ' The dart legs straddle BUDartPoint.X by half of BWDart on Y = 0, as on the front.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0

        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        ' draw center back

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - 2
        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y

        DrawAlternateCenterBack(dpP1, dpP0.Y, 0, 104, colUBack)

        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y

        ' ShoulderLeft here is the point on the yoke line directly above the dart point, so the
        ' back princess line runs vertically down to BUDartPoint.
        ShoulderLeft.X = BUDartPoint.X
        ShoulderLeft.Y = BYokeArmPt.Y
        AddLineBP(dpP1, ShoulderLeft)
        AddLineBP(ShoulderLeft, BUDartPoint)
        AddLineBP(BUDartPoint, WaistLeftDart)
        FilledCircleMarking(BUDartPoint)

        dpP1.X = WaistLeftDart.X - 0.25
        dpP1.Y = WaistLeftDart.Y

        DrawNotch(WaistLeftDart, dpP1)

        ' draw center back

        dpP1.X = BUDartPoint.X
        ' From the dart leg, the seam goes to the dart X at BackFinLength and then 2 lower, the
        ' depth at which the center back hem line ends.
        dpP1.Y = BackFinLength
        AddLineBP(WaistLeftDart, dpP1)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BackFinLength
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2

        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - 2
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2

        AddLineBP(dpP0, dpP1)

        ' After this GetLayer call, the side back lines are drawn; the princess line and the right
        ' dart leg repeat the shared seam.
        GetLayer(iLayerNum, colLayerColor, 8)

        AddLineBP(ShoulderLeft, BYokeArmPt)

        If BYokeArmPt.Y > ArmscyeTop.Y + 0.125 Then
            AddLineBP(ArmscyeTop, BYokeArmPt)
        End If

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)

        gdBArmTop = LENGTHOFARC(BShoulderPt, UarmMid, ArmscyeTop)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        FilledCircleMarking(ArmscyeTop)

        Select Case udtStyle.WaistFit
            Case 2
                AddLineBP(BArmDepth, BSideHem)
            Case Else
                AddLineBP(BArmDepth, BSideWaist)

                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y + 0.25
                AddArcBP(BSideWaist, dpP0, BSideHem)


        End Select

        DrawDiamondMarking(BSideWaist)

        AddLineBP(ShoulderLeft, BUDartPoint)
        AddLineBP(BUDartPoint, WaistRightDart)


        FilledCircleMarking(BUDartPoint)

        dpP1.X = WaistRightDart.X - 0.25
        dpP1.Y = WaistRightDart.Y

        DrawNotch(WaistRightDart, dpP1)

        ' draw center back
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength
        AddLineBP(WaistRightDart, dpP1)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BackFinLength
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2

        AddLineBP(dpP0, dpP1)

        ' Draw hemline
        dpP0.X = BArmDepth.X - 1 / 4
        dpP0.Y = BackFinLength + 2
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2

        LocateMid(dpP0, dpP1, P0)

        ' The side back hem arc starts at -gdBodyWidth + BChest, which equals BArmDepth.X, on the
        ' raised side hem height, and ends at P0. P0 is midway between 0.25 outside the arm depth
        ' and the dart X on the lowered hem.
        dpP0.X = -gdBodyWidth + BChest
        dpP0.Y = BackFinLength + 2
        dpP1.X = -gdBodyWidth + BChest - 1 / 2
        dpP1.Y = BackFinLength + 2

        AddArcBP(dpP0, dpP1, P0)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BackFinLength - 2
        dpP1.X = BUDartPoint.X + 1 / 4
        dpP1.Y = BackFinLength - 2

        AddArcBP(dpP0, dpP1, P0)

        ' The back grainline is 3 from the arm depth toward the center back.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"

        DrawText(dpP0, 105)

        ' Draw Plot Lines
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)

        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If

        ' The side back takes the back offset, saved as gdSideBackXOffset. The back is shifted 3
        ' further toward negative X and its X saved in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        ' DressShirtYoke overwrites BShoulderPt and UarmMid, so any use of this routine's values
        ' must come before this call.
        DressShirtYoke(BYokeArmPt)

    End Sub

    ''' <summary>
    ''' Same layout as the shoulder princess front, except that the princess line starts at
    ''' ArmscyeTop instead of the yoke-line midpoint.
    ''' </summary>
    Friend Sub DressShirtArmscyePrincessFront()

        Dim FrontExtension As Double

        Try

            GetLayer(iLayerNum, colLayerColor, 1)

            Select Case udtStyle.WaistFit
                Case 2
                    GetTShirtChest(FChest, BChest, FHip, BHip)
                Case Else
                    GetChest(FChest, BChest)
                    GetWaist(FWaist, BWaist)
                    GetHip(FHip, BHip)
            End Select

            FWDart = GetFrontDartWidth(FWaist, FHip)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Get Front side extensions
            GetExtensions(FrontExtension, BExtension)

            CalcNeckline()

            CalcNeckShoulderPoints(0)

            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FrontFinLength = -udtSetting.FinLength
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength + 2

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            ' calculate yoke length  
            dpP1.X = NeckPt.X + 0.25
            ' The yoke neck arc here starts from NeckPt, as left by CalcFrontShoulderPt, rather
            ' than gdpFNeckPt; the offsets match the other dress shirt fronts.
            dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + (1 + 3 / 4)

            dpP2.X = NeckPt.X + (11 / 16)
            dpP2.Y = udtMeas.Cf - udtSetting.FNeckDepth + (13 / 16)

            LocatePtArc(NeckPt, dpP1, dpP2, 1, FYokeNeck)

            DrawShirtYokeFrontNeckline(FYokeNeck, FrontFinLength, iLayerNum, colLayerColor)

            LocatePtArc(ShoulderPt, UarmMid, ArmscyeTop, 1, FYokeArm)

            AddLineBP(FYokeArm, ArmscyeTop)

            AddLineBP(FYokeNeck, FYokeArm)

            ' The princess line goes from ArmscyeTop to the dart point and on to the right dart
            ' leg; it is drawn again after the layer change, ending on the left leg.
            AddLineBP(ArmscyeTop, FUDartPoint)

            AddLineBP(FUDartPoint, WaistRightDart)

            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y

            DrawNotch(WaistRightDart, dpP1)

            ' draw center front

            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength + 1
            AddLineBP(WaistRightDart, dpP1)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength + 1
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength

            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength

            AddLineBP(dpP0, dpP1)

            GetLayer(iLayerNum, colLayerColor, 7)

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)

            Select Case udtStyle.WaistFit
                Case 2
                    AddLineBP(FArmDepth, FSideHem)
                Case Else
                    AddLineBP(FArmDepth, FSideWaist)

                    dpP0.X = FSideHem.X
                    dpP0.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP0, FSideHem)


            End Select

            DrawDiamondMarking(FSideWaist)

            AddLineBP(ArmscyeTop, FUDartPoint)
            AddLineBP(FUDartPoint, WaistLeftDart)

            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y

            DrawNotch(WaistLeftDart, dpP1)

            ' draw center front

            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength + 1
            AddLineBP(WaistLeftDart, dpP1)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength + 1
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength

            AddLineBP(dpP0, dpP1)

            ' Draw hemline arc
            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength
            dpP1.X = -FChest + (1 * 1 / 2)
            dpP1.Y = FrontFinLength + 2

            LocateMid(dpP0, dpP1, P0)

            dpP1.X = FUDartPoint.X - 1 / 4
            dpP1.Y = FrontFinLength
            dpP2.X = FUDartPoint.X
            dpP2.Y = FrontFinLength
            AddArcBP(P0, dpP1, dpP2)

            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FSideHem.Y
            AddArcBP(P0, dpP1, FSideHem)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            ' Add Garment Outline Title
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"

            DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
                AddSeams(100, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
                AddSeams(102, colUSFront, True)
            End If

            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As System.Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Armhole-princess counterpart of the shoulder princess back. The princess line starts at
    ''' ArmscyeTop, and the back is shifted 4 beyond the side back instead of 3.
    ''' </summary>
    Friend Sub DressShirtArmscyePrincessBack()

        GetLayer(iLayerNum, colLayerColor, 2)

        Select Case udtStyle.WaistFit
            Case 2
                GetTShirtChest(FChest, BChest, FHip, BHip)
            Case Else
                GetChest(FChest, BChest)
                GetWaist(FWaist, BWaist)
                GetHip(FHip, BHip)
        End Select

        BWDart = GetBackDartWidth(BWaist, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        BackFinLength = -udtSetting.FinLength

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = -gdBodyWidth + BWaist
        BSideWaist.Y = 0

        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength + 2

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ' Get back shoulder Point

        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)

        If udtSetting.ShoulderLength > 0 Then
            BShoulderPt.Y = BShoulderPt.Y + udtSetting.ShoulderLength / 2
        End If

        ' get back yoke point
        CalcBackArmhole(BShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        LocatePtArc(BShoulderPt, UarmMid, ArmscyeTop, udtSetting.BYokeDepth, BYokeArmPt)

        If BYokeArmPt.Y < ArmscyeTop.Y Then
            BYokeArmPt.Y = ArmscyeTop.Y
        End If

        ' draw center back

        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0

        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - 2
        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y

        DrawAlternateCenterBack(dpP1, dpP0.Y, 0, 104, colUBack)

        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y

        AddLineBP(dpP1, BYokeArmPt)
        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y

        LegLength = LINELENGTH(BYokeArmPt, ArmscyeTop)

        If BYokeArmPt.Y > ArmscyeTop.Y + 0.125 Then
            AddLineBP(ArmscyeTop, BYokeArmPt)
        End If

        ' Here the upper back armhole length is measured on the arc through BYokeArmPt, not
        ' through UarmMid as in the other dress shirt backs.
        gdBArmTop = LENGTHOFARC(BShoulderPt, BYokeArmPt, ArmscyeTop)

        AddLineBP(ArmscyeTop, BUDartPoint)
        AddLineBP(BUDartPoint, WaistLeftDart)

        dpP1.X = WaistLeftDart.X - 0.25
        dpP1.Y = WaistLeftDart.Y

        DrawNotch(WaistLeftDart, dpP1)


        FilledCircleMarking(BUDartPoint)

        ' draw center back

        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength
        AddLineBP(WaistLeftDart, dpP1)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BackFinLength
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2

        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - 2
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2

        AddLineBP(dpP0, dpP1)

        GetLayer(iLayerNum, colLayerColor, 8)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)

        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot


        FilledCircleMarking(ArmscyeTop)

        Select Case udtStyle.WaistFit
            Case 2
                AddLineBP(BArmDepth, BSideHem)
            Case Else
                AddLineBP(BArmDepth, BSideWaist)

                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y + 0.25
                AddArcBP(BSideWaist, dpP0, BSideHem)
        End Select

        DrawDiamondMarking(BSideWaist)

        AddLineBP(ArmscyeTop, BUDartPoint)
        AddLineBP(BUDartPoint, WaistRightDart)


        FilledCircleMarking(BUDartPoint)

        dpP1.X = WaistRightDart.X - 0.25
        dpP1.Y = WaistRightDart.Y

        DrawNotch(WaistRightDart, dpP1)

        ' draw center back
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength
        AddLineBP(WaistRightDart, dpP1)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BackFinLength
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2


        AddLineBP(dpP0, dpP1)

        ' Draw hemline 
        dpP0.X = BArmDepth.X - 1 / 4
        dpP0.Y = BackFinLength + 2
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2

        LocateMid(dpP0, dpP1, P0)

        dpP0.X = -gdBodyWidth + BChest
        dpP0.Y = BackFinLength + 2
        dpP1.X = -gdBodyWidth + BChest - 1 / 2
        dpP1.Y = BackFinLength + 2

        AddArcBP(dpP0, dpP1, P0)


        dpP0.X = BUDartPoint.X
        dpP0.Y = BackFinLength - 2
        dpP1.X = BUDartPoint.X + 1 / 4
        dpP1.Y = BackFinLength - 2

        AddArcBP(dpP0, dpP1, P0)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        ' Add Garment Outline Title
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"

        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
            AddSeams(104, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        ' The back is shifted 4 further toward negative X than the side back offset before its X
        ' is saved.
        dpP0.X = dpP0.X - 4
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        DressShirtYoke(BYokeArmPt)

    End Sub

    ''' <summary>
    ''' Drafts a tie-top sheath front. A front edge starting 2 below ArmscyeTop curves up to a
    ''' strap, and a 2 by 10 tie strip rises from ArmscyeTop. The armhole, side seam, optional darts
    ''' and skirt follow, then the back. gdFSideseamLength set here is read by TieTopSheathBack.
    ''' </summary>
    Friend Sub TieTopSheathFront()

        Try

            Dim FUpperChest As Double
            Dim LastDepth As Double
            Dim FrontShoulderPt As modStructures.Point2d

            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' Cf cancels out: Depth - (Depth + 1 - Cb / 2 - 0.375) leaves Cb / 2 - 0.625. Example:
            ' Cb 16 gives Depth 7.375.
            Depth = udtMeas.Cf / 3 * 2

            LastDepth = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (LastDepth - 0.375)

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            ' Locate places FArmDepth Armdrop from the chest point at Depth, on the line toward
            ' the hip point at the hem. It is then raised 0.5, and its Y is copied to
            ' gdpFArmDepth.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            ' WaistFit 2 keeps the side vertical under FArmDepth; any other value uses 0.75 inside
            ' the hip width.
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
            Else
                FSideWaist.X = -(FHip - 0.75)
            End If

            FSideWaist.Y = 0
            FArmDepth.Y = FArmDepth.Y + 1 / 2    '0.5
            gdpFArmDepth.Y = FArmDepth.Y

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            FrontShoulderPt.X = gdpFShldPt.X
            FrontShoulderPt.Y = gdpFShldPt.Y


            ' FUpperChest is halfway between the shoulder and arm depth heights; for example,
            ' shoulder Y 14 and arm depth Y 6 give 10. ArmscyeTop is FChestLevel - Armdrop above
            ' that, and 3/8 - FChestWidth across from the shoulder X.
            FUpperChest = FrontShoulderPt.Y - ((FrontShoulderPt.Y - FArmDepth.Y) / 2)
            ArmscyeTop.X = FrontShoulderPt.X + 3 / 8 - udtSetting.FChestWidth
            ArmscyeTop.Y = FUpperChest + udtSetting.FChestLevel - udtSetting.Armdrop

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4
            ' The front edge starts on X = 0, 2 below ArmscyeTop. The arc from there, through 0.25
            ' off X = 0, ends 2 inside ArmscyeTop, at the inner side of the tie strip.
            CfNeckPt.X = 0
            CfNeckPt.Y = ArmscyeTop.Y - 2

            GetExtensions(FExtension, BExtension)

            DrawAlternateCenterFront(CfNeckPt, FrontFinLength - udtSetting.CfExtension, FExtension, 100, colUFront)

            ' The neck height is added to the negative hem height less CfExtension. Example: neck
            ' Y 8, FrontFinLength -20 and CfExtension 1 give 8 - 21 = -13.
            gdCFLength = CfNeckPt.Y + (FrontFinLength - udtSetting.CfExtension)

            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y
            dpP2.X = ArmscyeTop.X + 2
            dpP2.Y = ArmscyeTop.Y

            AddArcBP(CfNeckPt, dpP1, dpP2)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            ' This front side seam length is what TieTopSheathBack passes to CalcBackArmDepth, so
            ' the back has to follow this front.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' The tie strip is two verticals 10 long, one from ArmscyeTop and one from 2 inside
            ' it, closed across at the top into a 2 by 10 rectangle that is open at the bottom.
            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y
            dpP1.X = ArmscyeTop.X + 2
            dpP1.Y = ArmscyeTop.Y + 10
            AddLineBP(dpP0, dpP1)
            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10
            AddLineBP(ArmscyeTop, dpP1)
            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y + 10
            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10
            AddLineBP(dpP0, dpP1)

            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End If


            ' Seams are skipped when giGarmentType is 5, even with a positive SeamAll; And
            ' evaluates both sides.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then  ' Draw Plot Lines
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = FrontShoulderPt.X + 1
            dpP0.Y = FArmDepth.Y - 2
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            TieTopSheathBack()

        Catch ex As System.Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the tie-top sheath front from X = -gdBodyWidth. Its arm depth is set by
    ''' CalcBackArmDepth from the front's gdFSideseamLength, and the tie strip lies 2 toward
    ''' positive X from ArmscyeTop.
    ''' </summary>
    Friend Sub TieTopSheathBack()

        Dim BUpperChest As Double
        Dim LastDepth As Double
        Dim BackShoulderPt As modStructures.Point2d

        giBBodySide = 0

        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2

        LastDepth = Depth + 1 - udtMeas.Cb / 2
        Depth = Depth - (LastDepth - 0.375)

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' Example: gdBodyWidth 25 and BHip 10 put the back side waist at -25 + 9.25 = -15.75.
        BSideWaist.X = -gdBodyWidth + (BHip - 0.75)
        BSideWaist.Y = 0

        ' CalcBackArmDepth receives the front side seam length with the back side and arm depth
        ' points, so the arm depth computed here is then used for the upper chest height below.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        BackShoulderPt.X = gdpBShldPt.X
        BackShoulderPt.Y = gdpBShldPt.Y


        BUpperChest = BackShoulderPt.Y - ((BackShoulderPt.Y - BArmDepth.Y) / 2)
        ' ArmscyeTop moves 3/8 back toward the center plus BChestWidth, and its height has no
        ' Armdrop term, unlike the front.
        ArmscyeTop.X = BackShoulderPt.X - 3 / 8 + udtSetting.BChestWidth
        ArmscyeTop.Y = BUpperChest + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4

        Dim CbNeckPt As Point2d
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = ArmscyeTop.Y - 2

        GetExtensions(FExtension, BExtension)

        ' The center back runs from CbNeckPt, 2 below ArmscyeTop, to the back hem less
        ' CbExtension.
        DrawAlternateCenterBack(CbNeckPt, BackFinLength - udtSetting.CbExtension, BExtension, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        dpP1.X = -gdBodyWidth + 1 / 4
        dpP1.Y = CbNeckPt.Y
        dpP2.X = ArmscyeTop.X - 2
        dpP2.Y = ArmscyeTop.Y

        AddArcBP(CbNeckPt, dpP1, dpP2)
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        DrawSheathBackSideseam(BArmDepth, BSideWaist)

        ' The back tie strip runs 2 toward negative X from ArmscyeTop, mirroring the front strip.
        dpP0.X = ArmscyeTop.X - 2
        dpP0.Y = ArmscyeTop.Y
        dpP1.X = ArmscyeTop.X - 2
        dpP1.Y = ArmscyeTop.Y + 10
        AddLineBP(dpP0, dpP1)
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        AddLineBP(ArmscyeTop, dpP1)
        dpP0.X = ArmscyeTop.X - 2
        dpP0.Y = ArmscyeTop.Y + 10
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        AddLineBP(dpP0, dpP1)


        ' Draw waist Darts
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        If giGarmentType <> 5 Then
            DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End If

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then  ' Draw Plot Lines
            AddSeams(104, colUBack, True)
        End If

        ' Add Garment Outline Title
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Tie-top bodice for a dress. It follows the tie-top sheath front but uses empire darts and an
    ''' empire waistline instead of a skirt, adds a belt when ULength is 2, then draws
    ''' DressTieTopBack.
    ''' </summary>
    Friend Sub DressTieTopFront()

        Try

            Dim FUpperChest As Double
            Dim LastDepth As Double
            Dim FrontShoulderPt As modStructures.Point2d

            GetLayer(iLayerNum, colLayerColor, 1)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            ' dpP0 only receives GetFrontDartPoint's second point and is reassigned before any
            ' use.
            GetFrontDartPoint(FUDartPoint, dpP0)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            Depth = udtMeas.Cf / 3 * 2

            LastDepth = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (LastDepth - 0.375)


            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
            Else
                FSideWaist.X = -(FHip - 0.75)
            End If

            FSideWaist.Y = 0
            FArmDepth.Y = FArmDepth.Y + 1 / 2      '0.5
            gdpFArmDepth.Y = FArmDepth.Y

            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            ' CalcEmpireFrontDarts received FrontFinLength from GetDressWaistLength;
            ' GetEmpireFinLength is called only after the darts are computed.
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            FrontShoulderPt.X = gdpFShldPt.X
            FrontShoulderPt.Y = gdpFShldPt.Y


            FUpperChest = FrontShoulderPt.Y - ((FrontShoulderPt.Y - FArmDepth.Y) / 2)
            ArmscyeTop.X = FrontShoulderPt.X + 3 / 8 - udtSetting.FChestWidth
            ArmscyeTop.Y = FUpperChest + udtSetting.FChestLevel - udtSetting.Armdrop

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4
            CfNeckPt.X = 0
            CfNeckPt.Y = ArmscyeTop.Y - 2

            GetExtensions(FExtension, BExtension)

            DrawAlternateCenterFront(CfNeckPt, FrontFinLength - udtSetting.CfExtension, FExtension, 100, colUFront)

            gdCFLength = CfNeckPt.Y + (FrontFinLength - udtSetting.CfExtension)

            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y
            dpP2.X = ArmscyeTop.X + 2
            dpP2.Y = ArmscyeTop.Y

            AddArcBP(CfNeckPt, dpP1, dpP2)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y
            dpP1.X = ArmscyeTop.X + 2
            dpP1.Y = ArmscyeTop.Y + 10
            AddLineBP(dpP0, dpP1)
            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10
            AddLineBP(ArmscyeTop, dpP1)
            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y + 10
            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10
            AddLineBP(dpP0, dpP1)

            EmpireFrontWaistline()

            ' gdFWaistLength is set to FWaist only when BeltedFront is set or ULength is 2;
            ' otherwise this routine leaves it unchanged.
            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Then
                gdFWaistLength = FWaist
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)

            End If

            If udtStyle.ULength = 2 Then
                BeltFront()
            End If


            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            DressTieTopBack()

        Catch ex As System.Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Empire dress back for the tie top. It computes empire darts from the dress waist length,
    ''' matches the arm depth to the front side seam, draws a 2-wide tie strip and the armhole, and
    ''' finishes with the empire waistline, seams, separation and an optional belt.
    ''' </summary>
    Friend Sub DressTieTopBack()

        Dim BUpperChest As Double
        Dim LastDepth As Double
        Dim BackShoulderPt As modStructures.Point2d

        giBBodySide = 0

        GetLayer(iLayerNum, colLayerColor, 2)

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, dpP0)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2

        LastDepth = Depth + 1 - udtMeas.Cb / 2
        Depth = Depth - (LastDepth - 0.375)

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -gdBodyWidth + (BHip - 0.75)
        BSideWaist.Y = 0

        ' The back empire darts use the GetDressWaistLength value. CalcBackArmDepth then fits the
        ' back to gdFSideseamLength from DressTieTopFront.
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        BackShoulderPt.X = gdpBShldPt.X
        BackShoulderPt.Y = gdpBShldPt.Y


        BUpperChest = BackShoulderPt.Y - ((BackShoulderPt.Y - BArmDepth.Y) / 2)
        ArmscyeTop.X = BackShoulderPt.X - 3 / 8 + udtSetting.BChestWidth
        ArmscyeTop.Y = BUpperChest + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4

        Dim CbNeckPt As Point2d
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = ArmscyeTop.Y - 2

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        GetExtensions(FExtension, BExtension)

        DrawAlternateCenterBack(CbNeckPt, BackFinLength - udtSetting.CbExtension, BExtension, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        dpP1.X = -gdBodyWidth + 1 / 4
        dpP1.Y = CbNeckPt.Y
        dpP2.X = ArmscyeTop.X - 2
        dpP2.Y = ArmscyeTop.Y

        AddArcBP(CbNeckPt, dpP1, dpP2)
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        ' For WaistFit 2, BSideWaist is moved under BArmDepth only after CalcBackArmDepth has used
        ' its old X, and the new X is copied to gdpBSideWaist.X.
        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = ArmscyeTop.X - 2
        dpP0.Y = ArmscyeTop.Y
        dpP1.X = ArmscyeTop.X - 2
        dpP1.Y = ArmscyeTop.Y + 10
        AddLineBP(dpP0, dpP1)
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        AddLineBP(ArmscyeTop, dpP1)
        dpP0.X = ArmscyeTop.X - 2
        dpP0.Y = ArmscyeTop.Y + 10

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        AddLineBP(dpP0, dpP1)

        ' Add Garment Outline Title
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"

        ' The title is drawn before EmpireBackWaistline, so it is added ahead of the waistline
        ' lines.
        DrawText(dpP0, 104)

        EmpireBackWaistline()

        ' As on the front, gdBWaistLength takes BWaist only for BeltedBack or ULength 2.
        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Then
            gdBWaistLength = BWaist
        End If

        ' Draw Plot Lines
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)

        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        If udtStyle.ULength = 2 Then
            BeltBack()
        End If

    End Sub

    ''' <summary>
    ''' Short top that ends HipDepth/2 below Y = 0. It uses the regular neckline, shoulder and
    ''' armhole helpers and a straight side, then draws the back and a separate waistband rectangle.
    ''' </summary>
    Friend Sub WaistbandTopFront()

        Try

            GetLayer(iLayerNum, colLayerColor, 1)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            ' Example: HipDepth 8 puts both hem heights at -4.
            FrontFinLength = -(udtSetting.HipDepth / 2)
            BackFinLength = -(udtSetting.HipDepth / 2)

            ' Find depth of top hem or top of waist facing
            Depth = udtMeas.Cf / 3 * 2
            CbWaist = Depth + 1 - udtMeas.Cb / 2

            ' Same reduction as the tie tops: Depth becomes Cb / 2 - 1 + 3/8, independent of Cf.
            Depth = Depth - (CbWaist - 3 / 8)
            SideDartAngle = 0
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            ' The side drops straight from FArmDepth. FSideWaist shares that X at Y = 0, so the
            ' recorded side seam length spans from arm depth to Y = 0.
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            AddLineBP(FArmDepth, FSideHem)

            dpP0.X = 0
            dpP0.Y = FSideHem.Y
            AddLineBP(dpP0, FSideHem)

            ' A circle marking goes 4 above the side hem on the side line.
            dpP0.X = FSideHem.X
            dpP0.Y = FSideHem.Y + 4

            CircleMarking(dpP0)

            If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
                AddSeams(100, colUFront, True)

            End If

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            ' The back runs before the waistband. TopWaistband then calls GetHip again, replacing
            ' FHip and BHip.
            WaistbandTopBack()

            TopWaistband()

        Catch ex As System.Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Waistband-top back, mirrored from X = -gdBodyWidth. It uses BackFinLength from
    ''' WaistbandTopFront for the neckline and gdpFArmDepth.Y for the arm depth, and ends its side
    ''' straight down at -(HipDepth/2).
    ''' </summary>
    Friend Sub WaistbandTopBack()

        giBBodySide = 0

        GetLayer(iLayerNum, colLayerColor, 2)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2
        CbWaist = Depth + 1 - udtMeas.Cb / 2

        Depth = Depth - (CbWaist - 3 / 8)

        DrawNecklineBack(BackFinLength, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -gdBodyWidth + (BHip - 0.75)
        BSideWaist.Y = 0

        ' This second assignment replaces the arm depth height with gdpFArmDepth.Y, which takes
        ' the place of the Depth value set two steps earlier.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = gdpFArmDepth.Y

        BSideHem.X = BArmDepth.X
        BSideHem.Y = -(udtSetting.HipDepth / 2)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y


        DrawBackShoulderLine(NeckPt, ShoulderPt)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)


        AddLineBP(BArmDepth, BSideHem)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideHem.Y
        AddLineBP(dpP0, BSideHem)

        dpP0.X = BSideHem.X
        dpP0.Y = BSideHem.Y + 4

        CircleMarking(dpP0)

        ' Draw Plot Lines
        If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
            AddSeams(104, colUBack, True)

        End If

        ' Add Garment Outline Title
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2

        gsPieceName = "Back"

        DrawText(dpP0, 104)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws the waistband as a rectangle from X = 0 to W and from Y = 0 to FB. It adds a center
    ''' line flagged as a mirror line, a fold label, and filled circle markings at the combined hip
    ''' width on both long edges.
    ''' </summary>
    Friend Sub TopWaistband()
        Dim FB As Double
        Dim W As Double

        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        GetHip(FHip, BHip)

        FB = (udtSetting.HipDepth / 2)
        ' Example: HipDepth 8, FHip 10 and BHip 9 give FB 4 and W -34. The markings sit at X =
        ' -19, 15 short of the far end.
        W = -(FHip + BHip + 15)

        dpP0.X = 0
        ' DrawCF gets ends extended by SeamAll below Y = 0 and above FB.
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = FB + udtSetting.SeamAll

        DrawCF(dpP0, dpP1)

        ' gActiveCAD.Last fills glEHandle0, and SetMirrorLineXData is applied to that handle only
        ' when Last returns True.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetMirrorLineXData(glEHandle0)
        End If

        dpP0.X = -(1 / 4)
        dpP0.Y = 1
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        dpP0.X = 0
        dpP0.Y = FB
        dpP1.X = W
        dpP1.Y = FB
        AddLineBP(dpP0, dpP1)

        dpP0.X = W
        dpP0.Y = FB
        dpP1.X = W
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = W
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = -(FHip + BHip)
        dpP0.Y = 0

        FilledCircleMarking(dpP0)

        dpP0.X = -(FHip + BHip)
        dpP0.Y = FB
        FilledCircleMarking(dpP0)

        gsPieceName = "Waistband"

        dpP0.X = W / 2
        dpP0.Y = FB / 2

        DrawText(dpP0, 135)
        ' Draw Plot Lines
        If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
            AddSeams(135, colWaistband, True)
        End If

        dpP0.X = 0
        ' The waistband is passed an offset with no X part and Y = -(HipDepth + 3).
        dpP0.Y = -(udtSetting.HipDepth + 3)
        SeparatePieces(135, dpP0)

    End Sub

#Region "Twist Top"

    ''' <summary>
    ''' Empire-length twist top front. It builds the side bust dart geometry, upper darts, shoulder
    ''' and armhole, a straight side, the empire waistline and an optional belt, then hands over to
    ''' DressBack.
    ''' </summary>
    Friend Sub TwistTopFront()

        Try

            giFBodySide = 0

            GetLayer(iLayerNum, colLayerColor, 1)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2

            ' CalcSheathSideBustDart fills the side dart points, FSideWaist and FArmDepth.
            ' SideDartAngle comes from CalcAngle on FUDartPoint, SideTop and SideBottom and is
            ' passed to the neckline and upper dart helpers.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' FArmDepth is raised by twice BustAdj only in this routine; SheathTwistTopFront makes
            ' no such adjustment.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            ' The empire darts take SideBottom as their side reference here, where the tie tops
            ' pass FArmDepth.
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            AddLineBP(FArmDepth, FSideWaist)
            EmpireFrontWaistline()

            ' Add Garment Outline Title

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            ' Draw Plot Lines
            If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
                AddSeams(100, colUFront, True)

            End If

            If udtStyle.ULength = 2 Then
                BeltFront()
            End If

            DressBack()

        Catch ex As System.Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sheath version of the twist top. It uses the same dart, neckline and armhole sequence
    ''' without the BustAdj lift, draws the sheath side seam and optional skirt, then hands over to
    ''' SheathBack.
    ''' </summary>
    Friend Sub SheathTwistTopFront()

        Try

            giFBodySide = 0

            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' FrontFinLength here is the GetSkirtFinLength value; no empire length is applied.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' Draw waist Darts
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            ' Draw front skirt
            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End If

            ' Draw Plot Lines
            If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            SheathBack()

        Catch ex As System.Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try
    End Sub

#End Region

#Region "Slanted Sideseam"

    ''' <summary>
    ''' Sheath front whose side seam slants outward from the arm depth to 8 beyond the hip width at
    ''' Y = 0, then drops straight to the hem. It adds hem shapes and an optional kick pleat, then
    ''' the back.
    ''' </summary>
    Friend Sub SheathSlantedSideseamFront()

        Try

            Dim CfHemPt As modStructures.Point2d

            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf / 3 * 2

            CfHemPt.X = 0
            CfHemPt.Y = FrontFinLength - udtSetting.CfExtension

            FSideHem.X = -(FHip + 8)
            FSideHem.Y = FrontFinLength

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop


            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' The side seam length is measured to the fitted point 0.75 inside the hip; the point
            ' is then moved out for drawing. Example: FHip 10 measures to X = -9.25 and draws to X
            ' = -18.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            FSideWaist.X = -(FHip + 8)
            FSideWaist.Y = 0

            AddLineBP(FArmDepth, FSideWaist)
            AddLineBP(FSideHem, FSideWaist)

            DrawDiamondMarking(FSideWaist)
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            SkirtFrontHemShapes(CfHemPt, FSideHem)

            If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
                AddSeams(100, colUFront, True)
            End If

            If udtStyle.FKickPleat = True Then
                DrawFrontKickPleat(FSideHem.Y)
            End If

            SheathSlantedSideseamBack()

        Catch ex As System.Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back for the slanted-side sheath. It takes the arm depth height and BackFinLength from
    ''' SheathSlantedSideseamFront and slants the side to 8 beyond the hip width, measured from
    ''' -gdBodyWidth.
    ''' </summary>
    Friend Sub SheathSlantedSideseamBack()

        Dim CbHemPt As modStructures.Point2d

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        ' The back arm depth height is copied from the front's FArmDepth, so the two side seams
        ' start level.
        BArmDepth.Y = FArmDepth.Y


        BSideWaist.X = -gdBodyWidth + (BHip - 0.75)
        BSideWaist.Y = 0

        CbHemPt.X = -gdBodyWidth
        CbHemPt.Y = BackFinLength - udtSetting.CbExtension

        BSideHem.X = -(gdBodyWidth - (BHip + 8))
        BSideHem.Y = BackFinLength

        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        DrawNecklineBack(BackFinLength, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        ' BSideWaist is reassigned from the fitted X above to the slanted X, 8 further toward
        ' positive X.
        BSideWaist.X = -(gdBodyWidth - (BHip + 8))
        BSideWaist.Y = 0
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(BSideWaist, BSideHem)
        DrawDiamondMarking(BSideWaist)
        SkirtBackHemShapes(CbHemPt, BSideHem)

        If udtStyle.BKickPleat = True Then
            DrawBackKickPleat(BSideHem.Y)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

#End Region

#Region "Blouses"
    ''' <summary>
    ''' Tie blouse front. The body ends 2 below Y = 0, and a tie hangs below it, 15 long at X = 0
    ''' and curving in from the side. It then draws the back.
    ''' </summary>
    Friend Sub TieBlouseFront()

        Try

            GetLayer(iLayerNum, colLayerColor, 1)

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            ' The hem is fixed at -2 regardless of measurements; the tie curves hang below it.
            FrontFinLength = -(2)

            Depth = udtMeas.Cf / 3 * 2
            CbWaist = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 3 / 8)

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' The shoulder is a plain line from NeckPt to ShoulderPt, with no shoulder-line helper
            ' as used in the sheath routines.
            AddLineBP(NeckPt, ShoulderPt)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            ' The recorded side length runs from arm depth to Y = 0; FSideWaist is then moved down
            ' to the -2 hem for drawing.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FrontFinLength
            AddLineBP(FArmDepth, FSideWaist)

            ' The center tie edge runs 15 down from the hem, bowing 0.5 off X = 0 at 10 down.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = -(1 / 2)
            dpP1.Y = FrontFinLength - 10
            dpP2.X = 0
            dpP2.Y = FrontFinLength - 15

            AddArcBP(dpP0, dpP1, dpP2)

            ' The outer tie edge leaves the side hem, curves 3 inward by 6 down, then sweeps
            ' through 4 inside the side at 10 down to meet the center edge at 15 down.
            dpP0.X = FSideWaist.X
            dpP0.Y = FrontFinLength
            dpP1.X = (FSideWaist.X) + (3 / 2)
            dpP1.Y = FrontFinLength - 2
            dpP2.X = (FSideWaist.X) + 3
            dpP2.Y = FrontFinLength - 6

            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = (FSideWaist.X) + 3
            dpP0.Y = FrontFinLength - 6
            dpP1.X = (FSideWaist.X) + 4
            dpP1.Y = FrontFinLength - 10
            dpP2.X = 0
            dpP2.Y = FrontFinLength - 15

            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            TieBlouseBack()

        Catch ex As System.Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Front facing for the tie blouse. It builds a band FacingWidth wide along the side and under
    ''' the arm depth, repeats the tie outline, and adds seams under 129. It sets BackFinLength to
    ''' -2, the value TieBlouseFront uses for FrontFinLength, and computes its own FArmDepth with a
    ''' 0.5 lift.
    ''' </summary>
    Friend Sub TieBlouseFrontFacing()

        Try

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)
            BackFinLength = -(2)
            Depth = udtMeas.Cf / 3 * 2
            CbWaist = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 3 / 8)
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = BackFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 1 / 2

            NoDartNecklineFacings()
            GetLayer(iLayerNum, colLayerColor, 13)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderPt)
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = BackFinLength
            ' Locate moves FArmDepth FacingWidth from the side hem point along the side line, and
            ' the side line is drawn only between those two points.
            Locate(FSideWaist, FArmDepth, udtSetting.FacingWidth, FArmDepth)
            AddLineBP(FArmDepth, FSideWaist)
            ' A horizontal from that point to X = -FacingWidth closes the inner edge of the facing
            ' band.
            dpP1.X = -udtSetting.FacingWidth
            dpP1.Y = FArmDepth.Y
            AddLineBP(FArmDepth, dpP1)

            dpP0.X = 0
            dpP0.Y = BackFinLength
            dpP1.X = -(1 / 2)
            dpP1.Y = BackFinLength - 10
            dpP2.X = 0
            dpP2.Y = BackFinLength - 15

            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = FSideWaist.X
            dpP0.Y = BackFinLength
            dpP1.X = (FSideWaist.X) + (3 / 2)
            dpP1.Y = BackFinLength - 2
            dpP2.X = (FSideWaist.X) + 3
            dpP2.Y = BackFinLength - 6

            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = (FSideWaist.X) + 3
            dpP0.Y = BackFinLength - 6
            dpP1.X = (FSideWaist.X) + 4
            dpP1.Y = BackFinLength - 10
            dpP2.X = 0
            dpP2.Y = BackFinLength - 15

            AddArcBP(dpP0, dpP1, dpP2)

            If udtSetting.SeamAll > 0 Then  ' Draw Plot Lines
                AddSeams(129, colFacingFront, True)

            End If

        Catch ex As Exception
            Dim CodeRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(CodeRoutine, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Tie blouse back, mirrored from X = -gdBodyWidth. The side drops straight to the -2 hem, and
    ''' a hem allowance box HemWidth deep is drawn and extended SeamAll past the side.
    ''' </summary>
    Friend Sub TieBlouseBack()

        Dim LastDepth As Double

        BackFinLength = -(2)

        GetLayer(iLayerNum, colLayerColor, 2)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'Calculate Depth
        Depth = udtMeas.Cf / 3 * 2
        LastDepth = Depth + 1 - udtMeas.Cb / 2
        Depth = Depth - (LastDepth - 3 / 8)
        DrawNecklineBack(BackFinLength, 104, colUBack)
        GetLayer(iLayerNum, colLayerColor, 2)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -gdBodyWidth + (BHip - 0.75)
        BSideWaist.Y = 0
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawBackShoulderLine(NeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        ' The side point drops to the hem height on the arm depth X; the fitted BSideWaist set
        ' above is not used for drawing.
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BackFinLength
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        DrawHemline(dpP0, BSideWaist)

        ' The hem allowance line sits HemWidth below the hem and runs from -gdBodyWidth to SeamAll
        ' past the side.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - udtSetting.HemWidth

        dpP1.X = BSideWaist.X + udtSetting.SeamAll
        dpP1.Y = BackFinLength - udtSetting.HemWidth

        DrawHemlineSeam(dpP0, dpP1)

        ' A vertical at that same X closes the hem allowance between the hem and its lower line.
        dpP0.X = BSideWaist.X + udtSetting.SeamAll
        dpP0.Y = BackFinLength

        dpP1.X = BSideWaist.X + udtSetting.SeamAll
        dpP1.Y = BackFinLength - udtSetting.HemWidth

        DrawHemlineSeam(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)


        ' Draw Plot Lines
        If udtSetting.SeamAll > 0 Then       ' Draw Plot Lines
            AddSeams(104, colUBack, True)

        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Draws the outer edge of a front facing, from FShldPt to the center area. The shape is chosen
    ''' by udtStyle.FNeckline and, for some necklines, by udtStyle.UClosure. A neckline value
    ''' missing from the second Select draws nothing, as does a closure value missing from a case
    ''' that checks it.
    ''' </summary>
    Friend Sub DrawTieFacingOutsideEdge(ByVal FShldPt As modStructures.Point2d)

        ' Overwrites BustAdj, NeckPt and ShoulderPt in the module fields as a side effect.
        BustCupAdjustment(BustAdj)
        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y

        'Get the location of the approximate center front of the neckline
        Select Case udtStyle.FNeckline
            'All low closings
            Case 7
                ' Each case sets a height offset from Cf plus twice BustAdj. Example: FNeckline 4,
                ' Cf 15 and BustAdj 0.25 give 15 + 0.5 + 0.5 = 16. Unlisted necklines use Cf -
                ' FNeckDepth.
                CfNeckPt.Y = udtMeas.Cf + 1 + (BustAdj * 2)
            Case 4
                CfNeckPt.Y = udtMeas.Cf + 1 / 2 + (BustAdj * 2)
            Case 23
                CfNeckPt.Y = udtMeas.Cf + 1 / 2 + (BustAdj * 2)
            Case 8
                CfNeckPt.Y = udtMeas.Cf - 4 + (BustAdj * 2)
            Case 31
                CfNeckPt.Y = udtMeas.Cf - 1 + (BustAdj * 2)
            Case Else
                CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        End Select
        Dim CfDepth As Double

        Select Case udtStyle.FNeckline

            Case 1

                Select Case udtStyle.UClosure
                    Case 1, 2

                        ' For closures 1 and 2, one arc runs from the shoulder, through a point
                        ' 0.25 below it, to the point FacingWidth in from X = 0 and FacingWidth
                        ' below CfNeckPt.
                        dpP0.X = -modStructures.udtSetting.FacingWidth
                        dpP0.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                        dpP1.X = FShldPt.X
                        dpP1.Y = FShldPt.Y - 1 / 4
                        AddArcBP(FShldPt, dpP1, dpP0)

                    Case 3

                        'Find the point were arc strikes ZipLine
                        dpP0.X = -modStructures.udtSetting.FacingWidth
                        dpP0.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                        dpP1.X = FShldPt.X
                        dpP1.Y = FShldPt.Y - 1 / 4

                        ' P0 is taken on that same arc with FacingWidth. The edge follows the arc
                        ' only as far as P0, then turns along a second arc to the CfDepth X at the
                        ' same depth.
                        LocatePtArc(FShldPt, dpP1, dpP0, modStructures.udtSetting.FacingWidth, P0)

                        'Create shoulder to arc intersection
                        AddArcBP(FShldPt, dpP1, P0)

                        'Create inside neck and CF
                        dpP0.X = CfDepth
                        dpP0.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                        dpP1.X = dpP0.X - 1 / 4
                        dpP1.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                        AddArcBP(P0, dpP1, dpP0)

                    Case 0, 5
                        dpP0.X = -modStructures.udtSetting.FacingWidth
                        dpP0.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                        dpP1.X = FShldPt.X
                        dpP1.Y = FShldPt.Y - 1 / 4

                        LocatePtArc(FShldPt, dpP1, dpP0, modStructures.udtSetting.FacingWidth, P0)

                        'Create shoulder to arc intersection
                        AddArcBP(FShldPt, dpP1, P0)

                        'Create inside neck and CF
                        dpP0.X = CfDepth
                        dpP0.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                        dpP1.X = dpP0.X - 1 / 4
                        dpP1.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                        AddArcBP(P0, dpP1, dpP0)

                End Select

            Case 3, 11, 12, 16, 19, 28
                ' These necklines get one straight line from the shoulder to the point FacingWidth
                ' in from X = 0 and FacingWidth below CfNeckPt.
                dpP1.X = -modStructures.udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                AddLineBP(FShldPt, dpP1)

            Case 2, 27


                Select Case udtStyle.UClosure
                    'Create CfLine intersection

                    Case 1, 2


                        'This is where the center front needs to end at line
                        dpP0.X = 0
                        ' The target curve ends at X = 0 on CfNeckPt's height through a point 0.25
                        ' off it, and starts at dpP2, 11/16 beyond NeckPt.X and 1 13/16 above
                        ' CfNeckPt.
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = -1 / 4
                        dpP1.Y = CfNeckPt.Y
                        ' Find arc that matchs desired curve
                        dpP2.X = NeckPt.X + 11 / 16
                        dpP2.Y = CfNeckPt.Y + 1 + 13 / 16

                        ' P2 is taken on that curve with 1/4 and retaken with -1/4 when the first
                        ' result lies above dpP2. LinePt with 1/4 and -gdRAngle then replaces P2,
                        ' and Locate sets it FacingWidth from dpP2 toward that result.
                        LocatePtArc(dpP2, dpP1, dpP0, 1 / 4, P2)


                        If P2.Y > dpP2.Y Then
                            LocatePtArc(dpP2, dpP1, dpP0, -1 / 4, P2)

                        End If

                        'Move out a 1/4"
                        LinePt(dpP2, P2, 1 / 4, -gdRAngle, P2)

                        Locate(dpP2, P2, modStructures.udtSetting.FacingWidth, P2)
                        'Create shoulder to arc intersection
                        AddLineBP(P2, FShldPt)

                        'Create inside neck and CF
                        dpP0.X = -modStructures.udtSetting.FacingWidth
                        dpP0.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth

                        ' The inner edge arcs from P2, through a point 1/20 over and 1/4 below it,
                        ' to the point FacingWidth in from X = 0 and FacingWidth below CfNeckPt.
                        dpP1.X = P2.X + 1 / 20
                        dpP1.Y = P2.Y - 1 / 4
                        'Create Arc from Cf to  Neck /Shoulder intersection
                        AddArcBP(P2, dpP1, dpP0)


                    Case 3
                        'This is where the center front needs to end at line
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = -1 / 4
                        dpP1.Y = CfNeckPt.Y
                        ' Find arc that matchs desired curve
                        dpP2.X = NeckPt.X + 11 / 16
                        dpP2.Y = CfNeckPt.Y + 1 + 13 / 16

                        LocatePtArc(dpP2, dpP1, dpP0, 1 / 4, P2)


                        If P2.Y > dpP2.Y Then
                            LocatePtArc(dpP2, dpP1, dpP0, -1 / 4, P2)

                        End If

                        'Move out a 1/4"
                        LinePt(dpP2, P2, 1 / 4, -gdRAngle, P2)

                        Locate(dpP2, P2, modStructures.udtSetting.FacingWidth, P2)
                        'Create shoulder to arc intersection
                        AddLineBP(P2, FShldPt)

                        'Create inside neck and CF

                        dpP0.X = CfDepth
                        ' Closures 3, 0 and 5 end this arc at the CfDepth X instead, with the
                        ' middle point 1/4 toward negative X at the same depth.
                        dpP0.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                        dpP1.X = dpP0.X - 1 / 4
                        dpP1.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                        'Create Arc from Cf to  Neck /Shoulder intersection
                        AddArcBP(P2, dpP1, dpP0)


                    Case 0, 5

                        'This is where the center front needs to end at line
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = -1 / 4
                        dpP1.Y = CfNeckPt.Y
                        ' Find arc that matchs desired curve
                        dpP2.X = NeckPt.X + 11 / 16
                        dpP2.Y = CfNeckPt.Y + 1 + 13 / 16

                        LocatePtArc(dpP2, dpP1, dpP0, 1 / 4, P2)


                        If P2.Y > dpP2.Y Then
                            LocatePtArc(dpP2, dpP1, dpP0, -1 / 4, P2)

                        End If

                        'Move out a 1/4"
                        LinePt(dpP2, P2, 1 / 4, -gdRAngle, P2)

                        Locate(dpP2, P2, modStructures.udtSetting.FacingWidth, P2)
                        'Create shoulder to arc intersection
                        AddLineBP(P2, FShldPt)

                        'Create inside neck and CF

                        dpP0.X = CfDepth
                        dpP0.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                        dpP1.X = dpP0.X - 1 / 4
                        dpP1.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                        'Create Arc from Cf to  Neck /Shoulder intersection
                        AddArcBP(P2, dpP1, dpP0)

                End Select

            Case 6, 26
                ' A square corner: a horizontal FacingWidth below CfNeckPt from the shoulder X to
                ' FacingWidth in from X = 0, and a vertical at the shoulder X joining it to
                ' FShldPt.
                dpP0.X = FShldPt.X
                dpP0.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth


                dpP1.X = 0 - modStructures.udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth

                AddLineBP(dpP0, dpP1)

                dpP0.X = FShldPt.X
                dpP0.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth


                dpP1.X = FShldPt.X
                dpP1.Y = FShldPt.Y
                AddLineBP(dpP0, dpP1)

            Case 5
                ' P0 is 1/2 beyond NeckPt.X less FacingWidth and 1 above CfNeckPt. A line joins it
                ' to the shoulder, and an arc through 1/20 over and 1/4 down carries it to the
                ' facing point near X = 0.
                P0.X = (NeckPt.X + 1 / 2) - modStructures.udtSetting.FacingWidth
                P0.Y = CfNeckPt.Y + 1
                AddLineBP(P0, FShldPt)
                dpP0.X = -modStructures.udtSetting.FacingWidth
                dpP0.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                dpP1.X = P0.X + 1 / 20
                dpP1.Y = P0.Y - 1 / 4
                'This is where the center front needs to end at line
                'Create Arc from Cf to  Neck /Shoulder intersection
                AddArcBP(P0, dpP1, dpP0)

            Case 4, 17


                ' One arc runs from the facing point near X = 0, through a point 1/4 further
                ' toward negative X at the same depth, to the shoulder.
                dpP0.X = -modStructures.udtSetting.FacingWidth
                dpP0.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth

                dpP1.X = dpP0.X - 1 / 4
                dpP1.Y = dpP0.Y

                'This is where the center front needs to end at line
                'Create Arc from Cf to  Neck /Shoulder intersection
                AddArcBP(dpP0, dpP1, FShldPt)

            Case 7, 15
                dpP1.X = -modStructures.udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                AddLineBP(FShldPt, dpP1)
            Case 9, 10, 18
                ' A vertical from the shoulder down to FacingWidth below CfNeckPt, then a
                ' horizontal to FacingWidth in from X = 0.
                dpP0.X = FShldPt.X
                dpP0.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                AddLineBP(FShldPt, dpP0)
                dpP1.X = -modStructures.udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - modStructures.udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)
        End Select

    End Sub

#End Region
End Module
