''' <summary>
''' Draws armhole facing and binding pattern pieces through the CAD helpers. It covers a straight
''' bias strip, a front and back facing pair for sheaths, and a combo front and back pair that runs
''' into the neckline facing. Each facing traces the armhole with three-point arcs from the shoulder
''' down to the arm depth, then offsets an inner edge by udtSetting.FacingWidth and cuts the side
''' seam at that same distance. The module fields are shared working storage that every sub
''' reassigns. SheathArmholeFacingFront ends by calling SheathArmholeBackFacing, so one call draws
''' both pieces on layers 119 and 120.
''' </summary>
Module modArmholeFacings

    ''' <summary>
    ''' Working points and measurements shared by all subs; a value left by one call stays until
    ''' another sub assigns it.
    ''' </summary>
    Private BArmDepth As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private UarmMid As Point2d
    Private ArmscyeTop As Point2d
    Private LArmMid As Point2d
    Private FArmDepth As Point2d
    Private FHip As Double
    Private BHip As Double
    Private BChest As Double
    Private BSideWaist As Point2d
    ''' <summary>
    ''' Scratch endpoints reused for edges, grainlines, bend points and label positions.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d

    Private FChest As Double
    Private Depth As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private P0 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private BWaist As Double


    ''' <summary>
    ''' Draws a strip 1 unit wide whose length is the front plus back armhole length, so one strip
    ''' binds the whole armhole; for example, lengths of 9 and 9.5 give a 1 by 18.5 rectangle with
    ''' its corner at the origin.
    ''' </summary>
    Friend Sub BoundArmholeFacing()

        ' BUILD THE BASIC ARMHOLE BINDING STRIP

        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)

        dpP0.X = 0#
        dpP0.Y = 0#
        dpP1.X = 1#
        dpP1.Y = 0#
        ' Bottom edge; the next three lines add the left, top and right edges, which close the
        ' rectangle.
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0#
        dpP0.Y = gdFArmLength + gdBArmLength
        dpP1.X = 0#
        dpP1.Y = 0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0#
        dpP0.Y = gdFArmLength + gdBArmLength
        dpP1.X = 1#
        dpP1.Y = gdFArmLength + gdBArmLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1#
        dpP0.Y = gdFArmLength + gdBArmLength
        dpP1.X = 1#
        dpP1.Y = 0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.75
        dpP0.Y = 2#
        dpP1.X = 0.75
        dpP1.Y = 3.25

        ' Short bias grainline, 1.25 long at x 0.75, drawn at -gd45Angle because binding is cut on
        ' the bias.
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = 0.25
        dpP0.Y = 1#

        gsPieceName = "Armhole Binding"

        DrawText(dpP0, 119)

        If udtSetting.SeamAll > 0 Then

            ' False here, whereas both sheath facings pass True.
            AddSeams(119, colSleeve, False)

        End If

    End Sub

    ''' <summary>
    ''' Builds the front facing. The outer edge follows the armhole from the shoulder to the arm
    ''' depth, and the inner edge lies FacingWidth inside it.
    ''' </summary>
    Friend Sub SheathArmholeFacingFront()

        ' BUILD THE ARMHOLE FACING STRIP

        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

        'THE DIRECTION OF THE SIDESEAM FROM THE FRONT ARMDEPTH TO THE SIDE WAIST RELATIVE TO PURE VERTICAL 
        'SHOULD BE A GOOD APPROXIMATION AND THAT OF THE DIRECTION OF THE SIDESEAM FROM THE ARMDEPTH TO THE WAIST

        'SET THE ARM DEPTH ON THE FRONT
        Depth = (udtMeas.Cb * 0.44)
        FArmDepth.X = -FChest
        FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        ' Measured before FSideWaist is moved, so the global holds the full arm-depth-to-waist
        ' length; moving this below the later Locate would store only FacingWidth.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y
        ' Raising the shoulder by 0.25 tilts the shoulder line only when a shoulder length is set.
        If udtSetting.ShoulderLength > 0.0# Then
            ShoulderPt.Y = gdpFShldPt.Y + 0.25
        End If
        Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

        ' Middle point of the upper arc: 0.125 across and 0.75 below the shoulder.
        UarmMid.X = ShoulderPt.X + 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
        ' Halfway between shoulder and arm depth, shifted by FChestLevel; for example, shoulder Y
        ' 16, arm depth Y 8 and level 0.5 give 12.5.
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel
        LArmMid.X = ArmscyeTop.X
        ' Middle point of the lower arc, 0.25 below the notch.
        LArmMid.Y = ArmscyeTop.Y - 0.25

        ' shpSheath and sleeve shoulder angles Bug Fix 20171221 Revised 20180810
        Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, P0)
        AddLineBP(P0, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

        LinePt(UarmMid, ShoulderPt, 0.25, -gdRAngle, P2)
        Locate(UarmMid, P2, udtSetting.FacingWidth, P2)

        ' P3 is taken 0.25 along the upper arc from ArmscyeTop, then turned square and set
        ' FacingWidth out; it becomes the inner edge point opposite the notch.
        LocatePtArc(ArmscyeTop, UarmMid, ShoulderPt, 0.25, P3)

        LinePt(ArmscyeTop, P3, 0.25, -gdRAngle, P3)
        Locate(ArmscyeTop, P3, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)


        ' Grainline centred across the facing width, from 2 above to 1 below the notch.
        dpP0.X = ArmscyeTop.X + (udtSetting.FacingWidth / 2.0)
        dpP0.Y = ArmscyeTop.Y + 2.0
        dpP1.X = ArmscyeTop.X + (udtSetting.FacingWidth / 2.0)
        dpP1.Y = ArmscyeTop.Y - 1.0


        DrawGrainline(dpP0, dpP1)


        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        LinePt(LArmMid, FArmDepth, 0.25, gdRAngle, P2)
        Locate(LArmMid, P2, udtSetting.FacingWidth, P2)

        ' FSideWaist is overwritten with the side seam cut FacingWidth down from the arm depth, so
        ' every later use means the cut and not the waist.
        Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
        ' Point 0.25 right of the cut, used as the middle of the inner lower curve up to P3.
        P2.X = FSideWaist.X + 0.25
        P2.Y = FSideWaist.Y

        AddArcBP(FSideWaist, P2, P3)

        ' Rectangle marks the front notch; the back uses a circle.
        FilledRectangleMarking(ArmscyeTop)
        AddLineBP(FArmDepth, FSideWaist)

        If udtSetting.SeamAll > 0 Then

            AddSeams(119, colSleeve, True)

        End If

        'LABEL THE PIECE 
        dpP0.X = ShoulderPt.X + 0.5
        dpP0.Y = ShoulderPt.Y - 1.0

        gsPieceName = "Armhole Facing Front"

        DrawText(dpP0, 119)


        SheathArmholeBackFacing()


    End Sub

    ''' <summary>
    ''' Mirrors the front on layer 120: the X offsets of UarmMid and ArmscyeTop change sign, and
    ''' BChestWidth replaces FChestWidth.
    ''' </summary>
    Friend Sub SheathArmholeBackFacing()

        ' BUILD THE ARMHOLE FACING STRIP


        gActiveCAD.SetLayer(-1, 120)
        gActiveCAD.SetColor(-1, colUSleeve)

        'THE DIRECTION OF THE SIDESEAM FROM THE BACK AMRDEPTH TO THE SIDE WAIST RELATIVE TO PURE VERTICAL
        'SHOULD BE A GOOD APPROXIMATION AND THAT OF THE DIRECTION OF THE SIDESEAM FROM THE ARMDEPTH TO THE WAIST
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = (udtMeas.Cb * 0.44)
        ' Measured in from gdBodyWidth; for example, width 20 and BChest 9 give X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop


        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ' Sets the shoulder 0.5 below the neck height; this only changes the direction that the
        ' next Locate uses.
        If udtSetting.ShoulderLength > 0.0# Then
            ShoulderPt.Y = gdpBNeckPt.Y - 0.5
        End If
        ' The back shoulder is given the front shoulder length gdFShLth. NeckPt is then reused as
        ' the inner shoulder point FacingWidth from the shoulder, so the real neck point is no
        ' longer held for the rest of this sub.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)

        AddLineBP(NeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125 ' Bug Fix 20171221
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        LinePt(UarmMid, ShoulderPt, 0.25, gdRAngle, P2)
        Locate(UarmMid, P2, udtSetting.FacingWidth, P2)


        ' Above the notch the back's inner edge is two straight lines, through P2 to a point
        ' FacingWidth left of the notch, rather than a curve.
        AddLineBP(NeckPt, P2)

        dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP1.Y = ArmscyeTop.Y
        AddLineBP(P2, dpP1)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25

        AddArcBP(ArmscyeTop, dpP1, BArmDepth)

        FilledCircleMarking(ArmscyeTop)


        ' As on the front, BSideWaist becomes the side seam cut FacingWidth below the arm depth.
        Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)

        AddLineBP(BArmDepth, BSideWaist)

        'GET THE BEND POINTS
        dpP0.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP0.Y = ArmscyeTop.Y
        dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP1.Y = ArmscyeTop.Y - 0.25
        ' Inner lower curve from the inner notch point, through a point 0.25 below it, to the side
        ' cut.
        AddArcBP(dpP0, dpP1, BSideWaist)

        dpP0.X = ArmscyeTop.X - 1.0
        dpP0.Y = ArmscyeTop.Y + 1.0
        dpP1.X = ArmscyeTop.X - 1.0
        dpP1.Y = ArmscyeTop.Y - 2.0
        DrawGrainline(dpP0, dpP1)


        'If necessary add seam lines.
        If udtSetting.SeamAll > 0 Then

            AddSeams(120, colUSleeve, True)

        End If

        'LABEL THE PIECE 
        dpP0.X = UarmMid.X - (udtSetting.FacingWidth - 0.5)
        dpP0.Y = P2.Y

        gsPieceName = "Armhole Facing Back"

        'DRAW THE PIECE NAME
        DrawText(dpP0, 120)

        'SEPARATE PATTERN PIECES

        dpP0.X = -4.0
        dpP0.Y = 0.0

        ' Layer 120 is handed to SeparatePieces with offset (-4, 0) after the front piece is
        ' already drawn.
        SeparatePieces(120, dpP0)


    End Sub

    ''' <summary>
    ''' Draws on the caller's layer and colour. The inner edge ends FacingWidth below the
    ''' centre-front neck point, level with the neck facing. No seams or label are added here.
    ''' </summary>
    Friend Sub ComboSheathArmholeFacingFront(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        ' BUILD THE ARMHOLE FACING STRIP

        Dim dpNeckPoint As Point2d
        Dim dpFH As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        'GET THE GENERAL NECK POINT

        GetCfNeckPoint(dpNeckPoint)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'SET THE ARM DEPTH ON THE FRONT
        Depth = (udtMeas.Cb * 0.44)

        dpFH.X = dpNeckPoint.X
        dpFH.Y = dpNeckPoint.Y - udtSetting.FacingWidth

        FArmDepth.X = -FChest
        FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        ' Fit 3 keeps the side seam vertical under the arm depth; otherwise hip 10 puts it at X =
        ' -9.25.
        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = FArmDepth.X         ' tight fitting sheaths
        Else
            FSideWaist.X = -(FHip - 0.75)           ' for all other types of fitting
        End If
        FSideWaist.Y = 0.0#

        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y

        ' ShoulderPt and ArmscyeTop go through these helpers before the arcs use them; ArmscyeTop
        ' gets no other assignment in this sub.
        CalcFrontShoulderPt(NeckPt, ShoulderPt)
        CalcFrontArmhole(FArmDepth, ArmscyeTop)

        UarmMid.X = ShoulderPt.X + 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ' Unlike the sheath, the lower arc bends through a point 0.25 right of the arm depth.
        LArmMid.X = FArmDepth.X + 0.25
        LArmMid.Y = FArmDepth.Y

        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        FilledRectangleMarking(ArmscyeTop)

        ' Fits 1 and 3 set the same values as above, because -FChest equals FArmDepth.X; other
        ' fits keep the earlier value.
        Select Case udtStyle.WaistFit

            Case 1 ' eased fit

                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = 0.0#

            Case 3 ' tight fitting sheaths

                FSideWaist.X = -FChest
                FSideWaist.Y = 0.0#

        End Select

        Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
        AddLineBP(FArmDepth, FSideWaist)
        LinePt(LArmMid, FArmDepth, 0.25, gdRAngle, P2)
        Locate(LArmMid, P2, udtSetting.FacingWidth, P2)


        'SHOULDER BEND POINTS

        LocatePtArc(ArmscyeTop, UarmMid, ShoulderPt, 0.25, P3)
        LinePt(ArmscyeTop, P3, 0.25, -gdRAngle, P3)
        Locate(ArmscyeTop, P3, udtSetting.FacingWidth, P3)

        ' Forcing P3 to the neck facing's depth makes the inner armhole edge meet the neck
        ' facing's lower edge.
        P3.Y = dpFH.Y

        'NECKLINE BEND POINTS

        Select Case udtStyle.FNeckline

            ' For this neckline the inner curve ends FacingWidth right of the notch and runs
            ' straight to a point FacingWidth left of the neck point.
            Case 11          'WITCH
                P0.X = ArmscyeTop.X + udtSetting.FacingWidth
                P0.Y = ArmscyeTop.Y - 0.25
                P3.X = ArmscyeTop.X + udtSetting.FacingWidth
                P3.Y = ArmscyeTop.Y
                AddArcBP(FSideWaist, P0, P3)
                dpP0.X = dpNeckPoint.X - udtSetting.FacingWidth
                dpP0.Y = dpNeckPoint.Y
                AddLineBP(P3, dpP0)
            Case Else
                ' The first pair of assignments is replaced, so the curve bends through a point
                ' 0.25 below P3.
                dpP2.X = FSideWaist.X + 0.25
                dpP2.Y = FSideWaist.Y
                dpP2.X = P3.X
                dpP2.Y = P3.Y - 0.25
                AddArcBP(FSideWaist, dpP2, P3)
                Select Case udtStyle.UClosure

                    ' Closures 1 and 2 start the lower edge FacingWidth left of the neck point;
                    ' other closures start at the neck point's X.
                    Case 1, 2
                        dpFH.X = dpNeckPoint.X - udtSetting.FacingWidth
                        dpP0.X = P3.X
                        dpP0.Y = dpFH.Y
                        AddLineBP(P3, dpP0)
                        AddLineBP(dpFH, dpP0)
                    Case Else
                        dpP0.X = P3.X
                        dpP0.Y = dpFH.Y
                        AddLineBP(P3, dpP0)
                        AddLineBP(dpFH, dpP0)

                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Arm depth comes from the global gdpBArmDepth, not from Depth. The shoulder and notch are
    ''' built as in the sheath back, and no seams or label are added.
    ''' </summary>
    Friend Sub ComboSheathArmholeFacingBack(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        Dim dpNeckPoint As Point2d
        Dim dpAF As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        'GET THE GENERAL NECK POINT

        GetCbNeckPoint(dpNeckPoint)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = (udtMeas.Cb * 0.44)

        BArmDepth.X = gdpBArmDepth.X
        BArmDepth.Y = gdpBArmDepth.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ' The shoulder is placed gdFShLth along the global back neck-to-shoulder line, which
        ' replaces the copy made just above.
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        dpAF.X = dpNeckPoint.X
        dpAF.Y = dpNeckPoint.Y - udtSetting.FacingWidth

        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        LinePt(UarmMid, ShoulderPt, 0.25, gdRAngle, P2)
        Locate(UarmMid, P2, udtSetting.FacingWidth, P2)

        ' Drops P2 to the neck facing's depth so the inner edge meets the back neck facing.
        P2.Y = dpAF.Y

        dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP1.Y = ArmscyeTop.Y
        AddLineBP(P2, dpP1)
        FilledCircleMarking(ArmscyeTop)

        ' Fit 3 keeps the seam vertical; otherwise width 20 and hip 9 give X = -(20 - 8.25) =
        ' -11.75.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X 'tight fitting sheaths
            BSideWaist.Y = 0.0#
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75)) 'all other styles
            BSideWaist.Y = 0.0#
        End If

        Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP0.Y = ArmscyeTop.Y
        dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(dpP0, dpP1, BSideWaist)

        'NECKLINE BEND POINTS

        Select Case udtStyle.BClosure

            Case 3, 4         'CENTRE BACK OPENING
                dpAF.X = dpNeckPoint.X
                AddLineBP(dpAF, P2)

            Case Else
                AddLineBP(dpAF, P2)

        End Select

    End Sub

End Module
