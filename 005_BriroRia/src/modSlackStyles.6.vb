' Draws pant pattern pieces on numbered CAD layers: the front and back of a straight darted yoke
' pant, a sailor-pant front facing and front shield, and the front of a no-side-seam darted slack.
' Each routine first selects a layer and colour on gActiveCAD and fills the module-wide points
' from GetPantDimensions. It then moves several of those shared points in place, so what a point
' means changes partway through a routine, and the order of the later steps depends on that.
' Measured lengths and hem corners are left in global fields for other code. Seam allowances are
' added last, when SeamAll is positive, and some routines then call SeparatePieces or go on to
' draw a related piece.
Imports System.Math

Partial Module modSlackStyles
    '
    '      |            |
    '      |            |
    '      |___________/
    '      |     __---- (Ss at Knee)
    ' (InseamAtKnee)


    Friend Sub StraightDartedYokePantFront()
        ' Any exception from the drawing steps is passed to GeneralError together with this
        ' method's name, so the front piece stops at the failing step instead of raising to the
        ' caller.
        Try
            'make front yoke pattern
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Every point used below comes from this call, so it must run before anything else. It
            ' also resets any points that an earlier piece moved in place.
            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, 'front/back side hip
                                   FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            'calculate front/back side seams
            SlackFrontPantLength(Ss, Inseam)

            ' Ss and Inseam must already be set by SlackFrontPantLength, because the knee points
            ' are derived from them.
            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            dYokeWidth = udtSetting.LYokeDepth
            '
            ' Front Yoke
            '
            P0.X = CfWaistPt.X
            ' The centre-front end of the yoke seam sits one yoke depth from the waist. For
            ' example, CfWaistPt.Y = 0 with LYokeDepth = 3 gives P0.Y = -3.
            P0.Y = CfWaistPt.Y - dYokeWidth
            'get Yoke end point
            'gap fix
            dpP1.X = FSideHip.X
            ' The control point lies 0.25 from the side hip. The side curve is taken as the arc
            ' through waist, control point and hip.
            dpP1.Y = FSideHip.Y + 0.25
            ' The located point is written back into FSideWaist, so from here on FSideWaist is the
            ' side end of the yoke seam and no longer the waist. Every later use in this routine
            ' relies on that.
            LocatePtArc(FSideWaist, dpP1, FSideHip, dYokeWidth, FSideWaist)

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - dYokeWidth
            AddLineBP(dpP0, FSideWaist)
            ' The yoke seam length is kept in a global so other pieces can match it.
            gdFYokeLength = LINELENGTH(dpP0, FSideWaist)

            '
            ' Front of Pants
            '
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' A straight line is used when FSideHip.Y is below FSideWaist.Y + 0.25. For example, a
            ' hip at 10 and a moved side point at 12 give 10 < 12.25, so a line is drawn;
            ' otherwise an arc runs through the 0.25 control point.
            If FSideHip.Y < FSideWaist.Y + 0.25 Then
                AddLineBP(FSideWaist, FSideHip)
            Else
                AddArcBP(FSideWaist, dpP1, FSideHip)
            End If

            'notch.
            Call FilledRectangleMarking(FSideHip)
            'hip line
            dpP1.X = FSideHip.X
            ' The hip mark extends 1 + HipShape from the hip point, so a larger HipShape gives a
            ' longer hip line.
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            ' The knee line is drawn only when the finished length reaches past the knee. With
            ' KneeDepth 22 and gdCrotchDepth 10, PantsFinLength must exceed 12.
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                Call DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'draw grainline
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            ' The grainline runs at FGrain from the side hip X and stops 2 units from Ss.Y.
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' The curved crotch length is measured before the straight centre segment is added
            ' below.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(P0, FMidHip)
            'leg length
            gdFCrotchLength = LINELENGTH(P0, FMidHip) + LegLength

            Call DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            ' Hemline style 5 draws a cuff whose shape depends on the leg style. Only leg styles
            ' 1, 2 and 4 draw anything here.
            If udtStyle.PantsHemline = 5 Then
                Select Case udtStyle.PantLegStyle
                    'draw a rolled cuff on the front pant leg
                    Case 2 'Skinny
                        'pant left side
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)

                        dpP1.X = FCrotchExt - 0.75
                        ' The cuff's inseam-side point is at the crotch extension end. For
                        ' example, FCrotchExt 2 with FCrotchPt.Y 15 gives (1.25, 13).
                        dpP1.Y = FCrotchPt.Y - FCrotchExt

                        Call RolledCuff(dpP0, Ss, dpP1, Inseam)
                    'draw a straight leg rolled cuff on the front pant leg
                    Case 1, 4 'Straight leg or Bell Bottom
                        'pant left side
                        dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        dpP1.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        Call StraightLegRolledCuff(dpP0, Ss, Inseam)

                End Select
            Else
                Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            If udtMeas.SeatedFigure Then
                'add crotch tuck
                'cross between crotch depth and waist
                Call DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If

            If udtStyle.LClosure = 9 Then
                'no zipper - draw a one inch stepback for the waistline
                Call CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            If udtSetting.SeamAll > 0 Then
                ' Seams are added after every outline on layer 108 is drawn, so that all of them
                ' get an allowance.
                Call AddSeams(108, colLFront, True)
            End If

            ' The label sits at half the side hip X and 4 units from the yoke seam.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = P0.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The steps mirror the front, but grain and cuff X offsets are subtracted from BSideHip.X
    ''' where the front adds them. This routine has no error handler, so its exceptions go to the
    ''' caller.
    ''' </summary>
    Friend Sub StraightDartedYokePantBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        'make back yoke pattern
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, 'front/back side hip
                               FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'calculate front/back side seams
        SlackBackPantLength(Ss, Inseam)
        'into kneeding function
        Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        dYokeWidth = udtSetting.LYokeDepth
        'to back of pants
        P0.X = CbWaistPt.X
        P0.Y = CbWaistPt.Y - dYokeWidth

        'gap fix
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        ' BSideWaist is overwritten with the point on the side curve at the yoke depth, so the
        ' yoke line and the side curve below start there.
        LocatePtArc(BSideWaist, dpP1, BSideHip, dYokeWidth, BSideWaist)

        AddLineBP(P0, BSideWaist)
        ' The back yoke seam length is kept globally, just as gdFYokeLength is for the front.
        gdBYokeLength = LINELENGTH(P0, BSideWaist)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        If BSideHip.Y < BSideWaist.Y + 0.25 Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            AddArcBP(BSideWaist, dpP1, BSideHip)
        End If

        'notch
        Call FilledRectangleMarking(BSideHip)
        'hip line
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        'draw grainline
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'gap fix.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            'draw the back knee width
            Call DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, P0)
        ' Back crotch length is the straight run from the yoke seam to BMidHip plus the curve to
        ' BCrotchPt.
        gdBCrotchLength = LINELENGTH(P0, BMidHip) + LegLength
        '
        'bottom seams.
        '
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)
        '
        'rolled cuff here.
        'back waist to hip
        If udtStyle.PantsHemline = 5 Then
            Select Case udtStyle.PantLegStyle
                Case 2 'Skinny
                    'pant right side
                    dpP0.X = BSideHip.X
                    ' BSideWaist was already moved to the yoke seam, so this level is HipDepth + 1
                    ' from that moved point, not from the waist.
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)

                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y
                    Call RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4 'Straight leg or Bell Bottom - draw a regular rolled cuff on back pant leg
                    ' Mirror of the front: the grain, half hem and KneeCir are subtracted from
                    ' BSideHip.X.
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            Call DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(112, colLBack, True)
        End If

        ' The label X comes from gdBodyWidth less 2, negated, and not from a back point.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = P0.Y - 4
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        dpP0.X = FSideHip.X
        dpP0.Y = 0
        ' SeparatePieces is given layer 112 and a point whose X is the front side hip X.
        Call SeparatePieces(112, dpP0)

        'draw front and back pant yoke facings

        Call YokePantWaistlineFacing()

    End Sub

    ''' <summary>
    ''' Draws a facing along the front waist and down the centre front, closed by a mitred corner.
    ''' It uses layer 102 and calls SeparatePieces with an X offset of |FSideHip.X| + 2.
    ''' </summary>
    Friend Sub SailorPantFacing()

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, 'front/back side hip
                               FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'make an one inch facing at front hip instead
        AddLineBP(CfWaistPt, FSideWaist)
        'arc
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        ' The result is written into dpP1 itself, which is then the middle point for the next
        ' call. With FacingWidth 1, the middle point lands at 0.75 and the end point at 1.
        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth - 0.25, dpP1)
        ' FSideHip now becomes the facing's lower end on the side curve, so the arc drawn next
        ' stops one facing width down.
        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FSideHip)
        AddArcBP(FSideWaist, dpP1, FSideHip)

        ' FSideWaist is overwritten with the point Locate gives for distance 1 between FSideWaist
        ' and CfWaistPt, and FMidHip is overwritten the same way at distance 2 from CfWaistPt.
        Locate(FSideWaist, CfWaistPt, 1, FSideWaist)
        Locate(CfWaistPt, FMidHip, 2, FMidHip)

        'front waist point
        AddLineBP(CfWaistPt, FMidHip)
        Dim MiterPt1 As Point2d
        Dim MiterPt2 As Point2d
        'draw mitered corner
        Locate(FSideWaist, CfWaistPt, 4, MiterPt1)
        Locate(FSideWaist, CfWaistPt, 2, MiterPt2)

        'short vertical line
        dpP0.X = FSideWaist.X
        dpP0.Y = FSideHip.Y
        AddLineBP(dpP0, FSideHip)

        'short vertical line
        dpP1.X = FSideWaist.X
        dpP1.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
        ' The line starts at dpP0 from the previous step, at (FSideWaist.X, FSideHip.Y), and runs
        ' to the level HipDepth + 1 below the waist.
        AddLineBP(dpP0, dpP1)

        'vertical miter line
        dpP0.X = MiterPt1.X
        dpP0.Y = FMidHip.Y
        dpP1.X = MiterPt1.X
        dpP1.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
        AddLineBP(dpP0, dpP1)

        'short vertical line
        dpP0.X = MiterPt2.X
        dpP0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
        DrawMarkings(MiterPt2, dpP0)

        dpP0.X = FSideWaist.X
        dpP0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
        dpP1.X = MiterPt2.X
        dpP1.Y = FSideWaist.Y - (udtSetting.HipDepth + 2.5)
        ' The two slanted lines meet at MiterPt2.X, 1.5 beyond the HipDepth + 1 level, and form
        ' the mitred point. With HipDepth 8, the level is waist - 9 and the tip is at waist -
        ' 10.5.
        AddLineBP(dpP0, dpP1)

        'P2 to P1
        dpP0.X = MiterPt1.X
        dpP0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
        dpP1.X = MiterPt2.X
        dpP1.Y = FSideWaist.Y - (udtSetting.HipDepth + 2.5)
        AddLineBP(dpP0, dpP1)

        'short horizontal line P1 to FMidHip
        dpP0.X = MiterPt1.X
        dpP0.Y = FMidHip.Y
        AddLineBP(dpP0, FMidHip)

        'draw a grainline on the pant facing
        dpP0.X = FSideWaist.X + 1
        ' The grainline is inset 1 unit from the moved side waist and runs from 1 to HipDepth
        ' below it.
        dpP0.Y = FSideWaist.Y - 1
        dpP1.X = FSideWaist.X + 1
        dpP1.Y = FSideWaist.Y - udtSetting.HipDepth
        Call DrawGrainline(dpP0, dpP1)

        'put text in the facing
        dpP0.X = FSideWaist.X + 1.5
        dpP0.Y = FSideWaist.Y - 2
        gsPieceName = "Front Facing"
        Call DrawText(dpP0, 102)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(102, colUSFront, True)
        End If

        dpP0.X = Abs(FSideHip.X) + 2
        dpP0.Y = 0
        Call SeparatePieces(102, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a shield the same way as the facing, but with the centre-front depth at 2.5, the mitre
    ''' at 4.5 and a square bottom edge. It uses layer 105 and offsets by |FSideHip.X| + 10.
    ''' </summary>
    Friend Sub SailorPantFrontShield()

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, 'front/back side hip
                               FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'make an one inch facing at waist instead
        Locate(FSideWaist, CfWaistPt, 1, FSideWaist)

        AddLineBP(CfWaistPt, FSideWaist)


        Locate(CfWaistPt, FMidHip, 2.5, FMidHip)

        'front waist point
        AddLineBP(CfWaistPt, FMidHip)

        'short vertical line
        dpP0.X = FSideWaist.X
        dpP0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
        AddLineBP(FSideWaist, dpP0)
        Dim MiterPt1, MiterPt2 As Point2d
        'draw mitered corner
        Locate(FSideWaist, CfWaistPt, 4.5, MiterPt1)
        Locate(FSideWaist, CfWaistPt, 2, MiterPt2)

        'vertical miter line
        dpP0.X = MiterPt1.X
        dpP0.Y = FMidHip.Y
        dpP1.X = MiterPt1.X
        dpP1.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
        AddLineBP(dpP0, dpP1)

        'short vertical line
        dpP0.X = FSideWaist.X
        dpP0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
        dpP1.X = MiterPt1.X
        dpP1.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
        ' The bottom edge is a single horizontal line at HipDepth + 1, with no slanted mitre tip.
        AddLineBP(dpP0, dpP1)

        'short horizontal line P1 to FMidHip
        dpP0.X = MiterPt1.X
        dpP0.Y = FMidHip.Y
        AddLineBP(dpP0, FMidHip)

        'draw a grainline on the pant facing
        dpP0.X = FSideWaist.X + 1
        dpP0.Y = FSideWaist.Y - 1
        dpP1.X = FSideWaist.X + 1
        dpP1.Y = FSideWaist.Y - udtSetting.HipDepth
        Call DrawGrainline(dpP0, dpP1)

        'put text in the shield
        dpP0.X = FSideWaist.X + 1.5
        dpP0.Y = FSideWaist.Y - 2
        gsPieceName = "Front Shield"
        Call DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(105, colUSBack, True)
        End If

        dpP0.X = Abs(FSideHip.X) + 10
        dpP0.Y = 0
        Call SeparatePieces(105, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the front piece with a waist finished by waist style or front dart count, a side
    ''' curve, and a crotch extension running into the inseam. It records the hem corners globally
    ''' and then draws the back by calling NoSideseamDartedSlacksBack. Exceptions from either piece
    ''' that reach this handler are reported under this method's name.
    ''' </summary>
    Friend Sub NoSideseamDartedSlacksFront()

        Dim sProcName As String = ""
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, 'front/back side hip
                    FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            'calculate front/back side seams
            SlackFrontPantLength(Ss, Inseam)

            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' Hemline styles 0 and 3 use HemWidth; any other style uses the seam allowance.
            ' Because And is used, both comparisons are always evaluated.
            If udtStyle.PantsHemline > 0 And udtStyle.PantsHemline <> 3 Then
                HemAllowance = udtSetting.SeamAll
            Else
                HemAllowance = udtSetting.HemWidth
            End If

            ' Waist style 8 draws elastic darts and style 7 draws a plain line. Any other style
            ' uses NumFWaistDarts, and a count outside 0 to 3 draws no waist edge.
            Select Case udtStyle.LWaist

                Case 8 'elastic waist
                    'right/left side
                    Call DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

                Case 7 'straight across

                    Call AddLineBP(CfWaistPt, FSideWaist)

                    'draw gdFWaistLength.
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

                Case Else
                    'customer defined waist fold
                    Select Case udtStyle.NumFWaistDarts
                        Case 0
                            Call AddLineBP(CfWaistPt, FSideWaist)

                            'draw gdFWaistLength.
                            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

                        Case 1 'right/left side
                            Call DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)

                        Case 2 'right/left side
                            Call DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

                        Case 3 'right/left side
                            Call DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)

                    End Select

            End Select

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' P0 and P1 lie 2 and 2.25 along the side arc from the hip toward the waist.
            LocatePtArc(FSideHip, dpP1, FSideWaist, 2, P0)
            LocatePtArc(FSideHip, dpP1, FSideWaist, 2.25, P1)

            Select Case udtStyle.PantLegStyle

                Case 4 'Bell Bottom
                    ' Bell bottom draws the side curve as markings, plus a line from FSideWaist
                    ' out to FSideHip.X.
                    Call DrawArcMarkings(FSideWaist, dpP1, FSideHip)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP0)

                Case Else
                    AddArcBP(FSideWaist, P1, P0)
                    ' The last 2 units from FSideHip up to P0 are drawn with DrawMarkings rather
                    ' than as an outline line.
                    DrawMarkings(FSideHip, P0)

            End Select

            'left leg - describe previously
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure
                'no zipper - draw a one inch stepback for the waistline
                Case 9
                    ' With closure 9, the centre front is drawn with DrawMarkings, and
                    ' CutOnFlyFront adds the stepback later.
                    Call DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            'leg length
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'add crotch extension
            dpP1.X = FCrotchExt - 0.5
            dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
            dpP2.X = FCrotchExt - 0.75
            ' The extension is an arc from FCrotchPt through (ext - 0.5, crotch - ext/2) to (ext -
            ' 0.75, crotch - ext). With ext 2 and crotch Y 15, the points are (1.5, 14) and (1.25,
            ' 13).
            dpP2.Y = FCrotchPt.Y - FCrotchExt
            'right side
            AddArcBP(FCrotchPt, dpP1, dpP2)
            'left side
            dpP0.X = FCrotchExt - 0.75
            dpP0.Y = FCrotchPt.Y - FCrotchExt
            AddLineBP(dpP0, Inseam)
            ' LegLength now holds the straight inseam length, replacing the crotch-curve length.
            LegLength = LINELENGTH(dpP0, Inseam)

            Select Case udtStyle.PantLegStyle

                Case 2 'Tapered Leg  'Skinny
                    'left
                    dpP0.X = Ss.X + 1
                    dpP0.Y = Ss.Y + 0.05
                    ' The hem curve bows through a point 1 across from Ss and 0.05 off its level.
                    Call DrawHemlineCurve(Ss, dpP0, Inseam)
                    dpP0.X = Inseam.X + udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    dpP1.X = (FCrotchExt - 0.75) + udtSetting.SeamAll
                    dpP1.Y = FCrotchPt.Y - FCrotchExt
                    ' The hem allowance is measured along the inseam seam line, which is shifted
                    ' across by SeamAll, from the hem corner toward the crotch extension end.
                    Call Locate(dpP0, dpP1, HemAllowance, P0)
                    dpP1.X = dpP0.X - HemAllowance
                    dpP1.Y = Ss.Y
                    DartAngle = CalcAngle(dpP0, P0, dpP1)
                    ' The angle between that seam direction and the hem level, taken at dpP0, is
                    ' doubled. LinePt uses it to place InseamAtHem at HemAllowance from dpP0.
                    LinePt(dpP0, P0, HemAllowance, DartAngle * 2, InseamAtHem)

                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Ss.X + 1
                        dpP0.Y = (Ss.Y + 0.05) - HemAllowance
                        dpP1.X = Ss.X
                        dpP1.Y = Ss.Y - HemAllowance
                        Call DrawHemlineSeamCurve(dpP1, dpP0, InseamAtHem)
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        Call DrawHemlineSeam(dpP0, InseamAtHem)
                    End If

                Case 4 'Bell Bottom
                    'seam line.
                    InseamAtHem.X = Inseam.X + udtSetting.SeamAll
                    ' For bell bottoms, the hem corner is simply offset by SeamAll across and
                    ' HemAllowance down from Inseam.
                    InseamAtHem.Y = Inseam.Y - HemAllowance
                    Call DrawHemline(Inseam, Ss)

                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        Call DrawHemlineSeam(dpP0, InseamAtHem)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, InseamAtHem)
                    End If

            End Select

            ' The front hem corners are copied to globals before the back is drawn.
            gdpFSsAtHem.X = Ss.X
            gdpFSsAtHem.Y = Ss.Y
            gdpFInseam.X = Inseam.X
            gdpFInseam.Y = Inseam.Y

            If udtStyle.LClosure = 9 Then
                'no zipper - draw a one inch stepback for the waistline
                Call CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(108, colLFront, True)
            End If

            ' The back piece is drawn inside this Try, so its exceptions land in this handler.
            NoSideseamDartedSlacksBack()

        Catch ex As Exception

            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcName, ex)

        End Try

    End Sub

End Module
