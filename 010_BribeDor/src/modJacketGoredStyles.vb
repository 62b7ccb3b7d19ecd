''' <summary>
''' Draws gored jacket and blazer pattern pieces onto CAD layers from the body measurements in
''' udtMeas and the options in udtSetting and udtStyle. Each jacket front routine outlines a main
''' front and a side front, and each jacket back routine a main back and a side back. The two pieces
''' are split along a gore seam that leaves the shoulder, armhole, neckline or centre panel and runs
''' through a waist dart to a dart point at hem level or hip depth. Working points live in module
''' fields that every routine reassigns, while results pass on through globals such as gdFShLth,
''' gdFHemline, gdBArmBot and the piece offsets. JacketShoulderGoredBack reads the front shoulder
''' length, and BlazerFront calls BlazerBack, which sizes the back hem from the front hem length, so
''' each front must be drawn before its back.
''' </summary>
Module modJacketGoredStyles
    ''' <summary>
    ''' Neck and shoulder points copied from the globals filled by the neckline routines and then
    ''' adjusted here; later changes to these copies do not write back to the globals.
    ''' </summary>
    Private NeckPt As modStructures.Point2d
    Private ShoulderPt As modStructures.Point2d
    ''' <summary>
    ''' Half the waist dart opening, added to and subtracted from the dart position to give the two
    ''' dart legs. BlazerBack never assigns it, so it draws with the value BlazerFront set just
    ''' before calling it.
    ''' </summary>
    Private dDartWidth As Double
    ''' <summary>
    ''' Waist-level ends of the dart legs, always at Y = 0; the leg nearer the piece's centre line
    ''' belongs to the main piece and the other to the side piece.
    ''' </summary>
    Private WaistRightDart As modStructures.Point2d
    Private WaistLeftDart As modStructures.Point2d
    ''' <summary>
    ''' Scratch points reassigned before almost every drawing call; a value means something only
    ''' until the next assignment, so they are not read across blocks.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private dpP2 As modStructures.Point2d
    ''' <summary>
    ''' Height of chest level above the waist line, rebuilt in every routine from udtMeas.Cf and
    ''' udtMeas.Cb.
    ''' </summary>
    Private Depth As Double
    ''' <summary>
    ''' Front and back halves of chest, waist and hip, refilled at the start of each routine.
    ''' </summary>
    Private FChest As Double
    Private BChest As Double
    Private FWaist As Double
    Private BWaist As Double
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' Armhole depth points: X is the chest width in from centre front or centre back, Y is Depth
    ''' lowered by Armdrop.
    ''' </summary>
    Private FArmDepth As modStructures.Point2d
    Private BArmDepth As modStructures.Point2d
    ''' <summary>
    ''' ArmscyeTop is where the armhole-based gore seams start; UArmMid and LArmMid are the middle
    ''' points of the upper and lower armhole arcs.
    ''' </summary>
    Private ArmscyeTop As modStructures.Point2d
    Private UArmMid As modStructures.Point2d
    Private LArmMid As modStructures.Point2d
    ''' <summary>
    ''' Blazer back-blade points built from the back shoulder; MidBlade2 starts the blazer side seam
    ''' and lower armhole.
    ''' </summary>
    Private MidBlade As modStructures.Point2d
    Private MidBlade2 As modStructures.Point2d
    ''' <summary>
    ''' Finished-length Y used for every hem line, and the turn-up depth measured up from it; both
    ''' come from GetShirtFinLength.
    ''' </summary>
    Private FinLength As Double
    Private HemAllowance As Double
    ''' <summary>
    ''' Lower ends of the front (DartPoint) and back (BDartPoint) gore darts, at hem level or at hip
    ''' depth.
    ''' </summary>
    Private DartPoint As modStructures.Point2d
    Private BDartPoint As modStructures.Point2d
    ''' <summary>
    ''' Point on the shoulder line where the shoulder-gored pieces split.
    ''' </summary>
    Private MidShlth As modStructures.Point2d
    ''' <summary>
    ''' General curve points whose meaning changes from routine to routine: arc middles, midpoints
    ''' and located points.
    ''' </summary>
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P2 As modStructures.Point2d
    ''' <summary>
    ''' A distance along a seam, reused for the shoulder split position and the blazer marking leg.
    ''' </summary>
    Private LegLength As Double

    ''' <summary>
    ''' Draws the shoulder-gored front. The main front runs from the neck point to MidShlth on the
    ''' shoulder, curves down to the inner waist dart leg and on to DartPoint. The side front takes
    ''' the rest of the shoulder, the armhole, the side seam and the outer dart leg. Both pieces get
    ''' hems and, when SeamAll &gt; 0, seam allowances, and then the side front is moved apart.
    ''' gdFShLth, gdFHemline and gdBArmBot are left for later routines.
    ''' </summary>
    Friend Sub JacketShoulderGoredFront()
        Try
            ' The drawing calls take no layer argument, so this SetLayer/SetColor pair decides
            ' that everything up to the next pair belongs to the main front.
            gActiveCAD.SetLayer(-1, modLayerConstants.lMainFront)
            gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
            ' These fill FinLength, HemAllowance and the width halves; every later point depends
            ' on them, so they come before any geometry.
            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' Division binds tighter than subtraction, so only Cb is divided: Cf 18 and Cb 15 give
            ' 18 - 5 - 1 = 12.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            ' The armhole depth point sits FChest out from centre front (X = 0) and Armdrop below
            ' Depth; FChest 10, Depth 12 and Armdrop 1 give (-10, 11).
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' The dart legs straddle the dart position: FTorsoDartPosition 4 and half width 0.5
            ' put the right leg at X -3.5 (toward centre front, main front) and the left leg at
            ' -4.5 (side front).
            dDartWidth = GetFrontDartWidth()
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0

            DartPoint.X = -udtSetting.FTorsoDartPosition
            ' The test compares the setting FinLength, not the local FinLength. When the setting
            ' is at or under hip depth, the dart runs to hem level less the centre-front
            ' extension. Longer jackets stop the dart at -HipDepth and add a straight drop to the
            ' hem below, so with HipDepth 8 the dart point is at Y -8.
            If udtSetting.FinLength <= udtSetting.HipDepth Then
                DartPoint.Y = FinLength - udtSetting.CfExtension
            ElseIf udtSetting.FinLength > udtSetting.HipDepth Then
                DartPoint.Y = -udtSetting.HipDepth
            End If

            ' The copies below read gdpFNeckPt and gdpFShldPt after this call, so the neckline
            ' must be drawn first.
            DrawNecklineFront(FinLength, HemAllowance, lMainFront, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Only a positive ShoulderLength raises the shoulder end by 0.25 before it is
            ' relocated; zero or negative lengths keep the height the neckline routine gave it.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

            ' Locate gets ShoulderPt as both input and output, so the shoulder point is replaced
            ' in place using the negated ShoulderLength. gdFShLth then records the resulting
            ' neck-to-shoulder length, which JacketShoulderGoredBack uses for the back shoulder.
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The split point is half the shoulder length plus ShoulderDartPos from the neck: a
            ' shoulder 5 long with ShoulderDartPos 0.5 gives 3.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, MidShlth)

            AddLineBP(NeckPt, MidShlth)

            ' The arc's middle point is the dart leg raised 0.25 on the same X, so the gore seam
            ' curves from MidShlth into the waist end of the inner dart leg.
            P0.X = WaistRightDart.X
            P0.Y = WaistRightDart.Y + 0.25
            AddArcBP(MidShlth, P0, WaistRightDart)
            AddLineBP(WaistRightDart, DartPoint)

            ' The straight drop from DartPoint to hem level is needed only when the dart stopped
            ' at hip depth; otherwise DartPoint is already at the hem.
            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                AddLineBP(DartPoint, dpP1)
            End If

            Select Case udtStyle.HemShape
                ' The straight hem is drawn only from the dart to X = -3, and 3 is added back:
                ' with DartPoint.X -4 the line is 1 long and gdFHemline becomes 4, the full
                ' distance to centre front.
                Case udtHemShape.hmStraight
                    dpP0.X = DartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = -3
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    AddLineBP(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1) + 3

                ' Other hem shapes run from centre front (X 0) to the dart through DrawHemline, so
                ' no length is added.
                Case Else
                    dpP0.X = 0
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    DrawHemline(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1)
            End Select

            ' Turn-up marks for non-straight hems: a line HemAllowance above the hem, from SeamAll
            ' beyond the dart to centre front, and a short vertical at the dart edge that closes
            ' it.
            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemShape <> udtHemShape.hmStraight Then
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X - udtSetting.SeamAll
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            End If


            ' The label anchor is 3 in from centre front and 2 above chest depth. gsPieceName is
            ' set just before the call because the label call takes no name argument.
            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, lMainFront)

            '*********************************************************************************************************************************  
            '     Draw the Side Front pattern piece. 
            '********************************************************************************************************************************* 
            gActiveCAD.SetLayer(-1, modLayerConstants.lSideFront)
            ' From here the outlines go to the side front layer; the segment from MidShlth to
            ' ShoulderPt is the part of the shoulder the main front did not take.
            gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
            AddLineBP(MidShlth, ShoulderPt)

            ' Mirrors the main front gore curve from the same MidShlth, but ends at the outer dart
            ' leg, so the two pieces share the seam shape.
            P0.X = WaistLeftDart.X
            P0.Y = WaistLeftDart.Y + 0.25
            AddArcBP(MidShlth, P0, WaistLeftDart)
            AddLineBP(DartPoint, WaistLeftDart)

            ' The same hip-depth drop as on the main front, drawn again so the side front layer
            ' carries its own copy of the dart edge.
            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                AddLineBP(DartPoint, dpP1)
            End If

            ' The armhole is drawn on the side front, from the neck and shoulder points down to
            ' the armhole depth point.
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            ' A short underarm segment 0.75 out and 0.25 up from the armhole depth point. Its
            ' length, about 0.79, becomes gdBArmBot, and the back routines add their lower armhole
            ' arc to it.
            dpP0.X = FArmDepth.X - 0.75
            dpP0.Y = FArmDepth.Y + 0.25
            AddLineBP(FArmDepth, dpP0)
            gdBArmBot = LINELENGTH(FArmDepth, dpP0)

            ' The side seam is an arc from the underarm end, through 0.5 beyond the armhole X at
            ' the waist, to 0.75 beyond it at hem level; with FChest 10 it passes X -10.5 at Y 0
            ' and ends at -10.75.
            dpP1.X = FArmDepth.X - 0.5
            dpP1.Y = 0
            dpP2.X = FArmDepth.X - 0.75
            dpP2.Y = FinLength
            AddArcBP(dpP0, dpP1, dpP2)

            ' The side front hem assigns gdFHemline again, so after this routine it holds this
            ' piece's hem length, not the main front's.
            Select Case udtStyle.HemShape
                Case udtHemShape.hmStraight
                    ' With a centre-front extension, the dart end sits CfExtension off hem level,
                    ' so a three-point arc, its middle 0.25 outside the dart, joins it to the side
                    ' seam bottom; without one a straight line is enough.
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If
                Case Else
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        DrawHemlineCurve(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
            End Select

            ' Turn-up marks are added only for non-straight hems with no centre-front extension: a
            ' horizontal line HemAllowance above the hem between the two edges, each pushed out by
            ' SeamAll, plus a vertical at each edge.
            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemShape <> udtHemShape.hmStraight Then
                    If udtSetting.CfExtension = 0 Then
                        dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                        dpP0.Y = FinLength - HemAllowance
                        dpP1.X = DartPoint.X + udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = DartPoint.X + udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = DartPoint.X + udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
            End If

            ' The grainline is vertical, 2 inside the armhole depth X, and runs from FinLength + 3
            ' to chest depth.
            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            DrawGrainline(dpP0, dpP1)

            dpP0.X = DartPoint.X - 2
            dpP0.Y = Depth
            gsPieceName = "Side Front"
            DrawText(dpP0, lSideFront)

            ' Seam allowances are added only after both layers are fully outlined, with one call
            ' per layer.
            If udtSetting.SeamAll > 0 Then AddSeams(lMainFront, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lSideFront, colUSFront, True)

            ' GetSeparatePiecesFrontOffset fills dpP0 with the shift, and only the side front
            ' layer is moved; the main front stays where it was drawn.
            GetSeparatePiecesFrontOffset(dpP0)

            SeparatePieces(lSideFront, dpP0)

        Catch ex As Exception
            ' The handler reports the failing routine by name; the steps after the failure, such
            ' as separating the side front, do not run.
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the shoulder-gored back and side back, mirroring the front but measuring from centre
    ''' back at X = -gdBodyWidth. It reads gdFShLth from a front routine to match the shoulder
    ''' lengths, adds its lower armhole arc to gdBArmBot, and stores the hem and offset globals.
    ''' Exceptions are not caught here and pass to the caller.
    ''' </summary>
    Friend Sub JacketShoulderGoredBack()
        gActiveCAD.SetLayer(-1, modLayerConstants.lMainBack)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        GetShirtFinLength(FinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

        ' Back X values are measured in from centre back: gdBodyWidth 20 and BChest 10 put the
        ' armhole depth point at X -10.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        ' With gdBodyWidth 20, BTorsoDartPosition 4 and half width 0.5, WaistRightDart is at -15.5
        ' (side back), WaistLeftDart at -16.5 (main back, nearer centre back) and BDartPoint at
        ' -16.
        dDartWidth = GetBackDartWidth()
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0

        BDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        ' The same rule as the front: the setting FinLength compared with HipDepth puts the dart
        ' point at hem level or at -HipDepth.
        If udtSetting.FinLength <= udtSetting.HipDepth Then
            BDartPoint.Y = FinLength - udtSetting.CfExtension
        ElseIf udtSetting.FinLength > udtSetting.HipDepth Then
            BDartPoint.Y = -udtSetting.HipDepth
        End If

        '******************************************************************************************************* 
        '     Draw the back pattern piece.
        '*******************************************************************************************************
        DrawNecklineBack(FinLength, HemAllowance, lMainBack, colUBack)

        ' Selected again because DrawNecklineBack receives its own layer and colour; this makes
        ' the following outlines land on the main back whatever that call left active.
        gActiveCAD.SetLayer(-1, modLayerConstants.lMainBack)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Only a positive ShoulderLength raises the back shoulder here, as on the front.
        If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = ShoulderPt.Y + 0.25

        ' The back shoulder is first set to the front length gdFShLth, then moved again by -0.5,
        ' with both calls writing ShoulderPt in place. A front routine must already have set
        ' gdFShLth.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Locate(ShoulderPt, NeckPt, -0.5, ShoulderPt)

        ' Back split point, half the back shoulder length plus ShoulderDartPos from the neck, as
        ' on the front.
        LegLength = LINELENGTH(NeckPt, ShoulderPt)
        LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
        Locate(NeckPt, ShoulderPt, LegLength, MidShlth)

        AddLineBP(NeckPt, MidShlth)

        ' Ease mark 0.5 from the neck on the main back; the side back gets one 0.5 from the
        ' shoulder end.
        Locate(NeckPt, ShoulderPt, 0.5, P1)
        FilledEaseCircleMarking(P1)
        ' UArmMid is 0.125 in and 0.75 down from the shoulder. ArmscyeTop is BChestWidth across
        ' and halfway between shoulder and armhole depth, shifted by BChestLevel: ShoulderPt.Y 17
        ' and BArmDepth.Y 11 give Y 14 + BChestLevel.
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        ' Main back gore curve from MidShlth, through a point 0.25 above the dart leg, to the leg
        ' nearer centre back.
        P0.X = WaistLeftDart.X
        P0.Y = WaistLeftDart.Y + 0.25
        AddArcBP(MidShlth, P0, WaistLeftDart)

        ' The kick pleat is drawn only when the style asks for it, on the main back layer that is
        ' current here.
        If udtStyle.BKickPleat = True Then DrawBackKickPleat(FinLength)

        AddLineBP(WaistLeftDart, BDartPoint)

        If udtSetting.FinLength > udtSetting.HipDepth Then
            dpP1.X = BDartPoint.X
            dpP1.Y = FinLength - udtSetting.CfExtension
            AddLineBP(BDartPoint, dpP1)
        End If

        ' The main back hem runs from the dart point X to centre back. Its turn-up lines sit
        ' SeamAll outside the dart edge and HemAllowance above the hem.
        dpP0.X = BDartPoint.X
        dpP0.Y = FinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        DrawHemline(dpP0, dpP1)
        gdBHemline = LINELENGTH(dpP0, dpP1)
        If (udtSetting.SeamAll > 0) Then
            dpP0.X = BDartPoint.X + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = BDartPoint.X + udtSetting.SeamAll
            dpP1.Y = FinLength
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BDartPoint.X + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        '*********************************************************************************************************************************  
        '     Draw the Side Back pattern piece. 
        '********************************************************************************************************************************* 
        gActiveCAD.SetLayer(-1, modLayerConstants.lSideBack)
        ' Side back outline starts with the rest of the split shoulder and its ease mark.
        gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)
        AddLineBP(MidShlth, ShoulderPt)
        Locate(ShoulderPt, NeckPt, 0.5, P0)
        FilledEaseCircleMarking(P0)

        P0.X = WaistRightDart.X
        P0.Y = WaistRightDart.Y + 0.25
        AddArcBP(MidShlth, P0, WaistRightDart)
        AddLineBP(WaistRightDart, BDartPoint)

        'call back upper armhole back subroutine
        DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)

        ' Lower armhole arc from ArmscyeTop, through a point 0.25 below it, to 1.25 out and 0.375
        ' above the armhole depth point. Its length is added to the gdBArmBot the front left, and
        ' gdBArmLength adds gdBArmTop to the total.
        dpP0.X = BArmDepth.X - 1.25
        dpP0.Y = BArmDepth.Y + 0.375
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, LArmMid, dpP0)
        FilledCircleMarking(ArmscyeTop)
        gdBArmBot = gdBArmBot + LENGTHOFARC(ArmscyeTop, LArmMid, dpP0)
        gdBArmLength = gdBArmTop + gdBArmBot

        ' Unlike the main back, this drop goes to FinLength itself without subtracting
        ' CfExtension.
        If udtSetting.FinLength > udtSetting.HipDepth Then
            dpP1.X = BDartPoint.X
            dpP1.Y = FinLength
            AddLineBP(BDartPoint, dpP1)
        End If

        ' The side seam arc starts at the underarm end, passes 0.75 toward centre back at the
        ' waist, and ends 0.5 toward the side at hem level; BArmDepth.X -10 gives -10.75 at Y 0
        ' and -9.5 at the hem.
        dpP0.X = BArmDepth.X - 1.25
        dpP0.Y = BArmDepth.Y + 0.375

        dpP1.X = BArmDepth.X - 0.75
        dpP1.Y = 0

        dpP2.X = BArmDepth.X + 0.5
        dpP2.Y = FinLength
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = BDartPoint.X
        dpP0.Y = FinLength

        ' The side back hem joins the dart point to dpP2, the side seam end left by the arc just
        ' drawn, and gdBHemline is replaced with this piece's hem length.
        DrawHemline(dpP0, dpP2)
        gdBHemline = LINELENGTH(dpP0, dpP2)

        ' Turn-up marks sit SeamAll beyond both side back edges and HemAllowance above the hem.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP1.Y = FinLength
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BDartPoint.X - udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = BDartPoint.X - udtSetting.SeamAll
            dpP1.Y = FinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = BDartPoint.X - udtSetting.SeamAll
            dpP1.Y = FinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)


        End If

        ' The grainline is 3 toward centre back from the armhole depth X and runs from armhole
        ' depth to FinLength + 3.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FinLength + 3
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, lMainBack)

        dpP0.X = BDartPoint.X + 2
        dpP0.Y = Depth
        gsPieceName = "Side Back"
        DrawText(dpP0, lSideBack)

        ' Seams come only after both back outlines are complete.
        If udtSetting.SeamAll > 0 Then AddSeams(lMainBack, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(lSideBack, colUSBack, True)

        ' The side back moves by the fetched offset, and the main back moves 4 less in X and 0 in
        ' Y. An offset X of 25 shifts them by 25 and 21, and those values are kept in
        ' gdSideBackXOffset and gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(lSideBack, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 4
        dpP0.Y = 0

        SeparatePieces(lMainBack, dpP0)

        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Draws the armhole-gored front, whose gore seam starts at ArmscyeTop on the armhole rather
    ''' than at the shoulder. The main front keeps the whole shoulder and the upper armhole, and the
    ''' side front gets the lower armhole and the side seam. Hems, turn-ups, labels and the
    ''' separation of the side front follow the shoulder-gored front.
    ''' </summary>
    Friend Sub JacketArmscyeGoredFront()
        Try
            gActiveCAD.SetLayer(-1, modLayerConstants.lMainFront)
            gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            dDartWidth = GetFrontDartWidth()
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0
            DartPoint.X = -udtSetting.FTorsoDartPosition
            If udtSetting.FinLength <= udtSetting.HipDepth Then
                DartPoint.Y = FinLength - udtSetting.CfExtension
            ElseIf udtSetting.FinLength > udtSetting.HipDepth Then
                DartPoint.Y = -udtSetting.HipDepth
            End If

            DrawNecklineFront(FinLength, HemAllowance, lMainFront, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' UArmMid is 0.125 toward centre front and 0.75 below the shoulder, and ArmscyeTop.X
            ' is 0.25 further in minus FChestWidth: ShoulderPt.X -6 and FChestWidth 3 give -8.625.
            ' Its Y starts halfway between shoulder and armhole depth, adds FChestLevel and
            ' subtracts Armdrop, which FArmDepth.Y already holds once.
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The shoulder line and upper armhole, down to ArmscyeTop, both go to the main front
            ' in this style.
            DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)
            DrawUpperFrontArmhole(ShoulderPt, UArmMid, ArmscyeTop)

            ' P0 is placed 2 from ArmscyeTop toward a point half the chest width in at chest
            ' depth. It serves as the middle of the gore arc, which ends at the inner dart leg.
            dpP0.X = -(FChest / 2)
            dpP0.Y = Depth
            Locate(ArmscyeTop, dpP0, 2, P0)
            AddArcBP(ArmscyeTop, P0, WaistRightDart)
            AddLineBP(WaistRightDart, DartPoint)

            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                AddLineBP(DartPoint, dpP1)
            End If

            Select Case udtStyle.HemShape

                Case udtHemShape.hmStraight
                    dpP0.X = DartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = -3
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    AddLineBP(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1) + 3

                Case Else
                    dpP0.X = 0
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    DrawHemline(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1)
            End Select

            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemShape <> udtHemShape.hmStraight Then
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X - udtSetting.SeamAll
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            End If


            ' Here the label anchor is at the dart X rather than 3 in from centre front.
            dpP0.X = DartPoint.X
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, lMainFront)

            gActiveCAD.SetLayer(-1, modLayerConstants.lSideFront)
            gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

            ' P0 is located again in the same way, so the side front edge passes through the same
            ' middle point but ends at the outer dart leg.
            dpP0.X = -(FChest / 2)
            dpP0.Y = Depth
            Locate(ArmscyeTop, dpP0, 2, P0)
            AddArcBP(ArmscyeTop, P0, WaistLeftDart)
            AddLineBP(WaistLeftDart, DartPoint)

            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                AddLineBP(DartPoint, dpP1)
            End If
            ' The lower armhole, from ArmscyeTop through LArmMid to the armhole depth point,
            ' belongs to the side front in this style.
            DrawLowerFrontArmhole(ArmscyeTop, LArmMid, FArmDepth)

            dpP0.X = FArmDepth.X - 0.75
            dpP0.Y = FArmDepth.Y + 0.25
            AddLineBP(FArmDepth, dpP0)
            gdBArmBot = LINELENGTH(FArmDepth, dpP0)

            dpP1.X = FArmDepth.X - 0.5
            dpP1.Y = 0
            dpP2.X = FArmDepth.X - 0.75
            dpP2.Y = FinLength
            AddArcBP(dpP0, dpP1, dpP2)

            Select Case udtStyle.HemShape
                Case udtHemShape.hmStraight
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If

                ' With an extension, the non-straight branch draws the hem arc with AddArcBP, as
                ' the straight branch does.
                Case Else
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
            End Select

            ' Turn-up marks follow the same rule as the shoulder-gored side front: non-straight
            ' hems with no centre-front extension only.
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.HemShape
                    Case udtHemShape.hmStraight
                    Case Else
                        If udtSetting.CfExtension = 0 Then
                            dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP0.Y = FinLength - HemAllowance
                            dpP1.X = DartPoint.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = DartPoint.X + udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = DartPoint.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
            End If

            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            DrawGrainline(dpP0, dpP1)

            ' The side front label sits 1 inside the armhole depth X and 2 below chest depth.
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = Depth - 2
            gsPieceName = "Side Front"
            DrawText(dpP0, lSideFront)

            If udtSetting.SeamAll > 0 Then AddSeams(lMainFront, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lSideFront, colUSFront, True)

            GetSeparatePiecesFrontOffset(dpP0)

            SeparatePieces(lSideFront, dpP0)

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back counterpart of the armhole gore. The back shoulder keeps the length the neckline
    ''' routine gave it and is drawn whole on the main back. The gore seam runs from ArmscyeTop to
    ''' the waist darts, and the side back receives the lower armhole and side seam. Exceptions pass
    ''' to the caller.
    ''' </summary>
    Friend Sub JacketArmscyeGoredBack()
        gActiveCAD.SetLayer(-1, modLayerConstants.lMainBack)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        GetShirtFinLength(FinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        dDartWidth = GetBackDartWidth()
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0

        BDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        If udtSetting.FinLength <= udtSetting.HipDepth Then
            BDartPoint.Y = FinLength - udtSetting.CfExtension
        ElseIf udtSetting.FinLength > udtSetting.HipDepth Then
            BDartPoint.Y = -udtSetting.HipDepth
        End If

        '******************************************************************************************************* 
        '     Draw the back pattern piece.
        '*******************************************************************************************************
        DrawNecklineBack(FinLength, HemAllowance, lMainBack, colUBack)
        gActiveCAD.SetLayer(-1, modLayerConstants.lMainBack)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ' ArmscyeTop.Y subtracts Armdrop as well: ShoulderPt.Y 17, BArmDepth.Y 11, BChestLevel 0
        ' and Armdrop 1 give 17 - 3 + 0 - 1 = 13.
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)

        ' P0 is 2 from ArmscyeTop toward a point half the back chest in from centre back at chest
        ' depth; the main back arc ends at the dart leg nearer centre back.
        dpP0.X = -(gdBodyWidth - BChest / 2)
        dpP0.Y = Depth
        Locate(ArmscyeTop, dpP0, 2, P0)
        AddArcBP(ArmscyeTop, P0, WaistLeftDart)

        If udtStyle.BKickPleat = True Then DrawBackKickPleat(FinLength)

        AddLineBP(WaistLeftDart, BDartPoint)

        If udtSetting.FinLength > udtSetting.HipDepth Then
            dpP1.X = BDartPoint.X
            dpP1.Y = FinLength - udtSetting.CfExtension
            AddLineBP(BDartPoint, dpP1)
        End If

        dpP0.X = BDartPoint.X
        dpP0.Y = FinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        DrawHemline(dpP0, dpP1)
        gdBHemline = LINELENGTH(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            dpP0.X = BDartPoint.X + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = BDartPoint.X + udtSetting.SeamAll
            dpP1.Y = FinLength
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BDartPoint.X + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        '*********************************************************************************************************************************  
        '     Draw the Side Back pattern piece. 
        '********************************************************************************************************************************* 
        gActiveCAD.SetLayer(-1, modLayerConstants.lSideBack)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)

        dpP0.X = -(gdBodyWidth - BChest / 2)
        dpP0.Y = Depth
        ' The side back arc uses the P0 located for the main back, so both gore edges pass through
        ' the same point before reaching their own dart legs.
        AddArcBP(ArmscyeTop, P0, WaistRightDart)
        AddLineBP(WaistRightDart, BDartPoint)

        dpP0.X = BArmDepth.X - 1.25
        dpP0.Y = BArmDepth.Y + 0.375
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        ' gdBArmBot grows by this arc length, so its final value depends on which front routine
        ' ran before.
        AddArcBP(ArmscyeTop, LArmMid, dpP0)
        gdBArmBot = gdBArmBot + LENGTHOFARC(ArmscyeTop, LArmMid, dpP0)
        FilledCircleMarking(ArmscyeTop)
        gdBArmLength = gdBArmTop + gdBArmBot

        If udtSetting.FinLength > udtSetting.HipDepth Then
            dpP1.X = BDartPoint.X
            dpP1.Y = FinLength
            AddLineBP(BDartPoint, dpP1)
        End If

        dpP0.X = BArmDepth.X - 1.25
        dpP0.Y = BArmDepth.Y + 0.375

        dpP1.X = BArmDepth.X - 0.75
        dpP1.Y = 0

        dpP2.X = BArmDepth.X + 0.5
        dpP2.Y = FinLength
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = BDartPoint.X
        dpP0.Y = FinLength
        DrawHemline(dpP0, dpP2)
        gdBHemline = LINELENGTH(dpP0, dpP2)

        If udtSetting.SeamAll > 0 Then
            dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP1.Y = FinLength
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BDartPoint.X - udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = BDartPoint.X - udtSetting.SeamAll
            dpP1.Y = FinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = BDartPoint.X - udtSetting.SeamAll
            dpP1.Y = FinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FinLength + 3
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, lMainBack)

        ' The side back label sits 3 in from the dart point and 2 below chest depth.
        dpP0.X = BDartPoint.X + 3
        dpP0.Y = Depth - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, lSideBack)

        If udtSetting.SeamAll > 0 Then AddSeams(lMainBack, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(lSideBack, colUSBack, True)

        ' Same separation as the shoulder-gored back: the main back moves 4 less in X than the
        ' side back.
        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(lSideBack, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 4
        dpP0.Y = 0

        SeparatePieces(lMainBack, dpP0)

        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Draws the neckline-gored front. The gore seam drops straight from gdpMidFNeckPt on the
    ''' neckline to the dart X at armhole depth, then angles to the waist dart. The main front keeps
    ''' centre front and the side front takes the shoulder, armhole and side seam.
    ''' </summary>
    Friend Sub JacketNecklineGoredFront()
        Try
            gActiveCAD.SetLayer(-1, modLayerConstants.lMainFront)
            gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            dDartWidth = GetFrontDartWidth()
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0

            DartPoint.X = -udtSetting.FTorsoDartPosition
            If udtSetting.FinLength <= udtSetting.HipDepth Then
                DartPoint.Y = FinLength - udtSetting.CfExtension
            ElseIf udtSetting.FinLength > udtSetting.HipDepth Then
                DartPoint.Y = -udtSetting.HipDepth
            End If

            DrawNecklineFront(FinLength, HemAllowance, lMainFront, colUFront)

            dpP0.X = DartPoint.X
            dpP0.Y = udtSetting.UFDartLength
            Locate(gdpMidFNeckPt, dpP0, 3, P0)
            ' The drawn edge runs from the mid-neck point straight to the dart X at armhole depth.
            dpP0.X = DartPoint.X
            dpP0.Y = FArmDepth.Y
            AddLineBP(gdpMidFNeckPt, dpP0)

            dpP0.X = DartPoint.X
            dpP0.Y = FArmDepth.Y

            ' From armhole depth the seam angles to the inner dart leg at the waist and then
            ' follows the leg to DartPoint; DartPoint.X -4 with half width 0.5 meets the waist at
            ' -3.5.
            AddLineBP(dpP0, WaistRightDart)
            AddLineBP(WaistRightDart, DartPoint)

            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                AddLineBP(DartPoint, dpP1)
            End If

            ' As in the other fronts, a straight hem stops at X -3 and adds 3 back, so DartPoint.X
            ' -4 gives gdFHemline 4.
            Select Case udtStyle.HemShape
                Case udtHemShape.hmStraight
                    dpP0.X = DartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = -3
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    AddLineBP(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                Case Else
                    dpP0.X = 0
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    DrawHemline(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1)
            End Select

            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.HemShape
                    Case udtHemShape.hmStraight
                    Case Else
                        dpP0.X = DartPoint.X - udtSetting.SeamAll
                        dpP0.Y = FinLength - udtSetting.CfExtension - HemAllowance
                        dpP1.X = 0
                        dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = DartPoint.X - udtSetting.SeamAll
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - udtSetting.SeamAll
                        dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                End Select
            End If


            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, lMainFront)

            '*********************************************************************************************************************************  
            '     Draw the Side Front pattern piece. 
            '********************************************************************************************************************************* 
            gActiveCAD.SetLayer(-1, modLayerConstants.lSideFront)
            gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

            ' The shoulder values are computed only now because the shoulder belongs to the side
            ' front here; gdFShLth is still set for the back routines.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' The same vertical neckline seam is drawn again on the side front layer, this time
            ' closing at the outer dart leg.
            dpP0.X = DartPoint.X
            dpP0.Y = udtSetting.UFDartLength
            Locate(gdpMidFNeckPt, dpP0, 3, P0)
            dpP0.X = DartPoint.X
            dpP0.Y = FArmDepth.Y
            AddLineBP(gdpMidFNeckPt, dpP0)

            dpP0.X = DartPoint.X
            dpP0.Y = FArmDepth.Y

            AddLineBP(dpP0, WaistLeftDart)
            AddLineBP(WaistLeftDart, DartPoint)

            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                AddLineBP(DartPoint, dpP1)
            End If
            ' The shoulder line and the full armhole both go to the side front.
            DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            dpP0.X = FArmDepth.X - 0.75
            dpP0.Y = FArmDepth.Y + 0.25
            AddLineBP(FArmDepth, dpP0)
            gdBArmBot = LINELENGTH(FArmDepth, dpP0)

            dpP1.X = FArmDepth.X - 0.5
            dpP1.Y = 0
            dpP2.X = FArmDepth.X - 0.75
            dpP2.Y = FinLength
            AddArcBP(dpP0, dpP1, dpP2)

            Select Case udtStyle.HemShape
                Case udtHemShape.hmStraight
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If

                Case Else
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
            End Select

            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.HemShape
                    Case udtHemShape.hmStraight
                    Case Else
                        If udtSetting.CfExtension = 0 Then
                            dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP0.Y = FinLength - HemAllowance
                            dpP1.X = DartPoint.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = DartPoint.X + udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = DartPoint.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
            End If

            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            DrawGrainline(dpP0, dpP1)

            ' The side front label is 2 outside the dart X at chest depth.
            dpP0.X = DartPoint.X - 2
            dpP0.Y = Depth
            gsPieceName = "Side Front"
            DrawText(dpP0, lSideFront)

            If udtSetting.SeamAll > 0 Then AddSeams(lMainFront, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lSideFront, colUSFront, True)

            GetSeparatePiecesFrontOffset(dpP0)

            SeparatePieces(lSideFront, dpP0)

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the centre-gored front. The gore seam leaves gdpMidFCenterPt, runs across to a point
    ''' halfway toward the dart X, curves down to P1 and meets the waist dart. The main front is the
    ''' centre panel, and the side front holds the shoulder, armhole and side seam.
    ''' </summary>
    Friend Sub JacketCenterGoredFront()
        Try
            gActiveCAD.SetLayer(-1, modLayerConstants.lMainFront)
            gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            dDartWidth = GetFrontDartWidth()
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0

            DartPoint.X = -udtSetting.FTorsoDartPosition
            If udtSetting.FinLength <= udtSetting.HipDepth Then
                DartPoint.Y = FinLength - udtSetting.CfExtension
            ElseIf udtSetting.FinLength > udtSetting.HipDepth Then
                DartPoint.Y = -udtSetting.HipDepth
            End If

            DrawNecklineFront(FinLength, HemAllowance, lMainFront, colUFront)
            ' P0 is the midpoint at the height of gdpMidFCenterPt: with that point at (-1, 6) and
            ' DartPoint.X -4, P0 is (-2.5, 6).
            dpP0.X = DartPoint.X
            dpP0.Y = gdpMidFCenterPt.Y
            LocateMid(dpP0, gdpMidFCenterPt, P0)

            ' P1 is the midpoint of (DartPoint.X - dDartWidth, Depth) and (DartPoint.X,
            ' gdpMidFCenterPt.Y); half width 0.5, Depth 12 and the values above give (-4.25, 9).
            dpP0.X = DartPoint.X - dDartWidth
            dpP0.Y = Depth
            dpP1.X = DartPoint.X
            dpP1.Y = gdpMidFCenterPt.Y
            LocateMid(dpP0, dpP1, P1)

            ' The edge goes straight to P0, then arcs through a point 0.25 above P1 down to P1,
            ' and the inner dart leg rises from the waist to P1; the last line closes the dart leg
            ' to DartPoint.
            AddLineBP(gdpMidFCenterPt, P0)
            dpP0.X = P1.X
            dpP0.Y = P1.Y + 0.25
            AddArcBP(P0, dpP0, P1)
            AddLineBP(WaistRightDart, P1)
            AddLineBP(WaistRightDart, DartPoint)

            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                AddLineBP(DartPoint, dpP1)
            End If

            Select Case udtStyle.HemShape
                Case udtHemShape.hmStraight
                    dpP0.X = DartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = -3
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    AddLineBP(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                Case Else
                    dpP0.X = 0
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    DrawHemline(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1)
            End Select

            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemShape <> udtHemShape.hmStraight Then
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X - udtSetting.SeamAll
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            End If


            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, lMainFront)

            '*********************************************************************************************************************************  
            '     Draw the Side Front pattern piece. 
            '********************************************************************************************************************************* 
            gActiveCAD.SetLayer(-1, modLayerConstants.lSideFront)
            gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
            ' The shoulder values are set here because the shoulder belongs to the side front.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            dpP0.X = DartPoint.X - dDartWidth
            dpP0.Y = 0

            ' Outer dart leg of the side front.
            AddLineBP(WaistLeftDart, DartPoint)

            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                AddLineBP(DartPoint, dpP1)
            End If
            DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)
            ' The gore edge is drawn again with the same P0 and P1 on this layer, closing at the
            ' outer dart leg instead.
            AddLineBP(gdpMidFCenterPt, P0)
            dpP0.X = P1.X
            dpP0.Y = P1.Y + 0.25
            AddArcBP(P0, dpP0, P1)
            AddLineBP(WaistLeftDart, P1)

            dpP0.X = FArmDepth.X - 0.75
            dpP0.Y = FArmDepth.Y + 0.25
            AddLineBP(FArmDepth, dpP0)
            gdBArmBot = LINELENGTH(FArmDepth, dpP0)

            dpP1.X = FArmDepth.X - 0.5
            dpP1.Y = 0
            dpP2.X = FArmDepth.X - 0.75
            dpP2.Y = FinLength
            AddArcBP(dpP0, dpP1, dpP2)

            Select Case udtStyle.HemShape
                Case udtHemShape.hmStraight
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If
                Case Else
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
            End Select

            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.HemShape
                    Case udtHemShape.hmStraight
                    Case Else
                        If udtSetting.CfExtension = 0 Then
                            dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP0.Y = FinLength - HemAllowance
                            dpP1.X = DartPoint.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = DartPoint.X + udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = DartPoint.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
            End If

            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            DrawGrainline(dpP0, dpP1)

            dpP0.X = DartPoint.X - 2
            dpP0.Y = Depth
            gsPieceName = "Side Front"
            DrawText(dpP0, lSideFront)

            If udtSetting.SeamAll > 0 Then AddSeams(lMainFront, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lSideFront, colUSFront, True)

            GetSeparatePiecesFrontOffset(dpP0)

            SeparatePieces(lSideFront, dpP0)

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the blazer front as a single piece with no separate side front, from centre front to a
    ''' side seam placed from the back-blade points, with the armhole, a marked dart outline and the
    ''' hem. It sets gdFHemline, gdBArmBot and gdBArmLength and then calls BlazerBack. BlazerBack
    ''' depends on gdFHemline and dDartWidth from here, and errors raised inside it are caught by
    ''' this handler.
    ''' </summary>
    Friend Sub BlazerFront()
        Try
            gActiveCAD.SetLayer(-1, modLayerConstants.lMainFront)
            gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' Here the dart point is simply at hem level, with no hip-depth test.
            DartPoint.X = -udtSetting.FTorsoDartPosition
            DartPoint.Y = FinLength


            ' Back armhole depth point, used below as the lower end of the blazer armhole.
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth - udtSetting.Armdrop
            BDartPoint.X = BArmDepth.X - BChest / 3
            BDartPoint.Y = 0

            ' Half of the DartWidth setting: DartWidth 1 gives an offset of 0.5 on each side.
            dDartWidth = udtSetting.DartWidth / 2

            DrawNecklineFront(FinLength, HemAllowance, lMainFront, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The blade points are built from gdpBShldPt, which this routine reads before
            ' BlazerBack draws the back neckline again.
            MidBlade.X = gdpBShldPt.X - 0.125 + udtSetting.BChestWidth
            MidBlade.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop
            MidBlade2.X = MidBlade.X - 0.25
            ' MidBlade2.Y follows the back armhole rule: halfway between the back shoulder and
            ' BArmDepth, plus BChestLevel, minus Armdrop.
            MidBlade2.Y = gdpBShldPt.Y - (gdpBShldPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

            DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            ' The back points are shifted outward only when BArmDepth lies nearer centre front
            ' than FArmDepth: BArmDepth.X -8 and FArmDepth.X -10 give ddx 2 and move BArmDepth to
            ' -10. Otherwise nothing moves.
            Dim ddx As Double
            If BArmDepth.X > FArmDepth.X Then
                ddx = System.Math.Abs(BArmDepth.X - FArmDepth.X)
            Else
                ddx = 0
            End If
            MidBlade2.X = MidBlade2.X - ddx
            BArmDepth.X = BArmDepth.X - ddx

            ' Side seam: an arc from MidBlade2, through a point 0.25 below it, to the waist
            ' dDartWidth toward centre front, which is marked with a rectangle, then a straight
            ' line to 0.5 beyond MidBlade2.X at hem level.
            dpP1.X = MidBlade2.X
            dpP1.Y = MidBlade2.Y - 0.25
            dpP2.X = MidBlade2.X + dDartWidth
            dpP2.Y = 0
            AddArcBP(MidBlade2, dpP1, dpP2)
            FilledRectangleMarking(dpP2)
            dpP0.X = MidBlade2.X + dDartWidth
            dpP0.Y = 0
            dpP1.X = MidBlade2.X - 0.5
            dpP1.Y = FinLength
            AddLineBP(dpP0, dpP1)
            ' Lower armhole from MidBlade2 to the shifted BArmDepth. Its length replaces gdBArmBot
            ' rather than adding to it, and gdBArmLength adds gdBArmTop.
            dpP1.X = MidBlade2.X
            dpP1.Y = MidBlade2.Y - 0.25
            AddArcBP(MidBlade2, dpP1, BArmDepth)
            gdBArmBot = LENGTHOFARC(MidBlade2, dpP1, BArmDepth)
            gdBArmLength = gdBArmTop + gdBArmBot
            FilledCircleMarking(MidBlade2)

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' LocatePtArc puts P2 on the lower front armhole using the value 1; the markings below
            ' start there.
            LocatePtArc(FArmDepth, LArmMid, ArmscyeTop, 1, P2)

            ' The marking leg runs from P2 to ArmscyeTop's X at hem level. P0 is at 0.67 of its
            ' length, and P1 is half the length from P2 toward P0, so a leg of 18 puts P0 at 12.06
            ' and P1 at 9.
            dpP1.X = ArmscyeTop.X
            dpP1.Y = FinLength
            LegLength = LINELENGTH(P2, dpP1)
            Locate(P2, dpP1, LegLength * 0.67, P0)
            Locate(P2, P0, LegLength / 2, P1)

            ' Two arcs from P2 to P0 pass 0.25 either side of P1, marking a shape 0.5 wide at P1.
            dpP0.X = P1.X - 0.25
            dpP0.Y = P1.Y
            DrawArcMarkings(P2, dpP0, P0)
            dpP0.X = P1.X + 0.25
            dpP0.Y = P1.Y
            DrawArcMarkings(P2, dpP0, P0)

            Select Case udtStyle.HemShape
                Case udtHemShape.hmStraight
                    ' With an extension, the hem is an arc from 3 in from centre front at
                    ' FinLength - CfExtension to the side seam end, and 3 is added to its length.
                    ' Seam allowances in this branch are added as soon as SeamAll > 0.
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = -3
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = -3.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = MidBlade2.X - 0.5
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2) + 3
                    Else
                        dpP0.X = MidBlade2.X - 0.5
                        dpP0.Y = FinLength
                        dpP1.X = -3
                        dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If
                    If udtSetting.SeamAll > 0 Then AddSeams(lMainFront, colUFront, True)
                Case Else
                    ' The curved-hem branch reaches centre front at X 0. Turn-up marks here take
                    ' their depth from the HemWidth setting rather than HemAllowance and are drawn
                    ' only without an extension, while seams are added whenever SeamAll > 0.
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = 0
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = -0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = MidBlade2.X - 0.5
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = MidBlade2.X - 0.5
                        dpP0.Y = FinLength
                        dpP1.X = 0
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
                    If udtSetting.SeamAll > 0 Then
                        If udtSetting.CfExtension = 0 Then
                            dpP0.X = MidBlade2.X - 0.5 - udtSetting.SeamAll
                            dpP0.Y = FinLength - udtSetting.HemWidth
                            dpP1.X = 0
                            dpP1.Y = FinLength - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = MidBlade2.X - 0.5 - udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = MidBlade2.X - 0.5 - udtSetting.SeamAll
                            dpP1.Y = FinLength - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                        AddSeams(lMainFront, colUFront, True)
                    End If
            End Select


            ' Front label at the dart X, 2 above chest depth.
            dpP0.X = DartPoint.X
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, lMainFront)
            ' BlazerBack runs last because it reads gdFHemline and dDartWidth from this routine.
            BlazerBack()
        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the blazer back as one piece. It draws the shoulder and upper armhole, then a side
    ''' seam to a dart point chosen so that the two hems share the total chest width. The hem,
    ''' optional back waist darts, seam allowances and kick pleat follow, and the piece is moved
    ''' apart with its shift kept in gdBackXOffset. Exceptions pass to the caller.
    ''' </summary>
    Friend Sub BlazerBack()
        gActiveCAD.SetLayer(-1, modLayerConstants.lMainBack)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        GetShirtFinLength(FinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Dim x As Double
        ' x is the part of FChest + BChest the front hem did not use. FChest 10, BChest 10 and
        ' gdFHemline 14 give 6, and gdBodyWidth 20 then puts BDartPoint.X at -14, so the back hem
        ' from -14 to -20 is 6 long.
        x = (FChest + BChest) - gdFHemline


        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BDartPoint.X = -(gdBodyWidth - x)
        BDartPoint.Y = 0


        DrawNecklineBack(FinLength, HemAllowance, lMainBack, colUBack)
        ' Selected again after the neckline call so the outline lands on the main back.
        gActiveCAD.SetLayer(-1, modLayerConstants.lMainBack)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawBackShoulderLine(NeckPt, ShoulderPt)


        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)


        ' Side seam: an arc from ArmscyeTop, through a point 0.25 below it, to dDartWidth beyond
        ' the dart point at the waist, marked with a rectangle, then straight down to the dart
        ' point at hem level. dDartWidth holds BlazerFront's value.
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        dpP2.X = BDartPoint.X - dDartWidth
        dpP2.Y = 0
        AddArcBP(ArmscyeTop, dpP1, dpP2)
        dpP0.X = BDartPoint.X - dDartWidth
        dpP0.Y = 0
        dpP1.X = BDartPoint.X
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        FilledRectangleMarking(dpP0)
        ' Hem from the dart point to centre back; gdBHemline is not assigned in this routine.
        dpP0.X = BDartPoint.X
        dpP0.Y = FinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        DrawHemline(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, lMainBack)


        ' Back waist darts are drawn only when the style has at least one.
        If udtStyle.NumBTorsoDarts > 0 Then
            DrawBackWaistDarts()
        End If


        ' Turn-up marks sit SeamAll outside the dart edge and HemAllowance above the hem, and
        ' seams are added in the same block.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = BDartPoint.X + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BDartPoint.X + udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = BDartPoint.X + udtSetting.SeamAll
            dpP1.Y = FinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            AddSeams(lMainBack, colUBack, True)
        End If

        ' Here the kick pleat is drawn after AddSeams, whereas the jacket backs draw it before
        ' their hems.
        If udtStyle.BKickPleat = True Then DrawBackKickPleat(FinLength)
        ' Only the main back moves, by the full fetched offset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(lMainBack, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
End Module
