' Drafts raglan-sleeve pattern pieces in two variants, Toddler and Infant. Each front routine sets
' up the neckline, the centre front, the front body and the front sleeve half, then calls its
' matching back routine. The back routine draws the back body and the back sleeve half, then
' separates the pieces. Geometry is built from udtMeas, udtSetting and udtStyle values with shared
' point helpers and sent to gActiveCAD on numbered layers: 100 for the front, 104 for the back,
' and 120 and 119 for the two sleeve halves. The back routines read FHip, BExtension, gdFShLth and
' the front neck and shoulder points, which are left by the front routine, so each back routine
' needs its front routine to have run first in the same pass.
Option Strict Off
Option Explicit On

''' <summary>
''' As a Module, the fields below are shared by all four routines and keep their values between
''' calls.
''' </summary>
Module modInfantRaglan
    '****************************************************************************
    '*                       General Conventions                                *
    '****************************************************************************
    '* All patterns are drawn facing to the left                                *
    '* FoldLine is drawn on the right                                           *
    '*                                                                          *
    '****************************************************************************
    '
    ' 1. Front extension
    ' 2. Back extension
    ' 3. FArmDepth is negative
    '
    '
    ' Front Raglan Bodice
    '
    ' Ragland sleeve must connect to the neckline
    '
    ' Make the length of the shoulder seam x inches less
    '
    ' x = (RaglanFudge) % * ACROSSBACK ( 2 )
    '
    '
    '
    '               3-5         8\                  Line 2-3
    '               4-6        0\7                  Line 4-6
    '                           \                   Line 3-4
    '                            \                  Line 5-6
    '      1         2-P0        \                 Arc  6-0
    '                            \                 Arc  8-7
    '      ..........            \               Center 1-7
    '                            \     Sleeve Length
    '                             \     + Balance    +
    '                              ------------------+
    '               Half Chest
    '                + Ease
    '
    '
    ' Back Ragland Bodice
    '
    ' Calculate Neckline
    ' Calculate Shoulder Points Front & Back
    ' Calculate Shoulder Slope
    '
    '
    '
    '
    '
    ' Back Ragland sleeve must connect to the neckline
    '
    '
    ' Make the length of the shoulder seam x inches less
    '
    ' x = (RaglanFudge) % * ACROSSBACK ( 2 )
    '
    '
    '                              ------------------+
    '                             / Half Chest       +
    '                            /  + Ease + BSlope  +
    '                   1-3 ----+
    '                  2-4   0 \
    '                           \  Line 1-2
    '                            \ Line 3-4
    '                             \ Arc  4-8
    '                               Center 2-0
    '                               Line 6-7
    '              Sleev Length
    '               + Balance
    '
    '
    '
    '
    ' When the ragland bodice is being drawn By hand the lengths can be determined
    ' the measurements described below;
    ' The curves for the necklines can be specified by numbering the front and back
    ' Necklines from 1 to 6, they are very similar in shape think of them as circles
    ' See diagram;
    ' The size of the radius used to complete each neckline depends of how deep the
    ' Depth of the neckline at the Centrefront or Centrebhck edge.
    ' At the front relate the depth of the neckline from the edge to the largest size
    ' the radius of 1 will fit:-
    ' thus -
    ' Front size
    ' NECK
    ' 1   7.0
    ' 2   5.5
    ' 3   4.3
    ' 4   3.3
    ' 5   2.3
    ' 6   1.5
    '
    ' (Please note that these measwements indicate thet ensure that the neckline of
    '  the back joins the front neckline reasonably smoothly -
    ' Notice that the difference between neckline 1 and 6 is sufficient to set forward
    ' the shoulder line and cause a suitable pitch to the slope.
    '
    '
    ' Neck Size                  1       2       3       4        5       6
    ' Half Neckline
    '
    ' Centerback to 4th Chest   6.5     5.5     4.5     3.75     3.0     2.25
    ' Armdepth                 3.25    3       3.5     4.0      4.75    5.25
    ' Shoulder Length           1.25    1.375   1.5     1.625    1.75    1.875
    '
    '
    ' Front & Back Neckline Must Match! (At where ?)
    '
    ' Select the required neck hollow with the                         Front          Back
    '     Necklune hollow eg;     1.125 for style 3                    1.0            1.125
    '
    ' Half Neck Length Back = Key in The Neck Line Required                          0.5 ( 4 )
    ' Jump to <cr> When satisfied
    ' Front to Back
    ' Acchieve A = 2 mins. to 2/3 height of Chest :-
    ' Chest = 24 in.    Front  = 6 in. - 14 in.   Back = 10 in. - 14 in.
    ' Chest = 30 in.    Front  = 8 in. -  17 in.  Back = 12 in. - 16 in.
    ' Chest = 34 in.    Front = 10 in. -  18 in.  Back = 14 in. - 17 in.
    ' Raglan Length = Pitch + Balance   ( Armhole Shape of Shirt Sleeve Only )
    '          Button     Shaping Begins        Pitch     Balance
    ' Chest     9 in.     0.625 to 0.875 in.     1.125     0.875
    ' Chest    10 in.     1.312          in.     1.25      1.0
    ' Chest    11 in.     1.375          in.     1.312     1.125
    ' Chest    12 in.     1.438          in.     1.375     1.25
    '-------------------------------------------------------------------------------
    ' Front Neck           - 1      2       3      4       5       6
    ' Half Neckline         5.625   4.625   3.875  3.125   2.375   1.625
    ' Depth of Neckline     1.5     1.25    1      0.875   0.625   0.375
    ' Half Back Neckline    0.5     0.5     0.5    0.5     0.5     0.5
    ' Back Neckline         3       3       3      3       3       3
    ' (From armhole to cb)
    ' Ragamount left is 'balance' addressment
    '
    '
    ' 4. Back Slope
    '
    '     2
    '   1 | | 3
    '   4 \ \ Arc 4-8
    '      \ \ Center 2-0
    '       ---------
    '      /
    '     6-7
    ' Front:
    ' Back:Armdepth + Shoulder length <=> 3
    '      BackDrop      => 4
    ' A:BackDrop + Armdepth
    ' B:Pitch Of Centerfront to Wrist
    ' C:Half Chest + Ease
    ' D:Armhole Slope
    ' E:Sleeve Length + Balance
    ' F:Edge of the sleeve => 8-7
    ' 1. Intersection A & E <=> 4-6
    ' 2. Center of D <=> 6-7
    ' 3. Length D <=> 8-7
    ' 4. C <=> 1-3

    Dim CfNeckPt, CbNeckPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FSideHem, CfHem, CbHem As Point2d
    ''' <summary>
    ''' Points shared by the front and back routines. P0, P1, dpP0 and dpP1 are reused as scratch
    ''' points and overwritten many times within one routine, so their value at any step is whatever
    ''' the last assignment left.
    ''' </summary>
    Dim NeckPt, ShoulderPt, MidBNeck, MidFNeck, MidFNeck2, BArmDepth, BSideHem As Point2d
    ''' <summary>
    ''' GetExtensions fills both values in the front routine. BExtension is read later only by
    ''' DrawCenterBack in the back routine.
    ''' </summary>
    Dim FExtension, BExtension As Double
    Dim FArmDepth As Point2d
    ''' <summary>
    ''' Filled by GetBackChestHip at the start of each back routine. BHip sets how far the back side
    ''' line sits from X = -gdBodyWidth.
    ''' </summary>
    Dim BHip, BChest As Double
    ''' <summary>
    ''' Set per style: SeamAll when HemlineTreatment is above zero (or for Sleeper in the toddler
    ''' routines), otherwise HemWidth.
    ''' </summary>
    Dim HemAllowance As Double
    Dim BackFinLength As Double
    Dim dpP0, dpP1 As Point2d
    ''' <summary>
    ''' FHip is set by the front routine and read again by the back routine as the separation
    ''' offset. Depth is the Cb value times 0.44, so 10 gives 4.4.
    ''' </summary>
    Dim FChest, Depth, FHip As Double
    'Sleeve Points
    Dim P0, P1, P2, P5, P6 As Point2d
    ''' <summary>
    ''' Negative because the waist lies at Y = 0 and the finished length runs below it. For example,
    ''' FinLength 12 gives -12, or -13 for the infant non-Sleeper styles.
    ''' </summary>
    Dim FrontFinLength As Double

    ''' <summary>
    ''' Draws the front body on layer 100 and the front sleeve half on layer 120, aligns the sleeve
    ''' half, then passes its armhole-bottom point to ToddlerRaglanBack. Any exception, including
    ''' one raised inside ToddlerRaglanBack, is caught here.
    ''' </summary>
    Friend Sub ToddlerRaglanFront()
        ' Both points are built along the extended neck-to-shoulder line. BottomOfArmsEye is the
        ' point later passed on to the back routine.
        Dim BottomOfArmsEye, FTopWrist As Point2d     'Sleeve Points

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Fills FChest and FHip. FHip fixes the side line at X = -FHip for the arm depth, the
            ' waist and the label.
            GetFrontChestHip(FChest, FHip)

            ' For Sleeper the front ends at hip depth with a seam allowance. Other styles end at
            ' the finished length and pick seam or hem width from HemlineTreatment.
            Select Case udtStyleText.UStyle
                Case "Sleeper"
                    FrontFinLength = -udtSetting.HipDepth
                    HemAllowance = udtSetting.SeamAll
                Case Else
                    FrontFinLength = -udtSetting.FinLength
                    If udtStyle.HemlineTreatment > 0 Then
                        HemAllowance = udtSetting.SeamAll
                    Else
                        HemAllowance = udtSetting.HemWidth
                    End If
            End Select

            ' For example, a Cb value of 10 gives Depth 4.4, which lowers the arm depth and places
            ' the Front label.
            Depth = udtMeas.Cb * 0.44   ' dwg BB:2458

            '-----------------------------------------------------------------------
            ' Begin the neckline calculations
            '-----------------------------------------------------------------------
            CfNeckPt.X = 0
            ' Neck point on the fold line at X = 0, FNeckDepth below the Cf value. For example, 10
            ' and 1.5 give Y 8.5.
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

            ' CalcNeckline and CalcNeckShoulderPoints run in this order before the copies below,
            ' because NeckPt and ShoulderPt are read from gdpFNeckPt and gdpFShldPt afterwards.
            CalcNeckline()

            CalcNeckShoulderPoints()

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Front shoulder length. It sizes the sleeve line here and is reused by the back
            ' routine for the back sleeve.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            '-----------------------------------------------------------------------
            '-----------------------------------------------------------------------
            FArmDepth.X = -FHip
            ' Arm depth on the side line is Cf - Depth - Armdrop. For example, 10 - 4.4 - 0.5 =
            ' 5.1.
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            FSideWaist.X = -FHip
            FSideWaist.Y = 0

            '-----------------------------------------------------------------------
            ' Draw Centrefront
            '-----------------------------------------------------------------------
            GetExtensions(FExtension, BExtension)

            ' Centre front on layer 100, using the negative finished length, the front extension
            ' and the chosen hem allowance.
            DrawCenterFront(FrontFinLength, FExtension, HemAllowance, 100, colUFront)
            '-----------------------------------------------------------------------
            ' Draw Front Neckline
            '-----------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            ' Control point 0.25 left of CfNeckPt at the neck height, shared by the arc-length and
            ' point-on-arc calls that follow.
            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y

            ' The arc length feeds both neck points: MidFNeck comes from LocateMidArc, and
            ' MidFNeck2 lies at half the length less 0.25, measured from NeckPt. For example, a
            ' 3.0 neck arc puts MidFNeck2 1.25 along.
            gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, NeckPt)

            LocateMidArc(CfNeckPt, dpP1, NeckPt, MidFNeck)

            LocatePtArc(NeckPt, dpP1, CfNeckPt, gdFNeckLength / 2 - 0.25, MidFNeck2)

            ' On the sleeve layer the neckline runs only from NeckPt to MidFNeck, so the sleeve
            ' takes the outer part of the neck and the body keeps the part from the fold to
            ' MidFNeck.
            AddLineBP(NeckPt, MidFNeck)
            '-----------------------------------------------------------------------
            '-----------------------------------------------------------------------
            ' Draw wrist and sleeve items
            '-----------------------------------------------------------------------
            Locate(NeckPt, ShoulderPt, gdFShLth + udtSetting.SleeveLength + 3, BottomOfArmsEye)
            ' The sleeve line runs past the shoulder: BottomOfArmsEye lies gdFShLth + SleeveLength
            ' + 3 from NeckPt (for example 2 + 6 + 3 = 11). FTopWrist is placed half the sleeve
            ' hem circumference back toward the shoulder, for example 8 / 2 = 4.
            Locate(BottomOfArmsEye, ShoulderPt, udtSetting.SleeveHemCir / 2, FTopWrist)
            ' FTopWrist is then recomputed by LinePt from BottomOfArmsEye with the same half
            ' circumference, and P0 likewise from FTopWrist. The front uses -gdRAngle where the
            ' back uses +gdRAngle, which mirrors the two halves.
            LinePt(BottomOfArmsEye, FTopWrist, udtSetting.SleeveHemCir / 2, -gdRAngle, FTopWrist)
            LinePt(FTopWrist, BottomOfArmsEye, udtSetting.SleeveHemCir / 2, -gdRAngle, P0)

            ' dpP1 becomes the side-line hem point (X = -FHip, Y = FrontFinLength), the far end of
            ' the side line used below.
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            FindInt(FTopWrist, P0, FArmDepth, dpP1, P1)

            ' P0 becomes the underarm point: located 2.5 along the side line from FArmDepth, then
            ' passed to LinePt with length 2.5 and angle -(gdRAngle / 2) from FArmDepth.
            Locate(FArmDepth, dpP1, 2.5, P0)
            LinePt(FArmDepth, P0, 2.5, -(gdRAngle / 2), P0)
            ' P1 ends as the point 6 along the side line from FArmDepth toward the hem. Its X
            ' later becomes the side waist X.
            Locate(FArmDepth, dpP1, 6, P1)

            ' P2 is the control point of the wrist-to-underarm curve, placed 0.25 from FTopWrist
            ' and offset with -gdRAngle.
            Locate(FTopWrist, BottomOfArmsEye, 0.25, P2)
            LinePt(FTopWrist, P2, 0.25, -gdRAngle, P2)
            AddLineBP(BottomOfArmsEye, FTopWrist)

            ' Sleeves longer than 4 get a curved edge from the wrist to P0 through P2. A length of
            ' 4 or less, for example 3, gets a straight line.
            If udtSetting.SleeveLength > 4 Then
                AddArcBP(FTopWrist, P2, P0)
            Else
                AddLineBP(FTopWrist, P0)
            End If

            ' Raglan seam on the sleeve layer, from the underarm point to the neck point MidFNeck.
            AddLineBP(P0, MidFNeck)

            ' Notch 3 along the raglan line from MidFNeck toward P0. It is marked here on layer
            ' 120 and again on layer 100 below, so both pieces carry it.
            Locate(MidFNeck, P0, 3, P5)

            CircleMarking(P5)

            '--------------------------------------------------------------------
            ' Add Cf and Cb pleats (if required)
            '--------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Drawn only with a CF box pleat and when giComponentFlag is not 2. The pleat arc
            ' starts on the fold at the neck height and is controlled by a point 0.25 to its
            ' right.
            If udtStyle.CFBoxPleat = True And giComponentFlag <> 2 Then
                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y

                dpP1.X = 0.25
                dpP1.Y = CfNeckPt.Y

                ' For example, gdpFNeckPt.X of -2 gives |-2 + 0.6875| = 1.3125 plus FNeckWidth.
                ' The Y is 0.8125 plus FNeckHeight above the neck height.
                gdpCfPleatAtNeck.X = Math.Abs(gdpFNeckPt.X + 0.5 + 3 / 16) + udtSetting.FNeckWidth
                gdpCfPleatAtNeck.Y = CfNeckPt.Y + 13 / 16 + udtSetting.FNeckHeight

                AddArcBP(dpP0, dpP1, gdpCfPleatAtNeck)
            End If

            ' The toddler front body side ends at the waist (Y = 0). Anything below it is drawn by
            ' the style branch further on.
            CfHem.X = 0
            CfHem.Y = 0
            FSideWaist.X = P1.X
            FSideWaist.Y = 0

            ' The same raglan line and notch as on the sleeve layer, now on body layer 100 after
            ' the layer switch above.
            AddLineBP(P0, MidFNeck)

            CircleMarking(P5)

            ' Neck arc on the body, from the fold to MidFNeck with the same 0.25 control point as
            ' the sleeve neckline, so the two neck parts meet at MidFNeck.
            dpP0.X = 0
            dpP0.Y = CfNeckPt.Y

            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y

            AddArcBP(dpP0, dpP1, MidFNeck)

            ' Side seam curve from the waist up to the underarm point P0, with a control point
            ' 0.25 above the waist at the same X.
            dpP1.X = P1.X
            dpP1.Y = FSideWaist.Y + 0.25

            AddArcBP(FSideWaist, dpP1, P0)
            '--------------------------------------------------------------------
            ' Start of Special profile for Bottom and Back
            '--------------------------------------------------------------------
            Select Case udtStyleText.UStyle
                ' Sleeper and Bunting continue the side straight down to hip depth. Other styles
                ' pass the waist point to InfantSheathStraightSkirtFront.
                Case "Sleeper", "Bunting"
                    FSideHip.X = FSideWaist.X
                    FSideHip.Y = -udtSetting.HipDepth

                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    Call InfantSheathStraightSkirtFront(FSideWaist)
            End Select
            '--------------------------------------------------------------------
            '--------------------------------------------------------------------
            ' label the pattern piece - Front
            '--------------------------------------------------------------------
            dpP0.X = -(FHip - 2)
            ' The label sits 2 in from the side line and Depth above the waist. For example, FHip
            ' 7 and Depth 4.4 give (-5, 4.4).
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            '--------------------------------------------------------------------

            '--------------------------------------------------------------------
            ' Add Seams if necessary
            '--------------------------------------------------------------------
            If udtSetting.SeamAll > 0 Then
                ' A SeamAll of zero leaves the front without allowances.
                AddSeams(100, colUFront, True)
            End If
            '--------------------------------------------------------------------
            '--------------------------------------------------------------------
            ' Align Front Neckline and sleeve
            '--------------------------------------------------------------------
            dpP0.X = 0
            dpP0.Y = BottomOfArmsEye.Y

            dpP1.X = 0
            dpP1.Y = 0

            ' Takes the sleeve layer's NeckPt and BottomOfArmsEye and passes target points on X =
            ' 0, from the armhole-bottom height down to the origin. The back routine uses this
            ' same height, so both sleeve halves meet the same target line.
            AlignPieces(120, NeckPt, BottomOfArmsEye, dpP0, dpP1)
            '--------------------------------------------------------------------
            '--------------------------------------------------------------------
            dpP0.X = 0
            dpP0.Y = BottomOfArmsEye.Y

            dpP1.X = 0
            dpP1.Y = -3

            ' Front grainline, vertical on X = 0 from the armhole-bottom height down to Y = -3.
            DrawGrainline(dpP0, dpP1)
            '--------------------------------------------------------------------
            ' Draw Back Neckline And Shoulder
            '--------------------------------------------------------------------
            ToddlerRaglanBack(BottomOfArmsEye)
        Catch ex As Exception
            ' Reflection reports ToddlerRaglanFront here even when the failure came from
            ' ToddlerRaglanBack, which has no handler of its own.
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back body on layer 104 and the back sleeve half on layer 119, aligns that half to
    ''' the front half's target line, and moves it to layer 120. It then adds seams and separates
    ''' the back and sleeve pieces. The parameter carries the front's armhole-bottom point and only
    ''' its Y is used.
    ''' </summary>
    Friend Sub ToddlerRaglanBack(ByVal FTopWrist As Point2d)
        ' Back counterparts of the front sleeve points, built from the back neck and shoulder
        ' points.
        Dim FBottomEyeOfArm, BTopWrist As Point2d
        '-----------------------------------------------------------------------
        ' Draw Back Neckline And Shoulder
        '-----------------------------------------------------------------------
        GetBackChestHip(BChest, BHip)

        ' The same hem rules as the toddler front, so both hems end at the same Y.
        Select Case udtStyleText.UStyle
            Case "Sleeper"
                BackFinLength = -udtSetting.HipDepth
                HemAllowance = udtSetting.SeamAll
            Case Else
                BackFinLength = -udtSetting.FinLength
                If udtStyle.HemlineTreatment > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If
        End Select

        ' Recomputed with the front's formula, so this routine's Depth does not rely on the
        ' earlier assignment.
        Depth = udtMeas.Cb * 0.44   ' dwg BB:2458

        CbNeckPt.X = -gdBodyWidth
        ' The back neck sits at X = -gdBodyWidth, 1.625 below the Cb value. For example, 10 gives
        ' Y 8.375.
        CbNeckPt.Y = udtMeas.Cb - 1.625

        ' Back side line X: gdBodyWidth 20 and BHip 6 give -14. The height uses the same Cf-based
        ' formula as the front, so both arm depths are level.
        BArmDepth.X = -(gdBodyWidth - BHip)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        ' This value is replaced by P1.X once P1 is known further down.
        BSideWaist.X = -BArmDepth.X
        BSideWaist.Y = 0

        ' Only the heights are copied from the front neck and shoulder points, so the back raglan
        ' starts level with the front. The X values of gdpBNeckPt and gdpBShldPt stay as they are.
        gdpBNeckPt.Y = gdpFNeckPt.Y
        gdpBShldPt.Y = gdpFShldPt.Y

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Select Case udtStyleText.UStyle
            ' Sleeper and Bunting get a plain line from the back neck to the finished length.
            ' Other styles use DrawCenterBack with BExtension from the front routine's
            ' GetExtensions.
            Case "Sleeper", "Bunting"
                dpP1.X = CbNeckPt.X
                dpP1.Y = BackFinLength
                AddLineBP(CbNeckPt, dpP1)
            Case Else
                DrawCenterBack(BackFinLength, HemAllowance, BExtension, 104, colUBack)
        End Select

        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)

        ' Control point 0.5 right of CbNeckPt at the neck height. MidBNeck lies halfway along the
        ' back neck arc, so a 2.4 arc puts it 1.2 from CbNeckPt.
        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y

        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, gdpBNeckPt)
        LocatePtArc(CbNeckPt, dpP1, gdpBNeckPt, gdBNeckLength / 2, MidBNeck)

        LocatePtArc(gdpBNeckPt, dpP1, CbNeckPt, 0.25, dpP1)

        ' The sleeve layer gets the back neck from gdpBNeckPt to MidBNeck only, matching the front
        ' split.
        AddLineBP(gdpBNeckPt, MidBNeck)
        '-----------------------------------------------------------------------

        '--------------------------------------------------------------------------
        ' Cut back armhole
        '--------------------------------------------------------------------------
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth + udtSetting.SleeveLength + 3, FBottomEyeOfArm)
        ' Same construction as the front, but with +gdRAngle in the LinePt calls. Reusing gdFShLth
        ' from the front gives both sleeve halves the same length along their neck-to-shoulder
        ' lines.
        Locate(FBottomEyeOfArm, gdpBShldPt, udtSetting.SleeveHemCir / 2, BTopWrist)

        LinePt(FBottomEyeOfArm, BTopWrist, udtSetting.SleeveHemCir / 2, gdRAngle, BTopWrist)
        LinePt(BTopWrist, FBottomEyeOfArm, udtSetting.SleeveHemCir / 2, gdRAngle, P0)

        ' dpP1 becomes the back side-line hem point at the back finished length.
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength

        FindInt(BTopWrist, P0, BArmDepth, dpP1, P1)

        ' The underarm point P0 lies 2.5 down the back side line and is turned with gdRAngle / 2,
        ' the mirror of the front's negative angle. P1 lies 6 down.
        Locate(BArmDepth, dpP1, 2.5, P0)
        LinePt(BArmDepth, P0, 2.5, gdRAngle / 2, P0)
        Locate(BArmDepth, dpP1, 6, P1)

        Locate(BTopWrist, FBottomEyeOfArm, 0.25, P2)
        LinePt(BTopWrist, P2, 0.25, gdRAngle, P2)

        AddLineBP(FBottomEyeOfArm, BTopWrist)

        ' The same threshold as the front: sleeves over 4 get a curved edge, shorter ones a
        ' straight line.
        If udtSetting.SleeveLength > 4 Then
            AddArcBP(BTopWrist, P2, P0)
        Else
            AddLineBP(BTopWrist, P0)
        End If
        '----------------------------------------------------------------

        AddLineBP(P0, MidBNeck)

        ' The back raglan gets two notches, P5 at 3 from the neck point and P6 at 3 from the
        ' underarm, where the front raglan gets one.
        Locate(MidBNeck, P0, 3, P5)

        CircleMarking(P5)

        Locate(P0, MidBNeck, 3, P6)

        CircleMarking(P6)

        ' Switches to the back body layer and repeats the raglan line and both notches there,
        ' along with the back neck arc to MidBNeck.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Control point 0.5 in from X = -gdBodyWidth at the neck height, the same offset used for
        ' the neck arc length above.
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = CbNeckPt.Y

        AddArcBP(CbNeckPt, dpP1, MidBNeck)

        AddLineBP(P0, MidBNeck)

        CircleMarking(P5)
        CircleMarking(P6)

        ' The back side waist takes the X of the point 6 down from arm depth. The side curve rises
        ' from it to P0, controlled 0.25 above.
        BSideWaist.X = P1.X
        BSideWaist.Y = 0

        dpP1.X = BSideWaist.X
        dpP1.Y = BSideWaist.Y + 0.25

        AddArcBP(BSideWaist, dpP1, P0)

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength
        '--------------------------------------------------------------------------
        ' Start of Special profile for Bottom and Back
        '--------------------------------------------------------------------------
        Select Case udtStyleText.UStyle
            ' Sleeper and Bunting extend the side straight to hip depth. Others pass the waist
            ' point to InfantSheathStraightSkirtBack.
            Case "Sleeper", "Bunting"
                BSideHip.X = BSideWaist.X
                BSideHip.Y = -udtSetting.HipDepth

                AddLineBP(BSideWaist, BSideHip)
            Case Else
                Call InfantSheathStraightSkirtBack(BSideWaist)
        End Select

        ' Align back neckline and sleeve
        dpP0.X = 0
        ' Uses the front's armhole-bottom height, so the back half lands on the same X = 0 target
        ' line as the front half aligned in ToddlerRaglanFront.
        dpP0.Y = FTopWrist.Y

        dpP1.X = 0
        dpP1.Y = 0

        AlignPieces(119, gdpBNeckPt, FBottomEyeOfArm, dpP0, dpP1)
        '-----------------------------------------------------------------------
        ' Add sleeve info and small seams
        '-----------------------------------------------------------------------
        dpP0.X = 0
        dpP0.Y = -2
        ' Sleeve label at (0, -2) on layer 119, before that layer is passed to ChangeLayers.
        gsPieceName = "Sleeve"
        DrawText(dpP0, 119)

        ' From here on, seams and separation for the sleeve are called on layer 120, not 119.
        ChangeLayers(119, 120, colUSleeve)

        dpP0.X = -(gdBodyWidth - 2)
        ' Back label 2 in from the back neck X, at half the back neck height. For example, 8.375
        ' gives 4.1875.
        dpP0.Y = (CbNeckPt.Y) / 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        '-----------------------------------------------------------------------
        ' Add seams where necessary
        '-----------------------------------------------------------------------
        If udtSetting.SeamAll > 0 Then
            ' Back and sleeve seams share the SeamAll test, so a zero setting leaves both without
            ' allowances.
            AddSeams(104, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(120, colUSleeve, True)
        End If
        '-----------------------------------------------------------------------
        ' Separate Piece
        '-----------------------------------------------------------------------

        dpP0.X = -FHip

        dpP0.Y = 0
        ' The back is separated using the front's FHip as its X offset. Whatever X dpP0 holds
        ' after the call is kept in gdBackXOffset.
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        ' The sleeve is separated with offset (8, 5).
        dpP0.X = 8
        dpP0.Y = 5
        SeparatePieces(120, dpP0)
    End Sub

    ''' <summary>
    ''' Follows the same path as ToddlerRaglanFront, with four differences. The side runs to the
    ''' finished length rather than stopping at the waist. The hem comes from
    ''' DrawInfantSheathStraightFrontHemline. No box pleat or front grainline is drawn. It ends by
    ''' calling InfantRaglanBack.
    ''' </summary>
    Friend Sub InfantRaglanFront()
        'Sleeve Points
        Dim BottomEyeOfArm, FTopWrist As Point2d


        Try


            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' The finished length is FinLength for Sleeper and one more for the rest, so 12 gives
            ' -12 or -13. The hem allowance then follows HemlineTreatment for every style.
            Select Case udtStyleText.UStyle
                Case "Sleeper"
                    FrontFinLength = -udtSetting.FinLength
                Case Else
                    FrontFinLength = -(udtSetting.FinLength + 1)
            End Select

            If udtStyle.HemlineTreatment > 0 Then
                HemAllowance = udtSetting.SeamAll
            Else
                HemAllowance = udtSetting.HemWidth
            End If

            GetFrontChestHip(FChest, FHip)

            Depth = udtMeas.Cb * 0.44   ' dwg BB:2458

            '-----------------------------------------------------------------------
            ' Begin the neckline calculations
            '-----------------------------------------------------------------------
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

            CalcNeckline()

            CalcNeckShoulderPoints()

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            '-----------------------------------------------------------------------
            '-----------------------------------------------------------------------
            FArmDepth.X = -FHip
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            FSideWaist.X = -FHip
            FSideWaist.Y = 0

            '-----------------------------------------------------------------------
            ' Draw Centrefront
            '-----------------------------------------------------------------------
            GetExtensions(FExtension, BExtension)

            DrawCenterFront(FrontFinLength, FExtension, HemAllowance, 100, colUFront)
            '-----------------------------------------------------------------------
            ' Draw Front Neckline
            '-----------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            ' The neck arc here starts at dpP0 = (0, CfNeckPt.Y), with the same 0.25 control point
            ' to its left.
            dpP0.X = 0
            dpP0.Y = CfNeckPt.Y

            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y

            gdFNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)

            LocateMidArc(dpP0, dpP1, NeckPt, MidFNeck)

            LocatePtArc(NeckPt, dpP1, dpP0, gdFNeckLength / 2 - 0.25, MidFNeck2)

            AddLineBP(NeckPt, MidFNeck)
            '-----------------------------------------------------------------------
            '-----------------------------------------------------------------------
            ' Draw wrist and sleeve items
            '-----------------------------------------------------------------------
            Locate(NeckPt, ShoulderPt, gdFShLth + udtSetting.SleeveLength + 3, BottomEyeOfArm)
            ' Sleeve construction matches the toddler front: length gdFShLth + SleeveLength + 3
            ' from NeckPt, the wrist at half the hem circumference, and -gdRAngle for the front
            ' side.
            Locate(BottomEyeOfArm, ShoulderPt, udtSetting.SleeveHemCir / 2, FTopWrist)
            LinePt(BottomEyeOfArm, FTopWrist, udtSetting.SleeveHemCir / 2, -gdRAngle, FTopWrist)
            LinePt(FTopWrist, BottomEyeOfArm, udtSetting.SleeveHemCir / 2, -gdRAngle, P0)

            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            FindInt(FTopWrist, P0, FArmDepth, dpP1, P1)

            ' P0 becomes the underarm point 2.5 down the side line, and P1 the point 6 down.
            Locate(FArmDepth, dpP1, 2.5, P0)
            LinePt(FArmDepth, P0, 2.5, -(gdRAngle / 2), P0)
            Locate(FArmDepth, dpP1, 6, P1)

            Locate(FTopWrist, BottomEyeOfArm, 0.25, P2)
            LinePt(FTopWrist, P2, 0.25, -gdRAngle, P2)
            AddLineBP(BottomEyeOfArm, FTopWrist)

            ' Over 4, the wrist-to-underarm edge is an arc through P2. Otherwise it is a straight
            ' line.
            If udtSetting.SleeveLength > 4 Then
                AddArcBP(FTopWrist, P2, P0)
            Else
                AddLineBP(FTopWrist, P0)
            End If

            AddLineBP(P0, MidFNeck)
            ' Notch 3 from MidFNeck toward the underarm, marked on the sleeve layer now and on
            ' layer 100 after the switch.
            Locate(MidFNeck, P0, 3, P5)
            CircleMarking(P5)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Both hem points sit at FrontFinLength, for example -13: CfHem on the fold and
            ' FSideHem at the side X taken from P1.
            CfHem.X = 0
            CfHem.Y = FrontFinLength
            FSideHem.X = P1.X
            FSideHem.Y = FrontFinLength

            AddLineBP(P0, MidFNeck)
            CircleMarking(P5)

            dpP0.X = 0
            dpP0.Y = CfNeckPt.Y

            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y
            AddArcBP(dpP0, dpP1, MidFNeck)

            ' Side curve from the side hem up to the underarm P0, controlled 0.25 above the hem.
            dpP1.X = P1.X
            dpP1.Y = FSideHem.Y + 0.25
            AddArcBP(FSideHem, dpP1, P0)

            ' This routine draws no hemline for Sleeper and Bunting. Other styles get one between
            ' CfHem and FSideHem using HemAllowance.
            Select Case udtStyleText.UStyle
                Case "Sleeper", "Bunting"
                Case Else
                    DrawInfantSheathStraightFrontHemline(CfHem, FSideHem, HemAllowance)
            End Select

            ' label the pattern piece - Front
            dpP0.X = -(FHip - 2)
            ' The label sits FHip - 2 from the fold and Depth above the waist.
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            '-----------------------------------------------------------------------
            ' Add seams where necessary
            '-----------------------------------------------------------------------
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            '-----------------------------------------------------------------------
            '-----------------------------------------------------------------------
            ' Align Front Neckline and sleeve
            '-----------------------------------------------------------------------
            dpP0.X = 0
            ' Aligns the front sleeve half's NeckPt and BottomEyeOfArm to points on X = 0.
            ' InfantRaglanBack targets the same line using this BottomEyeOfArm height.
            dpP0.Y = BottomEyeOfArm.Y

            dpP1.X = 0
            dpP1.Y = 0

            AlignPieces(120, NeckPt, BottomEyeOfArm, dpP0, dpP1)
            '-----------------------------------------------------------------------
            '-----------------------------------------------------------------------
            ' Draw Back Neckline And Shoulder
            '-----------------------------------------------------------------------
            InfantRaglanBack(BottomEyeOfArm)
        Catch ex As Exception
            ' Errors from InfantRaglanBack also arrive here and are reported under this method's
            ' name.
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Counterpart of InfantRaglanFront for the back body and the back sleeve half. The parameter
    ''' carries the front's armhole-bottom point and supplies only the alignment height. It relies
    ''' on FHip, BExtension, gdFShLth and the front neck and shoulder heights left by
    ''' InfantRaglanFront.
    ''' </summary>
    Friend Sub InfantRaglanBack(ByVal FTopWrist As Point2d)
        Dim FBottomEyeOfArm, BTopWrist As Point2d

        ' The same finished length and hem rules as the infant front, so the front and back hems
        ' sit at the same Y.
        Select Case udtStyleText.UStyle
            Case "Sleeper"
                BackFinLength = -udtSetting.FinLength
            Case Else
                BackFinLength = -(udtSetting.FinLength + 1)
        End Select

        If udtStyle.HemlineTreatment > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        GetBackChestHip(BChest, BHip)

        Depth = udtMeas.Cb * 0.44   ' dwg BB:2458

        ' The back neck sits at X = -gdBodyWidth, 1.625 below the Cb value.
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - 1.625

        BArmDepth.X = -(gdBodyWidth - BHip)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        BSideWaist.X = -BArmDepth.X
        BSideWaist.Y = 0

        ' Back neck and shoulder heights are copied from the front. Only Y is set here.
        gdpBNeckPt.Y = gdpFNeckPt.Y
        gdpBShldPt.Y = gdpFShldPt.Y

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Select Case udtStyleText.UStyle
            Case "Sleeper", "Bunting"
                dpP1.X = CbNeckPt.X
                dpP1.Y = BackFinLength
                AddLineBP(CbNeckPt, dpP1)
            Case Else
                DrawCenterBack(BackFinLength, HemAllowance, BExtension, 104, colUBack)
        End Select

        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y

        ' Back neck arc length with a 0.5 control point. MidBNeck lies halfway along the arc from
        ' CbNeckPt.
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, gdpBNeckPt)
        LocatePtArc(CbNeckPt, dpP1, gdpBNeckPt, gdBNeckLength / 2, MidBNeck)

        LocatePtArc(gdpBNeckPt, dpP1, CbNeckPt, 0.25, dpP1)

        AddLineBP(gdpBNeckPt, MidBNeck)
        '-----------------------------------------------------------------------

        '--------------------------------------------------------------------------
        ' Cut back armhole
        '--------------------------------------------------------------------------
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth + udtSetting.SleeveLength + 3, FBottomEyeOfArm)
        ' The back sleeve uses +gdRAngle where the front uses -gdRAngle, with the front's shoulder
        ' length gdFShLth.
        Locate(FBottomEyeOfArm, gdpBShldPt, udtSetting.SleeveHemCir / 2, BTopWrist)

        LinePt(FBottomEyeOfArm, BTopWrist, udtSetting.SleeveHemCir / 2, gdRAngle, BTopWrist)
        LinePt(BTopWrist, FBottomEyeOfArm, udtSetting.SleeveHemCir / 2, gdRAngle, P0)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength

        FindInt(BTopWrist, P0, BArmDepth, dpP1, P1)

        ' The underarm point P0 lies 2.5 down the back side line from BArmDepth, and the side
        ' point P1 lies 6 down.
        Locate(BArmDepth, dpP1, 2.5, P0)
        LinePt(BArmDepth, P0, 2.5, gdRAngle / 2, P0)
        Locate(BArmDepth, dpP1, 6, P1)

        Locate(BTopWrist, FBottomEyeOfArm, 0.25, P2)
        LinePt(BTopWrist, P2, 0.25, gdRAngle, P2)
        AddLineBP(FBottomEyeOfArm, BTopWrist)

        If udtSetting.SleeveLength > 4 Then
            AddArcBP(BTopWrist, P2, P0)
        Else
            AddLineBP(BTopWrist, P0)
        End If
        '----------------------------------------------------------------
        AddLineBP(P0, MidBNeck)

        ' Two notches, 3 from each end of the back raglan. They are marked on layer 119 and again
        ' on layer 104 below.
        Locate(MidBNeck, P0, 3, P5)

        CircleMarking(P5)

        Locate(P0, MidBNeck, 3, P6)

        CircleMarking(P6)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = CbNeckPt.Y

        AddArcBP(CbNeckPt, dpP1, MidBNeck)

        AddLineBP(P0, MidBNeck)

        CircleMarking(P5)
        CircleMarking(P6)

        ' The back side hem takes P1's X and the back finished length. The side curve rises from
        ' it to P0 with a 0.25 control point.
        BSideHem.X = P1.X
        BSideHem.Y = BackFinLength

        dpP1.X = BSideHem.X
        dpP1.Y = BSideHem.Y + 0.25
        AddArcBP(BSideHem, dpP1, P0)

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        ' Sleeper and Bunting skip the hemline. Other styles draw it from CbHem to BSideHem.
        Select Case udtStyleText.UStyle
            Case "Sleeper", "Bunting"
            Case Else
                DrawInfantSheathStraightBackHemline(CbHem, BSideHem, HemAllowance)
        End Select

        ' Align back neckline and sleeve
        dpP0.X = 0
        ' Uses the front armhole-bottom height, so both sleeve halves are aligned to the same X =
        ' 0 target line.
        dpP0.Y = FTopWrist.Y

        dpP1.X = 0
        dpP1.Y = 0

        AlignPieces(119, gdpBNeckPt, FBottomEyeOfArm, dpP0, dpP1)

        ' Sleeve label at (7, -4) on layer 119. The layer is then passed to ChangeLayers with 120,
        ' and the later seam and separation calls use 120.
        dpP0.X = 7
        dpP0.Y = -4
        gsPieceName = "Sleeve"
        DrawText(dpP0, 119)

        ChangeLayers(119, 120, colUSleeve)
        '-------------------------------------------------------------------------------
        dpP0.X = 8
        dpP0.Y = -2

        dpP1.X = 8
        dpP1.Y = -10
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = (CbNeckPt.Y) / 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        '-----------------------------------------------------------------------
        ' Add seams where necessary
        '-----------------------------------------------------------------------
        If udtSetting.SeamAll > 0 Then
            ' Back and sleeve seams are added only when SeamAll is above zero.
            AddSeams(104, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(120, colUSleeve, True)
        End If
        '-----------------------------------------------------------------------
        ' Separate Piece
        '-----------------------------------------------------------------------

        dpP0.X = -FHip

        dpP0.Y = 0
        ' The back is separated with the front's FHip as its X offset, and whatever X dpP0 holds
        ' afterwards is stored in gdBackXOffset. The sleeve follows with offset (8, 0).
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        dpP0.X = 8
        dpP0.Y = 0
        SeparatePieces(120, dpP0)
    End Sub

End Module
