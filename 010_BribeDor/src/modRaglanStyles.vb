Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET

''' <summary>
''' Fields here are shared across the four drafting methods and keep their values between calls.
''' Several methods rely on values that an earlier one left.
''' </summary>
Module modRaglanStyles

    Private bReturnVal As Boolean
    Private gdpFFlareAtHem As modStructures.Point2d
    Private gdpBFlareAtHem As modStructures.Point2d
    Private BSideWaist As modStructures.Point2d
    Private MidBNeck As modStructures.Point2d
    Private BArmDepth As modStructures.Point2d
    Private Neck As Double
    Private FSideHem As modStructures.Point2d
    Private FSideWaist As modStructures.Point2d
    Private BSideHem As modStructures.Point2d
    Private FExtension As Double
    Private BExtension As Double
    Private FMidNeck As modStructures.Point2d
    Private FArmDepth As modStructures.Point2d
    Private BHip As Double
    Private BChest As Double
    Private HemAllowance As Double
    Private FinLength As Double
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private dpP2 As modStructures.Point2d
    Private dAngle As Double
    Private ArmscyeTop As modStructures.Point2d
    Private FChest As Double
    Private Depth As Double
    Private FHip As Double
    Private FWaist As Double
    Private BWaist As Double
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P2 As modStructures.Point2d
    Private P3 As modStructures.Point2d
    Private P5 As modStructures.Point2d
    Private P6 As modStructures.Point2d
    Private LegLength As Double
    Private DartPoint As modStructures.Point2d

    '********************************************************************************
    'Description:  This procedure will draw the raglan style sleeve
    '              front block.
    '
    'Parameters:   none
    '
    'Returns:      none
    '********************************************************************************
    Friend Sub RaglanFront()

        Dim dpP4 As modStructures.Point2d
        Dim dpP5 As modStructures.Point2d
        Dim dpP7 As modStructures.Point2d
        Dim dpNeckDepth As modStructures.Point2d
        Dim dpNeck As modStructures.Point2d
        Dim dpShoulder As modStructures.Point2d

        Try
            'Cameo settings
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Call GetShirtFinLength(FinLength, HemAllowance)

            'Get the chest and waist
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Only Cb is divided by 3. Example: Cf 16, Cb 15 gives 16 - 5 - 1 = 10.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

            'Set the torso dart position.
            DartPoint.X = -udtSetting.FTorsoDartPosition

            DartPoint.Y = FinLength

            'Get the neckline
            dpNeckDepth.X = 0
            dpNeckDepth.Y = udtMeas.Cf - udtSetting.FNeckDepth

            Call CalcNeckline()
            Call CalcNeckShoulderPoints()

            dpNeck.X = gdpFNeckPt.X
            dpNeck.Y = gdpFNeckPt.Y

            dpShoulder.X = gdpFShldPt.X
            dpShoulder.Y = gdpFShldPt.Y

            ' gdFShLth is kept globally because RaglanBack reuses it for the back sleeve length.
            gdFShLth = LINELENGTH(dpNeck, dpShoulder)

            'Temporary point to find the shoulder width.
            FArmDepth.X = -FHip
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideHem.X = -FHip
            FSideHem.Y = FinLength

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            ArmscyeTop.X = gdpFShldPt.X + 0.25 - udtSetting.FChestWidth
            ' The armscye top sits midway between Depth and Cf, raised by FChestLevel. Example: Cf
            ' 16, Depth 10 gives 3 + 10 = 13, plus the setting.
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel

            'Artificially set the side waist.
            Select Case giGarmentType
                ' This overrides the Y from GetFrontSideWaist. Sleeveless uses gdSideseam; every
                ' other type puts the side waist at Y = 0.
                Case CYVERAStyleConstants.Sleeveless
                    FSideWaist.Y = gdSideseam
                Case Else
                    FSideWaist.Y = 0
            End Select

            'Get the shoulder line and mid front pt
            Call GetExtensions(FExtension, BExtension)
            ' The center front is shortened by CfExtension from the finished length.
            Call DrawCenterFront(FinLength - udtSetting.CfExtension, FExtension, HemAllowance, 100, colUFront)

            ' VB "/" divides in floating point, so 11 / 16 is 0.6875 rather than 0.
            FMidNeck.X = gdpFNeckPt.X + 11 / 16 + udtSetting.FNeckWidth
            FMidNeck.Y = dpNeckDepth.Y + 13 / 16 + udtSetting.FNeckHeight

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            dpP1.X = gdpFNeckPt.X + 0.25
            dpP1.Y = dpNeckDepth.Y + 1.75
            Call AddArcBP(gdpFNeckPt, dpP1, FMidNeck)

            Call Locate(dpNeck, dpShoulder, gdFShLth + 7 + udtSetting.SleeveLength, dpP4)                     'Top sleeve

            'Find the sleeve circumference
            Call Locate(dpP4, dpShoulder, udtSetting.SleeveHemCir / 2, dpP5)
            ' The front rotates by -gdRAngle and the back by +gdRAngle, so the two sleeve halves
            ' mirror each other about the raglan line.
            Call LinePt(dpP4, dpP5, udtSetting.SleeveHemCir / 2, -gdRAngle, dpP5)

            'Find the wrist point.
            Call LinePt(dpP5, dpP4, udtSetting.SleeveHemCir / 2, -gdRAngle, P0)    'Get the arm circumference

            'Find the bottom of the shirt.
            dpP1.X = -FHip
            dpP1.Y = FinLength
            Call FindInt(dpP5, P0, FArmDepth, dpP1, P1)       'Bottom of the shirt

            Call Locate(FArmDepth, dpP1, 2.5, P0)             'Notch location

            'Add slight angle to notch location.
            Call LinePt(FArmDepth, P0, 2.5, -(gdRAngle / 2), P0)

            'Find control points
            Call Locate(FArmDepth, dpP1, 6, P1)      'Control point 1 other point
            Call Locate(FArmDepth, dpP5, 6, P2)           'Control point 2
            Call LocateMid(gdpFNeckPt, dpP4, dpP7)          'Midpoint
            ' The bicep point lies half of (Bicep + 1) from the raglan midpoint. Example: Bicep 12
            ' gives 6.5.
            Call Locate(dpP7, P2, (udtMeas.Bicep + 1) / 2, P2)
            Call Locate(P2, P0, 0.25, P3)

            'This shifts the bicep point 1/10 of inch away from center raglan line.
            P3.X = P3.X + 0.1

            Call AddLineBP(P0, FMidNeck)                  'Draw the seamline
            Call AddArcBP(P2, P3, P0)                 'Draw the connecting arc

            ' This arc length stays in the module field, where RaglanBack reads it.
            LegLength = LENGTHOFARC(P2, P3, P0)

            Call AddLineBP(dpP5, P2)                      'Draw bicep line

            'Get grainline of bicep
            dpP0.X = dpP4.X
            dpP0.Y = 0
            dAngle = CalcAngle(dpP5, dpP4, dpP0)

            Call AddLineBP(dpP4, dpP5)                      'Draw sleeve hem

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Select Case giGarmentType
                ' Sleeveless ends the armhole at Y = 0 with its control point 0.25 above. Other
                ' types end it at the point 6 in down the side seam.
                Case CYVERAStyleConstants.Sleeveless
                    FArmDepth.X = P1.X
                    FArmDepth.Y = 0
                    P3.X = FArmDepth.X
                    P3.Y = 0.25
                Case Else
                    FArmDepth.X = P1.X
                    FArmDepth.Y = P1.Y

                    Call Locate(FArmDepth, P0, 0.25, P3)

                    'This shifts the bicep point 1/10 of inch away from center raglan line.
                    P3.X = P3.X + 0.1
            End Select

            'Control point 3 and hem point
            Call LocateMid(P0, FMidNeck, ArmscyeTop)
            Call AddArcBP(P0, P3, FArmDepth)
            Call AddLineBP(P0, FMidNeck)

            dpP0.X = 0
            dpP0.Y = dpNeckDepth.Y
            dpP1.X = -0.25
            dpP1.Y = dpNeckDepth.Y
            Call AddArcBP(dpP0, dpP1, FMidNeck)

            'Add darts
            If udtStyle.NumFTorsoDarts > 0 Then
                Call DrawFrontWaistDarts()   'Draw waist darts
            End If

            'Draw side front dart
            If udtStyle.WaistFit <> Fit.StraightFit And udtSetting.TummyAdj = 0 Then   '[WHPC-00032] Fit Option = Straight should not change front body side dart
                Call DrawFrontSideDarts(FArmDepth, FSideHem)   'Draw front side dart
            End If

            'Waist and hem.
            Call DrawTorsoFront(FArmDepth, ArmscyeTop)

            'Draw the waist casing.
            If udtStyle.Casing Then
                Call DrawFrontWaistCasing(FChest)
            End If

            'Write pattern name
            dpP0.X = -(FHip - 2)
            dpP0.Y = Depth
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            'Add seams
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If

            dpP0.X = 0
            dpP0.Y = dpP4.Y
            dpP1.X = 0
            dpP1.Y = 0
            ' The target points lie on X = 0, one at dpP4's height and one at the origin.
            Call AlignPieces(120, gdpFNeckPt, dpP4, dpP0, dpP1)

            ' RaglanBack reads state that this method leaves behind: gdpFNeckPt, gdpFShldPt,
            ' gdFShLth and LegLength. It must stay after them. RaglanBack has no Try of its own,
            ' so its exceptions land in the Catch below.
            Call RaglanBack(dpP4)            'Back of raglan

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    '********************************************************************************
    'Description:  The procedure drops the back point to draw the
    'sleeve/back/front figure.
    'Parameters:   FTopWristPt
    'Returns:      none
    '********************************************************************************
    Friend Sub RaglanBack(ByVal FTopWristPt As modStructures.Point2d)

        Dim dpP4 As modStructures.Point2d
        Dim dpP5 As modStructures.Point2d
        Dim dpP3 As modStructures.Point2d
        Dim dpNeckDepth As modStructures.Point2d

        Call GetShirtFinLength(FinLength, HemAllowance)

        'Get the chest and waist
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

        'Get the neckline
        dpNeckDepth.X = -gdBodyWidth
        dpNeckDepth.Y = udtMeas.Cb - udtSetting.BNeckDepth

        'Temporary point to find the shoulder width.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FinLength

        'Set the back neckline level with the front.
        gdpBNeckPt.Y = gdpFNeckPt.Y
        gdpBShldPt.Y = gdpFShldPt.Y

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        If udtStyle.HemShape = CameoShapeConstants.Peaked Then
            ' BSideHem was already fixed above with the unshortened length. Only the center back
            ' and the bottom point found below use the reduced length for a peaked hem.
            FinLength = FinLength - 3
        End If

        Call DrawCenterBack(FinLength - udtSetting.CbExtension, HemAllowance, BExtension, 104, colUBack)

        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)

        'Get the "half body width back" point.
        dpP1.X = -(gdBodyWidth - 1 / 2)
        dpP1.Y = dpNeckDepth.Y
        ' MidBNeck is the point at half the back neck arc length. The control point is moved 1/4
        ' in along the arc from the neck point.
        gdBNeckLength = LENGTHOFARC(dpNeckDepth, dpP1, gdpBNeckPt)
        Call LocatePtArc(dpNeckDepth, dpP1, gdpBNeckPt, gdBNeckLength / 2, MidBNeck)
        Call LocatePtArc(gdpBNeckPt, dpP1, dpNeckDepth, 1 / 4, dpP1)

        'Added so that if the arc is larger than length of the body width back,
        'then we wrap the control point in the opposite direction.
        If MidBNeck.X < dpNeckDepth.X Then
            ' The wrapped midpoint is found with half the back neck arc length, measured in the
            ' opposite direction along the arc.
            Call LocatePtArc(dpNeckDepth, dpP1, gdpBNeckPt, -(gdBNeckLength / 2), MidBNeck)
            Call LocatePtArc(gdpBNeckPt, dpP1, dpNeckDepth, -1 / 4, dpP1)
        End If

        'Draw the back neck arc, counterclockwise
        Call AddArcBP(gdpBNeckPt, dpP1, MidBNeck)

        ' The back uses the front shoulder length gdFShLth, so both sleeve halves reach the same
        ' top-sleeve distance.
        Call Locate(gdpBNeckPt, gdpBShldPt, (gdFShLth) + 7 + udtSetting.SleeveLength, dpP4)                             'Top sleeve

        'Find the sleeve circumference
        Call Locate(dpP4, gdpBShldPt, udtSetting.SleeveHemCir / 2, dpP5)
        Call LinePt(dpP4, dpP5, udtSetting.SleeveHemCir / 2, gdRAngle, dpP5)

        'Find the wrist point.
        Call LinePt(dpP5, dpP4, udtSetting.SleeveHemCir / 2, gdRAngle, P0)    'Get the arm circumference

        'Find the bottom of the shirt.
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength
        Call FindInt(dpP5, P0, BArmDepth, dpP1, P1)       'Bottom of the shirt

        Call Locate(BArmDepth, dpP1, 2.5, P0)               'Notch location

        'Add slight angle to notch location.
        Call LinePt(BArmDepth, P0, 2.5, gdRAngle / 2, P0)

        'Find control points
        Call Locate(BArmDepth, dpP1, 6, P1)         'Control point 1 other point
        Call Locate(BArmDepth, dpP5, 6, P2)         'Control point 2
        Call LocateMid(gdpBNeckPt, dpP4, dpP3)      'Midpoint
        Call Locate(dpP3, P2, (udtMeas.Bicep + 1) / 2, P2)
        Call Locate(P2, P0, 1 / 4, P3)
        'This shifts the bicep point 1/10 of inch toward to center of garment
        'So the seamline is exactly vertical from the back body chest width
        P3.X = P3.X - 0.1

        Call AddLineBP(P0, MidBNeck)                'Draw the seamline
        ' Circle marks go 3 in from each end of the raglan seam. They are drawn here on the sleeve
        ' layer and again on the back layer below, so each piece carries them after separation.
        Call Locate(MidBNeck, P0, 3, P5)        'Find the circle marking to use
        Call CircleMarking(P5)                  'Circle mark the sleeve piece
        Call Locate(P0, MidBNeck, 3, P6)        're-circle mark for b/w
        Call CircleMarking(P6)
        Call AddArcBP(P2, P3, P0)                  'Draw the connecting arc
        LegLength = LENGTHOFARC(P2, P3, P0)
        Call AddLineBP(dpP5, P2)                        'Draw bicep line

        'Get grainline of bicep
        dpP0.X = dpP4.X
        dpP0.Y = 0
        dAngle = CalcAngle(dpP5, dpP4, dpP0)

        Call AddLineBP(dpP4, dpP5)              'Draw sleeve hem

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP1.X = dpNeckDepth.X + 0.5
        dpP1.Y = dpNeckDepth.Y
        Call AddArcBP(dpNeckDepth, dpP1, MidBNeck)                ' Draw the neck

        Call AddLineBP(P0, MidBNeck)        'Drawing the lines makes the 3 inches seperate
        Call CircleMarking(P5)              'Circle marking seperate from the lines
        Call CircleMarking(P6)
        Select Case giGarmentType
            Case CYVERAStyleConstants.Sleeveless
                P1.Y = 0
                P3.X = P1.X
                P3.Y = 0.25
            Case Else
                Call Locate(P1, P0, 1 / 4, P3)
                'This shifts the bicep point 1/10 of inch toward to center of garment
                'So the seamline is exactly vertical from the back body chest width
                P3.X = P3.X - 0.1
        End Select

        Call AddArcBP(P1, P3, P0)                  'Draw the connecting arc

        'Add darts
        If udtStyle.NumBTorsoDarts > 0 Then
            Call DrawBackWaistDarts()        'Back waist dart
        End If

        'Draw side back dart
        '[WHPC-00032] Fit Option = Straight should not change back body side dart
        If Not udtStyle.WaistFit = Fit.StraightFit _
        And udtSetting.TummyAdj = 0 Then
            Call DrawBackSideDarts(P1, BSideHem)                'Draw back side dart
        End If

        'Waist and hem.
        Call DrawTorsoBack(P1)

        'Draw the waist casing.
        If udtStyle.Casing Then
            Call DrawBackWaistCasing(BChest)
        End If

        dpP0.X = 0
        dpP0.Y = FTopWristPt.Y
        dpP1.X = 0
        dpP1.Y = 0
        ' The back sleeve is aligned to the front's top-sleeve height, which is passed in as
        ' FTopWristPt.
        Call AlignPieces(119, gdpBNeckPt, dpP4, dpP0, dpP1)


        'Write pattern name
        dpP0.X = -2
        dpP0.Y = dpP4.Y - 5
        gsPieceName = "Sleeve"
        Call DrawText(dpP0, 119)

        'Change the current layer of sleeve to 120
        Call ChangeLayersAndColors(119, 120, colUSleeve)

        gActiveCAD.SetLayer(-1, 120)
        gActiveCAD.SetColor(-1, colUSleeve)

        dpP0.X = 0
        dpP0.Y = dpP4.Y - 2
        dpP1.X = 0
        dpP1.Y = -5
        Call DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = dpNeckDepth.Y / 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        'Add seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(104, colUBack, True)
            Call AddSeams(120, colUSleeve, True)
            Call AddSeams(119, colSleeve, True)
        End If

        'Align and separate the pieces.
        Call GetSeparatePiecesBackOffset(dpP0)

        Call SeparatePieces(104, dpP0)

        'Remember the point for the back of the cover up hood.
        'The back of the hooded cover up is aligned with the back of this style.
        'We need the children to know this.
        gdBackXOffset = dpP0.X

        'The sleeve is separated away from the back.
        dpP0.X = 12
        dpP0.Y = 3
        Call SeparatePieces(119, dpP0)

        dpP0.X = 15
        dpP0.Y = 3
        Call SeparatePieces(120, dpP0)

    End Sub

    '****************************************************************************
    'Description:  This procedure will draw the coverup with hood
    '              front block.
    '
    'Parameters:   none
    '
    'Returns:      none
    '****************************************************************************
    Friend Sub HoodedCoverupFront()

        Dim DartDepth As Double
        Dim TorsoLength As Double
        Dim SleeveBoxWidth As Double
        Dim SleeveOpening As Double

        Try
            'Cameo settings
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Call CalcNeckline()
            Call CalcNeckShoulderPoints()

            DartDepth = udtMeas.Cf - udtMeas.Cb / 3 - 1

            'Assuming it comes in as a negative.
            FinLength = -udtSetting.FinLength               'Hem Length

            'In the future, we need to make this changeable depending on the pattern.
            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 3
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 3

            ' The sleeve box depth is half the neck point's height, so it scales with the
            ' neckline.
            SleeveBoxWidth = gdpFNeckPt.Y / 2
            SleeveOpening = udtMeas.Cf / 3 * 2 + 1 - udtMeas.Cb / 2
            ' Example: FChest 14 and NeckWidth 1 give a torso width of 10.5 from the neck point.
            TorsoLength = FChest - 2.5 - udtSetting.NeckWidth

            gdpFShldPt.X = gdpFNeckPt.X - TorsoLength               'Get the shoulder point
            gdpFShldPt.Y = gdpFNeckPt.Y

            'Draw the front center line.
            dpP0.X = 0
            ' Both ends of the fold line reach past the piece by SeamAll, so the line still
            ' crosses the seam allowance.
            dpP0.Y = udtMeas.Cf / 3 + udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = FinLength - udtSetting.SeamAll
            Call DrawCF(dpP0, dpP1)
            ' The mirror XData is attached only when the last-entity handle is returned.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            'Add the foldline center front to the XData.
            If bReturnVal Then
                Call SetMirrorLineXData(glEHandle0)
            End If

            dpP0.X = -1 / 8
            dpP0.Y = 1
            Call DrawFoldlineText(dpP0)

            'Draw neckline to front center.
            dpP1.X = -2
            dpP1.Y = udtMeas.Cf / 3
            Call AddLineBP(gdpFNeckPt, dpP1)

            gdFNeckLength = LINELENGTH(gdpFNeckPt, dpP1)

            'Draw neck to shoulder
            dpP0.X = -2
            dpP0.Y = udtMeas.Cf / 3
            dpP1.X = 0
            dpP1.Y = udtMeas.Cf / 3
            Call AddLineBP(dpP0, dpP1)

            'Draw the shoulder points.
            'Draw the neckpoint to sleeve box width
            dpP1.X = gdpFNeckPt.X - TorsoLength
            dpP1.Y = gdpFNeckPt.Y
            Call AddLineBP(gdpFNeckPt, dpP1)            'Draw torso width
            Call CircleMarking(gdpFNeckPt)              'Circle mark the sh pt.

            'Draw sleeve box
            dpP0.X = gdpFNeckPt.X - TorsoLength
            dpP0.Y = gdpFNeckPt.Y
            dpP1.X = gdpFNeckPt.X - TorsoLength
            dpP1.Y = gdpFNeckPt.Y - SleeveBoxWidth
            Call AddLineBP(dpP0, dpP1)                  'Draw sleeve box left

            gdFArmLength = LINELENGTH(dpP0, dpP1)

            dpP0.X = gdpFNeckPt.X - TorsoLength                            'Draw hip line
            dpP0.Y = gdpFNeckPt.Y - SleeveBoxWidth
            dpP1.X = gdpFNeckPt.X - TorsoLength
            dpP1.Y = FinLength
            Call AddLineBP(dpP0, dpP1)

            'Draw hemline
            dpP0.X = gdpFNeckPt.X - TorsoLength
            dpP0.Y = FinLength
            dpP1.X = 0
            dpP1.Y = FinLength
            Call AddLineBP(dpP0, dpP1)

            gdFHemline = LINELENGTH(dpP0, dpP1)

            'Mark the bias sleeve dot
            dpP0.X = gdpFNeckPt.X - TorsoLength + 1 / 4
            dpP0.Y = gdpFNeckPt.Y - SleeveBoxWidth
            dpP1.X = gdpFNeckPt.X - TorsoLength
            dpP1.Y = gdpFNeckPt.Y - SleeveBoxWidth
            Call DrawNotch(dpP0, dpP1)


            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -2
            dpP1.Y = 0
            Call DrawMarkings(dpP0, dpP1)              'Draw roll line

            dpP0.X = -8
            dpP0.Y = DartDepth
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            'Add seams
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If

            ' Order matters here. CoverUpHood reads gdBNeckLength, which HoodedCoverupBack sets,
            ' and gdFNeckLength, which is set above in this method.
            Call HoodedCoverupBack()

            Call CoverUpHood()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    '****************************************************************************
    'Description:  This procedure will draw the coverup with hood
    '              back block.
    '
    'Parameters:   none
    '
    'Returns:      none
    '****************************************************************************
    Friend Sub HoodedCoverupBack()

        'Cameo settings
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'Get the frontneck / 2 - 1/4, divide by 2.
        Neck = ((udtMeas.NeckCir + 1) / 2 - 1) / 2
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

        'Assuming it comes in as a negative.
        FinLength = -udtSetting.FinLength               'Hem Length

        'Find the depth of the neckline.
        gdpBNeckPt.X = -(gdBodyWidth - Neck - 1 / 4)
        gdpBNeckPt.Y = gdpFNeckPt.Y

        'In the future, we need to make this changeable depending on the pattern.
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 3
        FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 3

        gdpBShldPt.X = gdpBNeckPt.X + (FChest - 2.5 - udtSetting.NeckWidth)
        gdpBShldPt.Y = gdpBNeckPt.Y

        'Draw the center back.
        dpP0.X = -gdBodyWidth
        dpP0.Y = gdpBNeckPt.Y - 1 + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - udtSetting.SeamAll
        Call DrawCB(dpP0, dpP1)

        'Add CB to the XData so that the character will type and be order
        'independent.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetMirrorLineXData(glEHandle0)

        dpP0.X = -(gdBodyWidth - 1 / 4)
        dpP0.Y = gdpBNeckPt.Y - 5
        Call DrawFoldlineText(dpP0)


        'Draw half of the neckline
        dpP0.X = -gdBodyWidth
        dpP0.Y = gdpBNeckPt.Y - 1
        dpP1.X = -(gdBodyWidth - 1 / 2)     'Back neck width
        dpP1.Y = gdpBNeckPt.Y - 1
        Call AddArcBP(dpP0, dpP1, gdpBNeckPt)        'Draw the rear neck
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, gdpBNeckPt)

        'Draw the shoulder line.
        dpP1.X = gdpBNeckPt.X + (FChest - 2.5 - udtSetting.NeckWidth)
        dpP1.Y = gdpBNeckPt.Y
        Call AddLineBP(gdpBNeckPt, dpP1)           'Draw the rear neck to sh. line
        dpP0.X = gdpBNeckPt.X + (FChest - 2.5 - udtSetting.NeckWidth)
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X + (FChest - 2.5 - udtSetting.NeckWidth)
        ' The shoulder seam drops by half the front neck point Y. This is the same amount as the
        ' front SleeveBoxWidth, so the two seam lengths match.
        dpP1.Y = gdpBNeckPt.Y - gdpFNeckPt.Y / 2
        Call AddLineBP(dpP0, dpP1)                'Shoulder seamline
        gdBArmLength = LINELENGTH(dpP0, dpP1)

        'Straight hem line or flared hem at AB Pattern Cutout time.
        Select Case udtStyle.HemlineSweep
            Case CameoHemlineSweepConstants.Straight              'straight hem line, dart bodies
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength
                dpP1.X = gdpBNeckPt.X + (FChest - 2.5 - udtSetting.NeckWidth)
                dpP1.Y = FinLength
                Call AddLineBP(dpP0, dpP1)
                gdBHemline = LINELENGTH(dpP0, dpP1)

                dpP0.X = gdpBNeckPt.X + (FChest - 2.5 - udtSetting.NeckWidth)
                dpP0.Y = gdpBNeckPt.Y - gdpFNeckPt.Y / 2
                dpP1.X = gdpBNeckPt.X + (FChest - 2.5 - udtSetting.NeckWidth)
                dpP1.Y = FinLength
                Call AddLineBP(dpP0, dpP1)                'Shoulder seamline
            Case CameoHemlineSweepConstants.Flared
                'Get the angle of the flare.
                'Arcs work in a counter clock wise manner.
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = udtMeas.Cf
                ' The flare angle is HemFlare turned into radians over the Cf length, measured
                ' from the origin.
                dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

                dpP0.X = gdpBNeckPt.X + (FChest - 2.5 - udtSetting.NeckWidth)
                dpP0.Y = gdpBNeckPt.Y - gdpFNeckPt.Y / 2
                dpP1.X = gdpBNeckPt.X + (FChest - 2.5 - udtSetting.NeckWidth)
                dpP1.Y = FinLength
                LegLength = LINELENGTH(dpP1, dpP0)
                Call LinePt(dpP0, dpP1, LegLength, dAngle, gdpBFlareAtHem)

                'Bottom of back was too short - make it same as front
                Call AddLineBP(dpP0, gdpBFlareAtHem)      'Shoulder seamline

                'Add the easement
                Call Locate(gdpBFlareAtHem, dpP0, 1 / 4, P0)
                ' The 1/4 in easement is turned by gdRAngle off the flared seam before the hem arc
                ' meets it.
                Call LinePt(gdpBFlareAtHem, P0, 1 / 4, gdRAngle, P0)
                Call AddLineBP(gdpBFlareAtHem, P0)

                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength
                dpP1.X = -(gdBodyWidth - 3)
                dpP1.Y = FinLength
                Call AddArcBP(dpP0, dpP1, P0)         'Draw the hem
                gdBHemline = LENGTHOFARC(dpP0, dpP1, P0)
        End Select

        dpP0.X = gdpBNeckPt.X + (FChest - 2.5 - udtSetting.NeckWidth) - 1 / 4
        dpP0.Y = gdpBNeckPt.Y - gdpFNeckPt.Y / 2
        dpP1.X = gdpBNeckPt.X + (FChest - 2.5 - udtSetting.NeckWidth)
        dpP1.Y = gdpBNeckPt.Y - gdpFNeckPt.Y / 2
        Call DrawNotch(dpP0, dpP1)              'Draw the notch

        'Write pattern name
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        'Add seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(104, colUBack, True)
        End If

        'Align and separate the pieces.
        Select Case udtStyle.HemlineSweep
            Case CameoHemlineSweepConstants.Straight              'straight hem line, dart bodies
                ' FHip is not set in this method. It comes from HoodedCoverupFront through the
                ' module field, so this offset is only right when that method ran first. Example:
                ' FChest 13, FHip 14 gives X = -13.
                dpP0.X = -(12 + Math.Abs(FChest - FHip))
                dpP0.Y = 0
            Case CameoHemlineSweepConstants.Flared
                dpP0.X = gdpFFlareAtHem.X
                dpP0.Y = 0
        End Select

        Call GetSeparatePiecesBackOffset(dpP0)

        Call SeparatePieces(104, dpP0)
    End Sub

    Friend Sub CoverUpHood()

        Dim BackCornerX As Double
        Dim HoodHeight As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' The hood height and back-corner position are fixed, not taken from measurements.
        HoodHeight = 12
        BackCornerX = 10

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -1 / 2
        dpP1.Y = HoodHeight / 2
        Call AddLineBP(dpP0, dpP1)      ' draw the middle of neck line

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = 0
        ' The hood neck edge runs gdBNeckLength at -30 degrees, so it matches the drafted back
        ' neck length.
        Call LinePt(dpP0, dpP1, gdBNeckLength, DEG2RAD(-30), P0)
        Call Locate(dpP0, P0, 1 / 4, dpP1)
        dpP1.X = dpP1.X + 1 / 10

        Call AddArcBP(dpP0, dpP1, P0)

        Call CircleMarking(P0)

        dpP0.X = BackCornerX
        ' The lower front corner sits gdFNeckLength below the neck-edge end, tying the hood to the
        ' front neck length.
        dpP0.Y = P0.Y - gdFNeckLength
        dpP1.X = BackCornerX
        dpP1.Y = HoodHeight
        Call DrawCF(dpP0, dpP1)     'draw the center front

        dpP0.X = BackCornerX
        dpP0.Y = P0.Y - gdFNeckLength
        dpP1.X = BackCornerX - 4
        dpP1.Y = P0.Y - gdFNeckLength
        Call AddLineBP(dpP0, dpP1)

        dpP1.X = BackCornerX - 4
        dpP1.Y = P0.Y - gdFNeckLength
        Call AddLineBP(P0, dpP1)

        dpP0.X = BackCornerX
        dpP0.Y = HoodHeight
        dpP1.X = BackCornerX / 2
        dpP1.Y = HoodHeight
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = BackCornerX / 2
        dpP0.Y = HoodHeight
        dpP1.X = BackCornerX / 2 - 1 / 4
        dpP1.Y = HoodHeight
        dpP2.X = -1 / 2
        dpP2.Y = HoodHeight / 2
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = BackCornerX
        dpP0.Y = HoodHeight
        dpP1.X = BackCornerX + 1
        dpP1.Y = HoodHeight
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = BackCornerX + 1
        dpP0.Y = HoodHeight
        dpP1.X = BackCornerX + 1
        dpP1.Y = P0.Y - gdFNeckLength
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = BackCornerX + 1
        dpP0.Y = P0.Y - gdFNeckLength
        dpP1.X = BackCornerX
        dpP1.Y = P0.Y - gdFNeckLength
        Call AddLineBP(dpP0, dpP1)

        'Write pattern name
        dpP0.X = 4
        dpP0.Y = HoodHeight / 2
        gsPieceName = "Hood"
        Call DrawText(dpP0, 116)

        'Add seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(116, colUCollar, True)
        End If

        'Align and separate the pieces.
        dpP0.X = -(gdBodyWidth * 2.5)
        dpP0.Y = 6

        Call SeparatePieces(116, dpP0)
    End Sub

End Module
