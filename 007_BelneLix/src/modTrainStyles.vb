Option Strict Off
Option Explicit On
''' <summary>
''' Module-level fields are shared scratch state for every routine here. P0 to P8, dpP0 to dpP2 and
''' LegLength are overwritten by each call, so a value set in one routine must not be relied on in
''' another.
''' </summary>
Module modTrainStyles
    Dim BWaist As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim TrainFinLength As Double
    Dim SideHem As Point2d
    Dim CbHem As Point2d
    Dim CbWaist As Point2d
    Dim BSideWaist As Point2d
    Dim dAngle As Double
    Dim LegLength As Double
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d
    Dim P5 As Point2d
    Dim P6 As Point2d
    Dim P7 As Point2d
    Dim P8 As Point2d
    Dim lReturnVal As Long

    Dim bReturnVal As Boolean

    Friend Sub DrawTrain()
        'Purpose:   Main routine that draws the back and front train pieces.
        'Inputs:    BWaist (double) - 1/4 the back waist circumference plus ease
        '           SideHem (point) - side hemline
        '           Trainlength (double) - trainlength
        '           udtStyle.Bodice (Integer) - bodice type
        'Returns:   Nothing

        'Select setup layer

        gActiveCAD.SetLayer(-1, 146)

        'Select setup color

        gActiveCAD.SetColor(-1, colBTrain)

        'Store 1/4 waist measurement
        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4

        'If width not altered then go on, else adjust
        If udtSetting.SSMove = 0 Then
        ElseIf udtSetting.SSMove > 0 Then 'the width has been narrowed
            ' BWaist is a quarter measure, so half of SSMove comes off it. Waist 28 plus ease 1
            ' gives 7.25, and SSMove 1 leaves 6.75.
            BWaist = BWaist - (udtSetting.SSMove / 2)
        ElseIf udtSetting.SSMove < 0 Then 'the width has been wideneded
            ' Abs of a negative SSMove / 2 makes this the same rule as the branch above, BWaist -
            ' SSMove / 2; SSMove -1 adds 0.5.
            BWaist = BWaist + System.Math.Abs(udtSetting.SSMove / 2)
        End If

        ' Y grows upward and the waist sits at 0, so the hem is negative: TrainLength 60 plus
        ' FinLength 10 gives -70.
        TrainFinLength = (udtSetting.TrainLength + udtSetting.FinLength) * -1
        ' TrainWaist values other than 1, 2 or 3 leave BSideWaist as the previous call set it,
        ' because it is a module field, not a local.
        Select Case udtStyle.TrainWaist
            'Draw siedeline as straight line
            Case 1
                BSideWaist.X = BWaist
                BSideWaist.Y = 1
            Case 2 'Pleated back waist
                ' Three pleats' worth of width is added, matching the three pleat groups marked on
                ' the waist arc below.
                BSideWaist.X = BWaist + (3 * udtSetting.PleatWidth)
                BSideWaist.Y = 1
            Case 3 'Gathered waist is 1,2,3 times the waist (variable)
                ' SkirtGathers is a multiplier: a quarter waist of 7.25 with SkirtGathers 2 gives
                ' 14.5.
                BSideWaist.X = BWaist * udtSetting.SkirtGathers
                BSideWaist.Y = 1
        End Select

        'Build train line (centerfold of fabric)
        CbWaist.X = 0 : CbWaist.Y = 0
        ' The hem end of the fold line is raised by SeamAll so the extension drawn below it ends
        ' exactly at TrainFinLength. With TrainFinLength -70 and SeamAll 0.5, CbHem.Y is -69.5 and
        ' the extension runs to -70.
        CbHem.X = 0 : CbHem.Y = TrainFinLength + udtSetting.SeamAll

        SideHem.X = BSideWaist.X
        SideHem.Y = TrainFinLength

        'Rotate Sidehem to a 15 degree angle from the centerfold
        dAngle = DEG2RAD(15)
        ' LegLength keeps the side seam its straight-down length while LinePt swings it 15 degrees
        ' about BSideWaist.
        LegLength = LINELENGTH(BSideWaist, SideHem)
        LinePt(BSideWaist, SideHem, LegLength, dAngle, SideHem)


        '1. Make trainline
        DrawCB(CbWaist, CbHem)

        '2. Make xdata on the trainline
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetMirrorLineXData(glEHandle0)
        End If

        ' The fold line is extended by SeamAll past both the waist and the hem so it reaches the
        ' seam allowance edge. This is skipped when SeamAll is 0 or less.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = CbWaist.X
            dpP0.Y = CbWaist.Y + udtSetting.SeamAll
            DrawCB(dpP0, CbWaist)
            dpP0.X = CbHem.X
            dpP0.Y = CbHem.Y - udtSetting.SeamAll
            DrawCB(dpP0, CbHem)
        End If

        'Drawing back waist
        dpP1.X = CbWaist.X + 0.25
        dpP1.Y = CbWaist.Y
        AddArcBP(CbWaist, dpP1, BSideWaist)
        Select Case udtStyle.TrainWaist
            Case 2 'if waist is pleated then show pivot points
                LegLength = LENGTHOFARC(CbWaist, dpP1, BSideWaist)

                ' Three pleats are placed along the waist arc, measured from the centre back. Each
                ' spans PleatWidth, with 1 between pleats. With PleatWidth 1.5 the filled marks
                ' fall at 3, 4.5, 5.5, 7, 8 and 9.5, and the open marks at 3.75, 6.25 and 8.75.
                ' The last mark needs a waist arc at least 5 + 3 * PleatWidth long.
                LocatePtArc(CbWaist, dpP1, BSideWaist, 3, P0)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 3 + (udtSetting.PleatWidth / 2), P1)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 3 + (udtSetting.PleatWidth), P2)

                LocatePtArc(CbWaist, dpP1, BSideWaist, 4 + (udtSetting.PleatWidth), P3)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 4 + (udtSetting.PleatWidth) + (udtSetting.PleatWidth / 2), P4)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 4 + (udtSetting.PleatWidth) + (udtSetting.PleatWidth), P5)

                LocatePtArc(CbWaist, dpP1, BSideWaist, 5 + (udtSetting.PleatWidth) + (udtSetting.PleatWidth), P6)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 5 + (udtSetting.PleatWidth) + (udtSetting.PleatWidth) + (udtSetting.PleatWidth / 2), P7)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 5 + (udtSetting.PleatWidth) + (udtSetting.PleatWidth) + (udtSetting.PleatWidth), P8)

                FilledCircleMarking(P0)
                FilledCircleMarking(P2)
                CircleMarking(P1)
                FilledCircleMarking(P3)
                FilledCircleMarking(P5)
                CircleMarking(P4)
                FilledCircleMarking(P6)
                FilledCircleMarking(P8)
                CircleMarking(P7)
        End Select

        'Drawing side hem
        Select Case udtStyle.TrainHemline
            ' Other TrainHemline values draw no hem, though the side line is still drawn.
            Case 1 'rounded side hemline
                dpP1.X = CbHem.X + 0.25
                dpP1.Y = CbHem.Y
                AddArcBP(CbHem, dpP1, SideHem)
            Case 2 'angled hemline to the back waist
                ' Moves the side hem end 8 along the side line toward the waist. The side line
                ' drawn below then ends at this shortened point, so the hem slants up toward the
                ' side.
                Locate(SideHem, BSideWaist, 8, SideHem)
                dpP1.X = CbHem.X + 0.25
                dpP1.Y = CbHem.Y
                AddArcBP(CbHem, dpP1, SideHem)
            ' Same shortening as case 2, but the helper point sits beside the side end instead of
            ' the centre back end, so the curve is shaped at the side.
            Case 3 'angled hemline to the front waist
                Locate(SideHem, BSideWaist, 8, SideHem)
                dpP1.X = SideHem.X - 0.25
                dpP1.Y = SideHem.Y
                AddArcBP(CbHem, dpP1, SideHem)
        End Select

        'Side hemline
        AddLineBP(BSideWaist, SideHem)

        'Draw piece name
        dpP0.X = CbWaist.X + 2
        dpP0.Y = -5
        ' gsPieceName is set right before DrawText, which takes no text argument.
        gsPieceName = "Train" : DrawText(dpP0, 146)

        'Draw seam allowance
        If udtSetting.SeamAll > 0 Then
            ' Seams are added only after the whole outline is on layer 146; a SeamAll of 0 or less
            ' draws no seam.
            AddSeams(146, colBTrain, True)
        End If

        '3. Separate pieces
        dpP0.X = 15
        ' Offset handed to SeparatePieces; its Y follows half the FinLength, unlike the godets,
        ' which use 0.
        dpP0.Y = udtSetting.FinLength / 2
        SeparatePieces(146, dpP0)

    End Sub

    ''' <summary>
    ''' Front hem for a cut-on train on non-flared skirts: the side runs straight down half the
    ''' train length, then a hem arc joins it to the centre front.
    ''' </summary>
    Friend Sub CutOnTrainStraightFront(ByVal CfHem As Point2d, ByVal FSideHem As Point2d)
        'Purpose:   Draws the CF CutOnTrain with a straight slightly curved line.
        '           This style is used for all skirts except flared
        'Inputs:    CfHem (Point2d) - center hemline
        '           FSideHem (Point2d) - side hemline
        '           Trainlength (double) - trainlength

        Dim pointMid As New Point2d
        Dim formula As New Point2d

        'Locate the middle ponit of the cf hem and the side hem
        'adds a two inch round to the hemline
        pointMid.X = FSideHem.X
        ' FSideHem.Y -40 and TrainLength 20 give pointMid.Y -50.
        pointMid.Y = FSideHem.Y - (udtSetting.TrainLength / 2)
        LocateMid(CfHem, pointMid, formula)
        ' Raising the arc's middle point 2 above the chord midpoint bows the hem toward the waist;
        ' the back versions lower it by 2 instead.
        formula.Y = formula.Y + 2
        AddArcBP(pointMid, formula, CfHem)

        'Draws the side to the midpoint
        AddLineBP(FSideHem, pointMid)

    End Sub
    ''' <summary>
    ''' Back hem for a cut-on train plus the flare line. The Select only fixes BSideHip, which sets
    ''' how high the flare pivot sits.
    ''' </summary>
    Friend Sub CutOnTrainStraightBack(ByVal CbHem As Point2d, ByVal BSideHem As Point2d)
        'Purpose:   Draws the back CutOnTrain with a curved line with extra flare
        '           This style is used for all skirts except gathered or flared
        'Inputs:    CbHem (Point2d) - center hemline
        '           BSideHem (Point2d) - side hemline
        '           Trainlength (double) - trainlength

        Dim BWaistPivot As New Point2d
        Dim BSideHip As New Point2d
        Dim pointMid As New Point2d
        Dim MidCbWaist As New Point2d
        Dim Formula As New Point2d
        BSideHip.X = -gdBodyWidth
        Select Case giGarmentType
            Case 3
                ' Only "Yoked" gets its own branch here; any other text, including "Gathered",
                ' goes to Case Else.
                Select Case udtStyleText.LStyle
                Case "Yoked"
                    Select Case udtStyle.ULength
                        Case 3
                            BSideHip.Y = -udtSetting.FYokeDepth
                        Case 1, 2
                            Select Case udtStyle.BWaistStyle
                                Case 1
                                    BSideHip.Y = udtSetting.FinLength - udtSetting.FYokeDepth
                                Case 2, 4
                                    BSideHip.Y = udtSetting.FinLength - udtSetting.FYokeDepth - udtSetting.CbWaistDepth
                                Case 3, 5
                                    BSideHip.Y = udtSetting.FinLength - udtSetting.FYokeDepth + udtSetting.CbWaistDepth
                            End Select
                    End Select
                    Case Else
                        Select Case udtStyle.ULength
                            Case 3
                                If udtStyleText.LStyle = "Gathered" Then
                                    BSideHip.X = -gdBodyWidth
                                    BSideHip.Y = udtSetting.RaiseWaist
                                Else
                                    BSideHip.X = -gdBodyWidth
                                    BSideHip.Y = udtSetting.FinLength
                                End If
                            Case 4
                                BSideHip.X = -gdBodyWidth
                                Select Case udtStyle.BWaistStyle
                                    Case 1
                                        BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                    Case 2
                                        BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) - udtSetting.CbWaistDepth
                                    Case 3
                                        BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) + udtSetting.CbWaistDepth
                                End Select
                            Case 2, 1
                                BSideHip.X = -gdBodyWidth
                                BSideHip.Y = udtSetting.FinLength
                        End Select
                End Select

            Case 2, 4, 7
                BSideHip.X = -gdBodyWidth
                BSideHip.Y = 0

            Case 8
                Select Case udtStyleText.LStyle
                    Case "Gathered"
                        Dim BGather As Double
                        ' Same quarter-waist formula as DrawTrain, scaled by SkirtGathers: waist
                        ' 28, ease 1 and SkirtGathers 2 give 14.5 to the left of centre.
                        BGather = udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
                        BSideHip.X = -BGather  'x value varies depending on udtSetting.Skirt Gathers
                        BSideHip.Y = udtSetting.FinLength - udtSetting.CbDrop  'y value is just a drop from the finishing line udtSetting.CBDrop
                    Case "Yoked"
                        BSideHip.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case 1
                                BSideHip.Y = udtSetting.FinLength - udtSetting.FYokeDepth
                            Case 2, 4
                                BSideHip.Y = udtSetting.FinLength - udtSetting.FYokeDepth - udtSetting.CbWaistDepth
                            Case 3, 5
                                BSideHip.Y = udtSetting.FinLength - udtSetting.FYokeDepth + udtSetting.CbWaistDepth
                        End Select
                    Case Else
                        BSideHip.X = -gdBodyWidth
                        BSideHip.Y = udtSetting.FinLength - udtSetting.CbDrop
                End Select
        End Select

        'locate the midpoint of the train length
        pointMid.X = BSideHem.X
        pointMid.Y = BSideHem.Y - (udtSetting.TrainLength / 2)
        AddLineBP(BSideHem, pointMid)

        MidCbWaist.X = CbHem.X
        ' The centre back end sits a whole train length below CbHem while the side end drops only
        ' half, so the train is longest at the centre back. CbHem.Y -40 and TrainLength 20 put
        ' MidCbWaist at -60.
        MidCbWaist.Y = CbHem.Y - udtSetting.TrainLength

        LocateMid(pointMid, MidCbWaist, Formula)
        Formula.Y = Formula.Y - 2
        AddArcBP(pointMid, Formula, MidCbWaist)

        'Flare pivot point
        BWaistPivot.X = -gdBodyWidth
        ' The pivot is FlareDepth below the hip level chosen above; the flare line starts there.
        BWaistPivot.Y = BSideHip.Y - udtSetting.FlareDepth

        LegLength = LINELENGTH(BWaistPivot, CbHem)
        ' P0 is CbHem swung 45 degrees about the pivot; only its direction is used. The flare line
        ' is then run LegLength + TrainLength along it so it reaches the train hem. With LegLength
        ' 30 and TrainLength 20 it is 50 long.
        LinePt(BWaistPivot, CbHem, LegLength, DEG2RAD(-45), P0)

        Locate(BWaistPivot, P0, LegLength + udtSetting.TrainLength, P1)
        AddLineBP(BWaistPivot, P1)
        'add 4 inches to flare hemline before attaching with arc
        Locate(P1, BWaistPivot, 4, P0)
        LinePt(P1, P0, 4, -gdRAngle, P0)
        AddArcBP(MidCbWaist, P0, P1)
    End Sub

    ''' <summary>
    ''' Princess fronts draw on two layers: side-piece entities first, then the layer is switched
    ''' for the centre piece. Garment or component values not listed keep whatever layer and colour
    ''' were current.
    ''' </summary>
    Friend Sub CutOnTrainPrincessFront(ByVal CfHem As Point2d, ByVal FCenterHem As Point2d, ByVal FSideHem As Point2d)
        'Purpose:   Draws the CutOnTrain for princess pieces
        'Inputs:    CfHem (Point2d) - center hemline
        '           FCenterHem (Point2d) - waistline
        '           FSideHem (Point2d) - side hemline
        '           Trainlength (double) - trainlength
        'Returns:   Nothing

        Select Case giGarmentType
            Case 2
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 102)
                        gActiveCAD.SetColor(-1, colUSFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 109)
                        gActiveCAD.SetColor(-1, colLSFront)
                End Select
        End Select

        Dim midpointtemp As New Point2d
        Dim midpoint As New Point2d
        Dim MidCfWaist As New Point2d
        Dim Formula As New Point2d

        'Locate the middle ponit of the cf hem and the side hem
        'adds a two inch round to the hemline
        midpointtemp.X = FSideHem.X
        midpointtemp.Y = FSideHem.Y - (udtSetting.TrainLength / 2)
        LocateMid(CfHem, midpointtemp, Formula)
        Formula.Y = Formula.Y + 2

        'if the train is on the princess piece then the hemline extends
        'from the edge of the side
        'locate a point 50 inches from the end of the train
        dpP0.X = FCenterHem.X
        dpP0.Y = FCenterHem.Y + 50
        dpP1.X = FCenterHem.X
        dpP1.Y = FCenterHem.Y - 50
        'find the intersection of the hem an the selected point in line 632
        FindArcInt(dpP0, dpP1, midpointtemp, Formula, CfHem, MidCfWaist, midpoint, lReturnVal)
        AddLineBP(FSideHem, midpointtemp)

        'Draws the side to the midpoint
        AddLineBP(MidCfWaist, midpointtemp)
        ' This seam is drawn again after the layer switch below so that both the side and centre
        ' pieces carry it.
        AddLineBP(FCenterHem, MidCfWaist)

        Select Case giGarmentType
            Case 2
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 100)
                        gActiveCAD.SetColor(-1, colUFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                End Select
        End Select

        'Little round on the hemline
        AddLineBP(FCenterHem, MidCfWaist)

        dpP0.X = CfHem.X - 0.25
        dpP0.Y = CfHem.Y
        ' Helper 0.25 left of CfHem rounds the hem where it meets the centre front.
        AddArcBP(CfHem, dpP0, MidCfWaist)
    End Sub

    Friend Sub CutOnTrainPrincessBack(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, ByVal BSideHem As Point2d)
        'Purpose:   Draws the CutOnTrain for princess pieces
        'Inputs:    CbHem (Point2d) - center hemline
        '           BCenterHem (Point2d) - waistline
        '           BSideHem (Point2d) - side hemline
        '           Trainlength (double) - trainlength
        'Returns:   Nothing

        Dim BWaistPivot As New Point2d
        Dim BSideHip As New Point2d
        Dim midpoint As New Point2d
        Dim MidCbWaist As New Point2d
        Dim Formula As New Point2d
        Dim F2 As New Point2d
        Dim F3 As New Point2d
        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength
                    Case 3
                        BSideHip.X = -gdBodyWidth
                        BSideHip.Y = gdpMidFSideWaist.Y - 0.75
                    Case 4
                        BSideHip.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case 1
                                BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case 3
                                BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) - udtSetting.CbWaistDepth
                            Case 2
                                BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) + udtSetting.CbWaistDepth
                        End Select
                    Case 1, 2
                        BSideHip.X = -gdBodyWidth
                        BSideHip.Y = udtSetting.FinLength
                End Select
            Case 2
                BSideHip.X = -gdBodyWidth
                ' BClosure 1 lowers the hip to -HipDepth; for garment type 2 a line is later drawn
                ' from the waist level down to it.
                If udtStyle.BClosure = 1 Then
                    BSideHip.Y = -udtSetting.HipDepth
                Else
                    BSideHip.Y = 0
                End If
            Case 8
                Select Case udtStyleText.LStyle
                    Case "Yoked"
                        BSideHip.X = -gdBodyWidth   'under normal circumstances
                        Select Case udtStyle.BWaistStyle
                            Case 1
                                BSideHip.Y = udtSetting.FinLength - udtSetting.FYokeDepth
                            Case 3
                                BSideHip.Y = udtSetting.FinLength - udtSetting.FYokeDepth - udtSetting.CbWaistDepth
                            Case 2
                                BSideHip.Y = udtSetting.FinLength - udtSetting.FYokeDepth + udtSetting.CbWaistDepth
                        End Select
                    Case Else
                        BSideHip.X = -gdBodyWidth
                        BSideHip.Y = udtSetting.FinLength - udtSetting.CbDrop
                End Select
        End Select

        Select Case giGarmentType
            Case 2
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 105)
                        gActiveCAD.SetColor(-1, colUSBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 113)
                        gActiveCAD.SetColor(-1, colLSBack)
                End Select
        End Select

        'Locate the middle ponit of the cf hem and the side hem
        'adds a two inch round to the hemline

        midpoint.X = BSideHem.X
        midpoint.Y = BSideHem.Y - (udtSetting.TrainLength / 2)
        AddLineBP(BSideHem, midpoint)

        MidCbWaist.X = CbHem.X
        MidCbWaist.Y = CbHem.Y - udtSetting.TrainLength

        LocateMid(midpoint, MidCbWaist, Formula)
        Formula.Y = Formula.Y - 2

        ' Downward line from BCenterHem; its crossing with the hem arc, F2, splits the hem between
        ' the side and centre back pieces.
        dpP1.X = BCenterHem.X
        dpP1.Y = BCenterHem.Y - 50
        'find the intersection of the hem an the selected point in line 632
        FindArcInt(BCenterHem, dpP1, midpoint, Formula, MidCbWaist, F2, F3, lReturnVal)

        'calculate the points on the princess piece to create the pivot points on the train
        LocatePtArc(midpoint, Formula, MidCbWaist, 0.25, P2)
        LocatePtArc(MidCbWaist, Formula, midpoint, 0.25, P3)

        AddArcBP(midpoint, P2, F2)
        AddLineBP(F2, BCenterHem)

        'Flare pivot point
        BWaistPivot.X = -gdBodyWidth
        BWaistPivot.Y = BSideHip.Y - udtSetting.FlareDepth

        LegLength = LINELENGTH(BWaistPivot, CbHem)
        LinePt(BWaistPivot, CbHem, LegLength, DEG2RAD(-45), P0)

        Locate(BWaistPivot, P0, LegLength + udtSetting.TrainLength, P1)

        Select Case giGarmentType
            Case 2
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 104)
                        gActiveCAD.SetColor(-1, colUBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                End Select
        End Select

        ' Repeat of the F2 seam on the centre piece layer; the first copy was drawn on the side
        ' piece layer.
        AddLineBP(F2, BCenterHem)
        ' Arc through P3 keeps the centre piece's hem on the full hem circle up to F2.
        AddArcBP(MidCbWaist, P3, F2)

        AddLineBP(BSideHip, BWaistPivot)
        'If a straight line draw across to centerfold on yoked style
        If udtStyle.BClosure = 1 And giGarmentType = 2 Then
            dpP0.X = BSideHip.X
            dpP0.Y = 0
            AddLineBP(dpP0, BSideHip)
        End If
        AddLineBP(BWaistPivot, P1)

        'Draw small for smooth connection beg=3" end=9"
        Locate(P1, BWaistPivot, 4, P0)
        LinePt(P1, P0, 4, -gdRAngle, P0)
        AddArcBP(MidCbWaist, P0, P1)

    End Sub


    ''' <summary>
    ''' Same layout as CutOnTrainPrincessFront, but always on layers 133 then 131, with no
    ''' garment-type switch.
    ''' </summary>
    Friend Sub CutOnTrainEmpireYokedPrincessFront(ByVal CfHem As Point2d, ByVal FCenterHem As Point2d, ByVal FSideHem As Point2d)
        'Purpose:   Draws the CutOnTrain for princess pieces
        'Inputs:    CfHem (Point2d) - center hemline
        '           FCenterHem (Point2d) - waistline
        '           FSideHem (Point2d) - side hemline
        '           Trainlength (double) - trainlength
        'Returns:   Nothing

        gActiveCAD.SetLayer(-1, 133)
        gActiveCAD.SetColor(-1, colYSFront)

        Dim midpointtemp As New Point2d
        Dim midpoint As New Point2d
        Dim MidCfWaist As New Point2d
        Dim Formula As New Point2d

        'Locate the middle ponit of the cf hem and the side hem
        'adds a two inch round to the hemline
        midpointtemp.X = FSideHem.X
        midpointtemp.Y = FSideHem.Y - (udtSetting.TrainLength / 2)
        LocateMid(CfHem, midpointtemp, Formula)
        Formula.Y = Formula.Y + 2

        'if the train is on the princess piece then the hemline extends
        'from the edge of the side
        'locate a point 50 inches from the end of the train
        dpP0.X = FCenterHem.X
        dpP0.Y = FCenterHem.Y + 50
        dpP1.X = FCenterHem.X
        dpP1.Y = FCenterHem.Y - 50
        'find the intersection of the hem an the selected point in line 632
        FindArcInt(dpP0, dpP1, midpointtemp, Formula, CfHem, MidCfWaist, midpoint, lReturnVal)
        AddLineBP(FSideHem, midpointtemp)

        'Little round on the hemline
        dpP0.X = MidCfWaist.X - 0.25
        dpP0.Y = MidCfWaist.Y
        AddArcBP(MidCfWaist, dpP0, midpointtemp)
        ' Drawn on both layers, like the shared seam in the princess front.
        AddLineBP(FCenterHem, MidCfWaist)

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        'Little round on the hemline
        AddLineBP(FCenterHem, MidCfWaist)

        dpP0.X = CfHem.X - 0.25
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, MidCfWaist)
    End Sub

    Friend Sub CutOnTrainEmpireYokedPrincessBack(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, ByVal BSideHem As Point2d)
        'Purpose:   Draws the CutOnTrain for princess pieces
        'Inputs:    CbHem (Point2d) - center hemline
        '           BCenterHem (Point2d) - waistline
        '           BSideHem (Point2d) - side hemline
        '           Trainlength (double) - trainlength
        'Returns:   Nothing

        Dim BSideHip As New Point2d
        BSideHip.X = -gdBodyWidth
        ' The flare pivot hangs from the yoke depth, whatever the garment type.
        BSideHip.Y = -udtSetting.FYokeDepth

        gActiveCAD.SetLayer(-1, 134)
        gActiveCAD.SetColor(-1, colYSBack)

        Dim midpointtemp As New Point2d
        Dim midpoint As New Point2d
        Dim midpoint2 As New Point2d
        Dim MidCbWaist As New Point2d
        Dim Formula As New Point2d
        Dim BWaistPivot As New Point2d


        'Locate the middle ponit of the cf hem and the side hem
        'adds a two inch round to the hemline
        midpointtemp.X = BSideHem.X
        midpointtemp.Y = BSideHem.Y - (udtSetting.TrainLength / 2)
        AddLineBP(BSideHem, midpointtemp)

        MidCbWaist.X = CbHem.X
        MidCbWaist.Y = CbHem.Y - udtSetting.TrainLength

        LocateMid(midpointtemp, MidCbWaist, Formula)
        Formula.Y = Formula.Y - 2

        dpP1.X = BCenterHem.X
        dpP1.Y = BCenterHem.Y - 50
        'find the intersection of the hem an the selected point in line 632

        FindArcInt(BCenterHem, dpP1, midpointtemp, Formula, MidCbWaist, midpoint, midpoint2, lReturnVal)

        LocatePtArc(midpointtemp, Formula, MidCbWaist, 0.25, P2)
        LocatePtArc(MidCbWaist, Formula, midpointtemp, 0.25, P3)

        ' P2 and P3 lie on the full hem circle, so each part arc up to the split point follows the
        ' same curve.
        AddArcBP(midpointtemp, P2, midpoint)
        AddLineBP(midpoint, BCenterHem)

        'Flare pivot point
        BWaistPivot.X = -gdBodyWidth
        BWaistPivot.Y = BSideHip.Y - udtSetting.FlareDepth

        LegLength = LINELENGTH(BWaistPivot, CbHem)
        LinePt(BWaistPivot, CbHem, LegLength, DEG2RAD(-45), P0)

        Locate(BWaistPivot, P0, LegLength + udtSetting.TrainLength, P1)


        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        AddLineBP(midpoint, BCenterHem)
        AddArcBP(MidCbWaist, P3, midpoint)
        AddLineBP(BSideHip, BWaistPivot)
        AddLineBP(BWaistPivot, P1)
        'Draw small for smooth connection beg=3" end=9"
        Locate(P1, BWaistPivot, 4, P0)
        LinePt(P1, P0, 4, -gdRAngle, P0)
        AddArcBP(MidCbWaist, P0, P1)

    End Sub

    ''' <summary>
    ''' Flared front: the side extends along the flared side line, not straight down.
    ''' </summary>
    Friend Sub CutOnTrainFlaredFront(ByVal CfHem As Point2d, ByVal FSideHip As Point2d, ByVal FSideHem As Point2d)
        'Purpose:   Draws the CF CutOnTrain with a straight line but extra flare
        '               for the flared styles
        'Inputs:    CfHem (Point2d) - center hemline
        '           FSideHem (Point2d) - side hemline
        '           Trainlength (double) - trainlength

        Dim pointMid As New Point2d
        Dim formula As New Point2d

        'Locate the middle ponit of the cf hem and the side hem
        'adds a two inch round to the hemline
        Locate(FSideHem, FSideHip, -(udtSetting.TrainLength / 2), pointMid)
        LocateMid(CfHem, pointMid, formula)
        formula.Y = formula.Y + 2
        AddArcBP(pointMid, formula, CfHem)

        'Draws the side to the midpoint
        AddLineBP(FSideHem, pointMid)

    End Sub
    ''' <summary>
    ''' Flared back: BSideHip sets the side extension's direction, while BHip, computed here, sets
    ''' the flare pivot height.
    ''' </summary>
    Friend Sub CutOnTrainFlaredBack(ByVal CbHem As Point2d, ByVal BSideHip As Point2d, ByVal BSideHem As Point2d)
        'Purpose:   Draws the back CutOnTrain for the flared styles
        'Inputs:    CbHem (Point2d) - center hemline
        '           BSideHem (Point2d) - side hemline
        '           Trainlength (double) - trainlength

        Dim pointMid As New Point2d
        Dim MidCbWaist As New Point2d
        Dim Formula As New Point2d
        Dim BHip As New Point2d
        Dim BWaistPivot As New Point2d
        BHip.X = -gdBodyWidth
        'Draws the CutOnTrain line leaving 3 inches for the flare
        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength
                    Case 3
                        ' This routine tests the numeric udtStyle.LStyle, where 6 is the yoked
                        ' case, not the style text used in the other back routines.
                        Select Case udtStyle.LStyle
                            Case 6 'yoked hip
                                BHip.Y = -udtSetting.FYokeDepth
                            Case Else
                                BHip.X = -gdBodyWidth
                                BHip.Y = gdpMidFSideWaist.Y - 0.75
                        End Select
                    Case 4
                        BHip.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case 1
                                BHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case 2
                                BHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) - udtSetting.CbWaistDepth
                            Case 3
                                BHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) + udtSetting.CbWaistDepth
                        End Select
                    Case 1, 2
                        BHip.X = -gdBodyWidth
                        BHip.Y = udtSetting.FinLength - 0.25
                End Select
            Case 2
                BHip.X = -gdBodyWidth
                BHip.Y = 0
            Case 8
                Select Case udtStyle.LStyle
                    Case 6 'yoked fullskirt
                        BHip.X = -gdBodyWidth   'under normal circumstances
                        BHip.Y = udtSetting.FinLength - udtSetting.FYokeDepth
                    Case Else
                        BHip.X = -gdBodyWidth
                        BHip.Y = udtSetting.FinLength - udtSetting.CbDrop
                End Select
        End Select


        'locate the midpoint of the train length
        Locate(BSideHem, BSideHip, -(udtSetting.TrainLength / 2), pointMid)
        AddLineBP(BSideHem, pointMid)

        MidCbWaist.X = CbHem.X
        MidCbWaist.Y = CbHem.Y - udtSetting.TrainLength

        'now connect the two hems with an arc
        LocateMid(pointMid, MidCbWaist, Formula)
        Formula.Y = Formula.Y - 2
        AddArcBP(pointMid, Formula, MidCbWaist)

        'Flare pivot point
        BWaistPivot.X = -gdBodyWidth
        BWaistPivot.Y = BHip.Y - udtSetting.FlareDepth

        LegLength = LINELENGTH(BWaistPivot, CbHem)
        LinePt(BWaistPivot, CbHem, LegLength, DEG2RAD(-45), P0)

        Locate(BWaistPivot, P0, LegLength + udtSetting.TrainLength, P1)
        AddLineBP(BHip, BWaistPivot)
        AddLineBP(BWaistPivot, P1)
        'add 4 inches to flare hemline before attaching with arc
        Locate(P1, BWaistPivot, 4, P0)
        LinePt(P1, P0, 4, -gdRAngle, P0)
        AddArcBP(MidCbWaist, P0, P1)
    End Sub

    ''' <summary>
    ''' The side-front panel extends TrainLength / 4 and the side seam TrainLength / 2; the centre
    ''' front panel also gets TrainLength / 4.
    ''' </summary>
    Friend Sub CutOnTrainFlaredPrincessFront(ByVal CfHem As Point2d, ByVal FCenterHem As Point2d, ByVal SideFrontHem As Point2d, ByVal CenterPivot As Point2d, ByVal FSidePivot As Point2d, ByVal FSideHem As Point2d)
        'Purpose:   Draws the CutOnTrain for princess pieces
        'Inputs:    CfHem (Point2d) - center hemline
        '           FCenterHem (Point2d) - waistline
        '           FSideHem (Point2d) - side hemline
        '           Trainlength (double) - trainlength
        'Returns:   Nothing

        Select Case giGarmentType
            Case 2
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 102)
                        gActiveCAD.SetColor(-1, colUSFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 109)
                        gActiveCAD.SetColor(-1, colLSFront)
                End Select
        End Select


        Dim midpoint As New Point2d
        Dim midpoint2 As New Point2d
        Dim MidCfWaist As New Point2d

        'Locate the middle point of the cf hem and the side hem
        'adds a two inch round to the hemline
        Locate(SideFrontHem, CenterPivot, -(udtSetting.TrainLength / 4), MidCfWaist)
        AddLineBP(SideFrontHem, MidCfWaist)
        Locate(FSideHem, FSidePivot, -(udtSetting.TrainLength / 2), midpoint)
        AddLineBP(FSideHem, midpoint)
        'add a circle in hem
        dpP0.X = MidCfWaist.X - 0.25
        dpP0.Y = MidCfWaist.Y - 0.01
        AddArcBP(MidCfWaist, dpP0, midpoint)

        Select Case giGarmentType
            Case 2
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 100)
                        gActiveCAD.SetColor(-1, colUFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                End Select
        End Select

        Locate(FCenterHem, CenterPivot, -(udtSetting.TrainLength / 4), midpoint2)
        AddLineBP(FCenterHem, midpoint2)

        'Little round on the hemline
        dpP0.X = CfHem.X - 0.25
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, midpoint2)
    End Sub

    ''' <summary>
    ''' Back panels extend a full TrainLength and the side seam TrainLength / 2, so the back train
    ''' is longest at the centre back.
    ''' </summary>
    Friend Sub CutOnTrainFlaredPrincessBack(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, ByVal SideBackHem As Point2d, ByVal CenterPivot As Point2d, ByVal BSidePivot As Point2d, ByVal BSideHem As Point2d)
        'Purpose:   Draws the CutOnTrain for princess pieces
        'Inputs:    CbHem (Point2d) - center hemline
        '           BCenterHem (Point2d) - waistline
        '           BSideHem (Point2d) - side hemline
        '           Trainlength (double) - trainlength
        'Returns:   Nothing

        Dim BSideHip As New Point2d
        Dim BWaistPivot As New Point2d
        Dim midpoint As New Point2d
        Dim midpoint2 As New Point2d
        Dim midpoint3 As New Point2d

        'Locate the middle ponit of the cf hem and the side hem
        'adds a two inch round to the hemline
        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength
                    Case 3
                        BSideHip.X = -gdBodyWidth
                        BSideHip.Y = gdpMidFSideWaist.Y - 0.75
                    Case 4
                        BSideHip.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case 1
                                BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case 2
                                BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) - udtSetting.CbWaistDepth
                            Case 3
                                BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) + udtSetting.CbWaistDepth
                        End Select
                    Case 1, 2
                        BSideHip.X = -gdBodyWidth
                        BSideHip.Y = udtSetting.FinLength - 0.25
                End Select
            Case 2
                BSideHip.X = -gdBodyWidth
                BSideHip.Y = 0
            Case 8
                Select Case udtStyle.LStyle
                    Case 6 'yoked fullskirt
                        BSideHip.X = -gdBodyWidth   'under normal circumstances
                        BSideHip.Y = udtSetting.FinLength - udtSetting.FYokeDepth
                    Case Else
                        BSideHip.X = -gdBodyWidth
                        BSideHip.Y = udtSetting.FinLength - udtSetting.CbDrop
                End Select
        End Select

        Select Case giGarmentType
            Case 2
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 105)
                        gActiveCAD.SetColor(-1, colUSBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 113)
                        gActiveCAD.SetColor(-1, colLSBack)
                End Select
        End Select

        'Locate the middle ponit of the cf hem and the side hem
        'adds a two inch round to the hemline
        Locate(SideBackHem, CenterPivot, -udtSetting.TrainLength, midpoint3)
        AddLineBP(SideBackHem, midpoint3)
        Locate(BSideHem, BSidePivot, -(udtSetting.TrainLength / 2), midpoint)
        AddLineBP(BSideHem, midpoint)
        'add a circle in hem
        P0.X = midpoint3.X + 0.25
        P0.Y = midpoint3.Y + 0.05
        AddArcBP(midpoint3, P0, midpoint)

        'Flare pivot point
        BWaistPivot.X = -gdBodyWidth
        BWaistPivot.Y = BSideHip.Y - udtSetting.FlareDepth

        LegLength = LINELENGTH(BWaistPivot, CbHem)
        LinePt(BWaistPivot, CbHem, LegLength, DEG2RAD(-45), P0)
        Locate(BWaistPivot, P0, LegLength + udtSetting.TrainLength, P1)

        Select Case giGarmentType
            Case 2
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 104)
                        gActiveCAD.SetColor(-1, colUBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                End Select
        End Select

        Locate(BCenterHem, CenterPivot, -udtSetting.TrainLength, midpoint2)
        AddLineBP(BCenterHem, midpoint2)
        AddLineBP(BSideHip, BWaistPivot)
        AddLineBP(BWaistPivot, P1) '3
        'add 4 inches to flare hemline before attaching with arc
        Locate(P1, BWaistPivot, 4, P0)
        LinePt(P1, P0, 4, -gdRAngle, P0)
        ' The hem arc ends at the centre back panel end midpoint2, not at a point below CbHem as
        ' in the non-princess backs.
        AddArcBP(midpoint2, P0, P1)
    End Sub


    Friend Sub CutOnTrainEmpireYokedFlaredPrincessFront(ByVal CfHem As Point2d, ByVal FCenterHem As Point2d, ByVal SideFrontHem As Point2d, ByVal CenterPivot As Point2d, ByVal FSidePivot As Point2d, ByVal FSideHem As Point2d)
        'Purpose:   Draws the CutOnTrain for princess pieces
        'Inputs:    CfHem (Point2d) - center hemline
        '           FCenterHem (Point2d) - waistline
        '           FSideHem (Point2d) - side hemline
        '           Trainlength (double) - trainlength
        'Returns:   Nothing

        Dim midpoint As New Point2d
        Dim midpoint2 As New Point2d

        gActiveCAD.SetLayer(-1, 133)
        gActiveCAD.SetColor(-1, colYSFront)


        Dim MidCfWaist As New Point2d

        'Locate the middle point of the cf hem and the side hem
        'adds a two inch round to the hemline
        Locate(SideFrontHem, CenterPivot, -(udtSetting.TrainLength / 4), MidCfWaist)

        AddLineBP(SideFrontHem, MidCfWaist)
        Locate(FSideHem, FSidePivot, -(udtSetting.TrainLength / 2), midpoint)
        AddLineBP(FSideHem, midpoint)
        'add a circle in hem
        dpP0.X = MidCfWaist.X - 0.25
        dpP0.Y = MidCfWaist.Y
        AddArcBP(MidCfWaist, dpP0, midpoint)

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        Locate(FCenterHem, CenterPivot, -(udtSetting.TrainLength / 4), midpoint2)
        AddLineBP(FCenterHem, midpoint2)

        'Little round on the hemline
        dpP0.X = CfHem.X - 0.25
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, midpoint2)
    End Sub

    Friend Sub CutOnTrainEmpireYokedFlaredPrincessBack(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, ByVal SideBackHem As Point2d, ByVal CenterPivot As Point2d, ByVal BSidePivot As Point2d, ByVal BSideHem As Point2d)
        'Purpose:   Draws the CutOnTrain for princess pieces
        'Inputs:    CbHem (Point2d) - center hemline
        '           BCenterHem (Point2d) - waistline
        '           BSideHem (Point2d) - side hemline
        '           Trainlength (double) - trainlength
        'Returns:   Nothing

        Dim BSideHip As New Point2d
        Dim BWaistPivot As New Point2d
        Dim midpoint As New Point2d
        Dim midpoint2 As New Point2d
        Dim midpoint3 As New Point2d

        BSideHip.X = -gdBodyWidth
        BSideHip.Y = -udtSetting.FYokeDepth

        'Locate the middle ponit of the cf hem and the side hem
        'adds a two inch round to the hemline

        gActiveCAD.SetLayer(-1, 134)
        gActiveCAD.SetColor(-1, colYSBack)

        Locate(SideBackHem, CenterPivot, -udtSetting.TrainLength, midpoint3)
        AddLineBP(SideBackHem, midpoint3)

        Locate(BSideHem, BSidePivot, -(udtSetting.TrainLength / 2), midpoint)
        AddLineBP(BSideHem, midpoint)
        'add a circle in hem
        P0.X = midpoint3.X + 0.25
        P0.Y = midpoint3.Y + 0.05
        AddArcBP(midpoint3, P0, midpoint)

        'Flare pivot point
        BWaistPivot.X = -gdBodyWidth
        BWaistPivot.Y = BSideHip.Y - udtSetting.FlareDepth

        LegLength = LINELENGTH(BWaistPivot, CbHem)
        LinePt(BWaistPivot, CbHem, LegLength, DEG2RAD(-45), P0)
        Locate(BWaistPivot, P0, LegLength + udtSetting.TrainLength, P1)

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        Locate(BCenterHem, CenterPivot, -udtSetting.TrainLength, midpoint2)
        AddLineBP(BCenterHem, midpoint2)

        AddLineBP(BSideHip, BWaistPivot)
        AddLineBP(BWaistPivot, P1) '3
        'add 4 inches to flare hemline before attaching with arc
        Locate(P1, BWaistPivot, 4, P0)
        LinePt(P1, P0, 4, -gdRAngle, P0)
        AddArcBP(midpoint2, P0, P1)
    End Sub

    ''' <summary>
    ''' The godet is a wedge: apex at GodetHeight + TrainLength, two legs of GodetHeight at 20
    ''' degrees each side of the vertical, and a hem arc through the origin.
    ''' </summary>
    Friend Sub DrawTrainTriangleGodet()
        'Purpose:   Main routine that draws the back and front train pieces as a triangle using the gore equation
        'Inputs:    udtSetting.GodetHeight (double) - 1/4 the back waist circumference plus ease
        '           udtSetting.TrainLength (double) - total length of train & fin
        '           udtStyle.SkirtLength (Integer) - bodice type
        'Returns:   Nothing


        'Select setup layer
        gActiveCAD.SetLayer(-1, 146)

        'Select setup color
        gActiveCAD.SetColor(-1, colBTrain)

        dpP0.X = 0
        dpP0.Y = udtSetting.GodetHeight + udtSetting.TrainLength
        dpP1.X = 0
        ' The hem point at the origin is the arc's middle point between the leg ends.
        dpP1.Y = 0

        Dim tuckpivotright As New Point2d
        ' GodetHeight 20 and TrainLength 10 put the apex at Y 30 and the leg ends near X ±6.84, Y
        ' 11.21; the hem arc dips from there to Y 0.
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, DEG2RAD(20), tuckpivotright)
        Dim tuckpivotleft As New Point2d
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, DEG2RAD(-20), tuckpivotleft)

        AddLineBP(dpP0, tuckpivotright)
        AddLineBP(dpP0, tuckpivotleft)
        AddArcBP(tuckpivotright, dpP1, tuckpivotleft)

        'Draw piece name
        dpP0.X = 0
        dpP0.Y = 2
        gsPieceName = "Train" : DrawText(dpP0, 146)

        'Draw seam allowance
        If udtSetting.SeamAll > 0 Then
            AddSeams(146, colBTrain, True)
        End If

        '3. Separate pieces
        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(146, dpP0)

    End Sub
    Friend Sub DrawTrainCircularGodet()
        'Purpose:   Main routine that draws the back and front train pieces as a circle
        'Inputs:    udtSetting.GodetHeight (double) - 1/4 the back waist circumference plus ease
        '           udtSetting.TrainLength (double) - total length of train & fin
        '           udtStyle.SkirtLength (Integer) - bodice type
        'Returns:   Nothing


        'Select setup layer
        gActiveCAD.SetLayer(-1, 146)

        'Select setup color
        gActiveCAD.SetColor(-1, colBTrain)

        dpP0.X = 0
        dpP0.Y = udtSetting.GodetHeight + udtSetting.TrainLength
        dpP1.X = 0
        dpP1.Y = 0

        ' The two points are GodetHeight + TrainLength apart, both on the vertical through the
        ' origin.
        AddCircleBP(dpP0, dpP1)
        'add xdata to circle so it does not change with plus and minus keys
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)

        End If
        DrawMarkings(dpP0, dpP1)
        FilledCircleMarking(dpP0)
        'Draw piece name
        dpP0.X = 0
        dpP0.Y = 1
        gsPieceName = "Train" : DrawText(dpP0, 146)

        'Draw seam allowance
        If udtSetting.SeamAll > 0 Then
            AddSeams(146, colBTrain, True)
        End If

        '3. Separate pieces
        dpP0.X = (udtSetting.GodetHeight + udtSetting.TrainLength) * 1.5
        dpP0.Y = 0
        SeparatePieces(146, dpP0)

    End Sub
    Friend Sub DrawTrainSemiCircleGodet()
        'Purpose:   Main routine that draws the back and front train pieces as a semicircle
        'Inputs:    udtSetting.GodetHeight (double) - 1/4 the back waist circumference plus ease
        '           udtSetting.TrainLength (double) - total length of train & fin
        '           udtStyle.SkirtLength (Integer) - bodice type
        'Returns:   Nothing


        'Select setup layer
        gActiveCAD.SetLayer(-1, 146)

        'Select setup color
        gActiveCAD.SetColor(-1, colBTrain)

        ' The straight edge is 2 * (GodetHeight + TrainLength) long; GodetHeight 20 and
        ' TrainLength 10 give 60, from X 60 to the origin.
        dpP0.X = (udtSetting.GodetHeight + udtSetting.TrainLength) * 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = (udtSetting.GodetHeight + udtSetting.TrainLength) * 2
        dpP0.Y = 0
        dpP1.X = udtSetting.GodetHeight + udtSetting.TrainLength
        dpP1.Y = udtSetting.GodetHeight + udtSetting.TrainLength
        dpP2.X = 0
        dpP2.Y = 0

        ' Arc over the straight edge passing through the apex (GodetHeight + TrainLength,
        ' GodetHeight + TrainLength); its ends are the two ends of the straight edge.
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = udtSetting.GodetHeight
        dpP0.Y = 0
        ' Marks a point GodetHeight along the straight edge from the origin.
        FilledCircleMarking(dpP0)
        'Draw piece name
        dpP0.X = udtSetting.GodetHeight
        dpP0.Y = udtSetting.GodetHeight / 2
        gsPieceName = "Train" : DrawText(dpP0, 146)

        'Draw seam allowance
        If udtSetting.SeamAll > 0 Then
            AddSeams(146, colBTrain, True)
        End If

        '3. Separate pieces
        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(146, dpP0)

    End Sub
End Module
