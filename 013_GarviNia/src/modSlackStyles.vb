' Draws the front and back pattern pieces for slacks into the active CAD drawing, in a standard
' form and a side-placket form. Each routine sets its layer and color, then fills the shared
' module-level points and lengths from GetPantDimensions, the pant-length routine (side-seam and
' inseam hem points) and the knee-line routine. It then draws the waist, side hip, markings,
' grainline, knee line, crotch curve, seams and hemline, adds seam allowances and a label, and
' moves the finished piece aside. Because every routine refills the shared fields at its start,
' the routines do not depend on each other's call order. Along the way they write the global
' results gdFWaistLength, gdFCrotchLength, gdFKneeWidth, gdBKneeWidth and gdBCrotchLength.
Imports GarviNia.modLIBGlobals
Imports GarviNia.modStructures
Partial Module modSlackStyles

    Dim bReturnVal As Boolean
    Private lLayer As Long
    Dim EHandle As Long
    ''' <summary>
    ''' Module-level points and lengths are shared scratch state. They are overwritten by every
    ''' drawing routine, so a value left over from one routine is only meaningful until the next
    ''' routine runs.
    ''' </summary>
    Private InseamAtHem As Point2d
    Private gdpFInseam As Point2d
    Private gdpFSsAtHem As Point2d
    Private SsAtKnee As Point2d
    Private InseamAtKnee As Point2d
    Private BMidSideHip As Point2d
    Private FMidSideHip As Point2d
    Private FCenterHem As Point2d
    Private BCenterHem As Point2d
    Private HemAllowance As Double
    Private YokeSideWaist As Point2d
    Private BackYokePt As Point2d
    Private dYokeWidth As Double
    ''' <summary>
    ''' FMidCrotch and BMidCrotch are the middle points that the front and back crotch arcs pass
    ''' through between the mid hip and the crotch point.
    ''' </summary>
    Private FMidCrotch As Point2d
    Private BMidCrotch As Point2d
    Private CfWaistPt As Point2d
    Private BSideWaist As Point2d
    Private SsPivotPt As Point2d
    Private INPivotPt As Point2d
    ''' <summary>
    ''' LeftBot and RightBot are the lower corners of the faced waistband. Each is placed one
    ''' WaistbandWidth from the waist, on the side and center-front edges.
    ''' </summary>
    Private LeftBot As Point2d, RightBot As Point2d
    Private BCrotchPt As Point2d
    Private FWaist As Double
    Private BWaist As Double
    Private SDart As Double
    Private Sideseam As Double
    Private CFront As Double
    Private CBack As Double
    Private dAngle As Double
    Private FGrain As Double
    Private BGrain As Double
    Private FHem As Double
    Private BHem As Double
    Private FDart As Double
    Private BDart As Double
    Private FCrotchExt As Double
    Private BCrotchExt As Double

    Private CbWaistPt As Point2d
    Private FSideWaist As Point2d
    Private LDart1 As Point2d
    Private DartPt1 As Point2d
    Private RDart1 As Point2d
    Private RDart2 As Point2d, LDart2 As Point2d

    Private DartPt2 As Point2d
    Private RDart3 As Point2d
    Private LDart3 As Point2d
    Private DartPt3 As Point2d
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are temporary points that each step reassigns before its own drawing
    ''' call. A value from an earlier step must not be relied on later.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d
    Private dpP2 As Point2d
    Private Ss As Point2d
    Private Inseam As Point2d
    ''' <summary>
    ''' LegLength holds only the latest crotch-curve arc length. Each routine adds it to its
    ''' straight center segment to get the total crotch length.
    ''' </summary>
    Private LegLength As Double
    Private CrotchInt As Point2d
    Private MidCrotch As Point2d
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private FCrotchPt As Point2d
    Private DartPoint As Point2d
    Private DartAngle As Double
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private Int1 As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d

    ''' <summary>
    ''' Draws the complete front slacks piece on layer 108, choosing waist, side-seam, closure and
    ''' hem shapes from udtStyle and udtSetting.
    ''' </summary>
    Friend Sub SlacksFront()

        Try
            ' Layer and color are set before anything is drawn, so every entity lands on layer
            ' 108. AddSeams and SeparatePieces later act on that layer number.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Set some useful reference points
            Call modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            ' Ss and Inseam must be filled before GetFrontKneeLine, which takes them as input.
            ' Later steps read them as the side-seam and inseam hem ends.
            Call modPantLengths.SlackFrontPantLength(Ss, Inseam)
            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' Raises the middle point 0.25 above the side hip, so the arc from side waist to side
            ' hip bows outward. For example, a side hip at Y 20 gives a middle point at Y 20.25.
            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25

            'Draw front waist
            Select Case udtStyle.LWaist
                ' Casing styles 3 and 12 draw a casing instead of darts, and elastic style 8 draws
                ' its own gathers. Only the other waist styles reach the dart-count choice.
                Case 3, 12                                      'Two inch Casing
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 8                                          'Elastic Waist
                    Call modCalcPantDarts.DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else
                    Select Case udtStyle.NumFWaistDarts
                        Case 0
                            'Straight waist line (no dart)
                            If udtMeas.SeatedFigure = True And udtSetting.CfDrop > 0 Then
                                Call LocateMid(CfWaistPt, FSideWaist, dpP0)
                                dpP1.X = FSideWaist.X + 0.25
                                dpP1.Y = FSideWaist.Y
                                Call AddArcBP(FSideWaist, dpP1, dpP0)
                                gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)

                                dpP1.X = CfWaistPt.X - 0.25
                                dpP1.Y = CfWaistPt.Y
                                Call AddArcBP(CfWaistPt, dpP1, dpP0)
                                gdFWaistLength = gdFWaistLength + LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                            Else
                                ' Without the seated drop, the waist is a single straight line,
                                ' and its length becomes the recorded front waist length.
                                Call AddLineBP(CfWaistPt, FSideWaist)
                                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                            End If

                            ' Waist style 11 adds a faced band. LeftBot is found along the curved
                            ' side-hip edge and RightBot along the center-front line toward
                            ' FMidHip, both using the waistband width.
                            If udtStyle.LWaist = 11 Then
                                '4 in faced waist
                                dpP1.X = FSideHip.X
                                dpP1.Y = FSideHip.Y + 0.25
                                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
                                Locate(CfWaistPt, FMidHip, udtSetting.WaistbandWidth, RightBot)
                                Call modPantLengths.DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
                            End If
                        Case 1
                            'One pleat or dart
                            Call modCalcPantDarts.DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                        Case 2
                            'Two pleats or darts
                            Call modCalcPantDarts.DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                        Case 3
                            'Three pleats or darts
                            Call modCalcPantDarts.DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
                    End Select
            End Select

            ' A contour fit gives a straight side edge from waist to hip, drawn as a marking when
            ' the side button closure (21) is chosen. Every other fit curves that edge through
            ' FMidSideHip.
            Select Case udtStyle.WaistFit
                Case 2                                      'Contour
                    Select Case udtStyle.LClosure
                        Case 21
                            Call modMarkings.DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            Call AddLineBP(FSideWaist, FSideHip)
                    End Select
                Case Else
                    Call AddArcBP(FSideWaist, FMidSideHip, FSideHip)
            End Select

            ' The hip-line marking starts at the mid-hip X on the hip level. The front passes
            ' dpP0.X - 2 while the back passes +2, because the back piece extends the other way in
            ' X.
            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            ' gsPieceName is a global set immediately before each marking or text call, so it
            ' holds the right label at the moment of that call.
            gsPieceName = "Hip Line"
            Call modMarkings.DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2)

            'Draw front crotch line
            dpP0.X = FSideHip.X
            dpP0.Y = FCrotchPt.Y
            gsPieceName = "Crotch Line"

            'Draw Front Side Button Closure
            If udtStyle.LClosure = 21 Then
                Call modWaistCasings.FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            'Place arrow marking on side hip
            Call FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            Call AddLineBP(FSideHip, dpP1)

            'Draw front knee line
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                Call DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Draw front grainline
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2

            Call DrawGrainline(dpP0, dpP1)

            'draw front crotch curve
            Call AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            'draw front crotchline
            Select Case udtStyle.LClosure
                Case 9      'Zipper fly
                    Call modMarkings.DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    Call AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'draw front inseam and sideseam
            Call modPantLengths.DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            ' A rolled cuff (5) replaces the ordinary hemline. A tapered leg passes the bottom of
            ' the side-hip tick and a point derived from FCrotchExt, while leg styles 1 and 4 use
            ' knee-level points; any other leg style draws no hem in this branch.
            Select Case udtStyle.PantsHemline
                Case 5                                          'Rolled cuff
                    Select Case udtStyle.PantLegStyle
                        Case 2          'Tapered leg
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            dpP1.X = FCrotchExt - 0.75
                            dpP1.Y = FCrotchPt.Y - FCrotchExt
                            Call RolledCuff(dpP0, Ss, dpP1, Inseam)
                        Case 1, 4
                            ' The knee-level X is offset by half the hem width plus KneeCir. With
                            ' side hip X 10, FGrain 3, FHem 8 and KneeCir 1, it is 10 + 3 + 4 + 1
                            ' = 18. dpP1 is computed, but only dpP0 is handed to
                            ' StraightLegRolledCuff.
                            dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                            dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                            dpP1.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                            Call StraightLegRolledCuff(dpP0, Ss, Inseam)
                    End Select
                Case Else
                    Call modPantLengths.DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End Select

            ' A seated figure gets both a crotch tuck and a front hip dart, each built from the
            ' mid and side hip points.
            If udtMeas.SeatedFigure = True Then Call modSlackStyles.DrawPantsCrotchTuck(FMidHip, FSideHip)

            If udtMeas.SeatedFigure = True Then
                Call DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            'Draw zipper fly
            If udtStyle.LClosure = 9 Then
                Call CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            ' Seam allowances are added only after all outlines exist, so AddSeams sees every
            ' entity on layer 108.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            ' The label sits at half the side-hip X and 1 + LFDartLength below the center-front
            ' waist.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (1 + udtSetting.LFDartLength)
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            ' Only garment type 5 moves the front piece here. Shorts and dress shorts shift it
            ' down by 3 or 7 past the waist height; any other ULength leaves dpP0 at the label
            ' point. The waist height is then stored in gdSloperYOffset.
            Select Case giGarmentType
                Case 5
                    Select Case udtStyle.ULength
                        Case 1          'Shorts
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 2          'Dress Short
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 7)
                    End Select
                    Call modMarkings.SeparatePieces(108, dpP0)
                    gdSloperYOffset = CfWaistPt.Y
            End Select

        Catch Ex As Exception
            ' Any exception stops the remaining drawing steps and is handed to GeneralError with
            ' this routine's name instead of being thrown on.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(sProcName, Ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the complete back slacks piece on layer 112, mirroring the front in X. This routine
    ''' has no Try block, so exceptions reach the caller.
    ''' </summary>
    Friend Sub SlacksBack()

        'Set some useful reference points
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' The same dimension call as the front refills all shared front and back fields. Later,
        ' FSideHip and CfWaistPt are read from this call when placing the piece.
        Call modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Call modPantLengths.SlackBackPantLength(Ss, Inseam)
        Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        'Draw back waist
        Select Case udtStyle.LWaist
            Case 3, 12                                      'Two inch casing
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 8                                          'Elastic Waist
                ' The wild-cut variants receive the side waist and the center-back waist, while
                ' the regular back dart routines mostly take no points.
                If udtStyle.WildCut = True Then
                    Call modCalcPantDarts.DrawWildCutElasticPantBackDarts(BSideWaist, CbWaistPt)
                Else
                    Call modCalcPantDarts.DrawElasticPantBackDarts(BSideWaist)
                End If
            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        'Draw one pleat or dart
                        If udtStyle.WildCut = True Then
                            Call modCalcPantDarts.DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                        Else
                            Call modCalcPantDarts.DrawOneBackPantDart()
                        End If
                    Case 2
                        'Draw two pleats or darts
                        If udtStyle.WildCut = True Then
                            Call modCalcPantDarts.DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                        Else
                            Call modCalcPantDarts.DrawTwoBackPantDarts()
                        End If
                    Case 3
                        'Draw three pleats or darts
                        If udtStyle.WildCut = True Then
                            Call modCalcPantDarts.DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                        Else
                            Call modCalcPantDarts.DrawThreeBackPantDarts(BSideWaist)
                        End If
                End Select
        End Select

        ' A wild cut always gives a straight back side edge, whatever the waist fit. Without a
        ' wild cut, only contour fit or casing style 3 is straight, and casing style 12 still gets
        ' the arc.
        If udtStyle.WildCut = True Then
            'Draw back waist line
            Select Case udtStyle.LClosure
                Case 21
                    Call modMarkings.DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    Call AddLineBP(BSideWaist, BSideHip)

            End Select
        Else
            Select Case udtStyle.WaistFit
                Case 2                                      'Contour
                    Select Case udtStyle.LClosure
                        Case 21
                            Call modMarkings.DrawMarkings(BSideWaist, BSideHip)
                        Case Else
                            Call AddLineBP(BSideWaist, BSideHip)

                    End Select
                Case Else
                    If udtStyle.LWaist = 3 Then
                        Call AddLineBP(BSideWaist, BSideHip)
                    Else
                        Call AddArcBP(BSideWaist, BMidSideHip, BSideHip)
                    End If
            End Select
        End If

        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y
        gsPieceName = "Hip Line"
        Call modMarkings.DrawSloperMarkings(dpP0, BSideHip, dpP0.X + 2)

        'Draw back crotch line
        dpP0.X = BSideHip.X
        dpP0.Y = BCrotchPt.Y
        gsPieceName = "Crotch Line"

        'Place arrow marking on side hip
        Call FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        Call AddLineBP(BSideHip, dpP1)

        'Draw back grainline
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        Call DrawGrainline(dpP0, dpP1)

        'Draw back knee line
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Call DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'draw back crotch curve
        Call AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        'draw back crotchline
        Call AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        'Draw Back Side Button Closure
        If udtStyle.LClosure = 21 Then
            Call modWaistCasings.BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        'draw back hip line (due to sit crotch depth)
        If udtMeas.SeatedFigure = True Then
            Call DrawBackHipDart(BSideWaist, BSideHip)
        End If

        'draw back inseam and sideseam
        Call modPantLengths.DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        Select Case udtStyle.PantsHemline
            ' For a tapered rolled cuff, the back uses a point one unit below hip depth on the
            ' side and the back crotch point itself. It does not use the tick bottom and crotch
            ' extension that the front uses.
            Case 5        'Rolled Cuff
                Select Case udtStyle.PantLegStyle
                    Case 2          'Tapered leg

                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                        dpP1.X = BCrotchPt.X
                        dpP1.Y = BCrotchPt.Y
                        Call RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        ' The back knee points mirror the front's. With side hip X -10, BGrain 3,
                        ' BHem 8 and KneeCir 1, dpP0.X is -10 - 3 - 4 - 1 = -18.
                        dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                        dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                        dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        Call StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Case Else
                Call modPantLengths.DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End Select

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        ' The back label is placed from the body width. For example, a width of 20 puts it at X
        ' -18, 4 below the center-back waist.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        ' Unlike the front, the back is always moved. Garment type 5 uses gdSloperXOffset.
        ' Otherwise, two-pleat styles shift by 6 + PleatWidth to the left (1.5 gives -7.5), and
        ' all others shift to the front side-hip X.
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.ULength
                    Case 1          'Shorts
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 2          'Dress Short
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -(CfWaistPt.Y + 7)
                End Select
            Case Else
                If udtStyle.LDarts = 2 Then
                    dpP0.X = -(6 + udtSetting.PleatWidth)
                    dpP0.Y = 0
                Else
                    dpP0.X = FSideHip.X
                    dpP0.Y = 0
                End If
        End Select

        Call modMarkings.SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the front piece for side-placket slacks. It always uses a casing, a straight side
    ''' edge, a side-seam placket and the ordinary hemline, regardless of the waist and hem choices
    ''' read in SlacksFront.
    ''' </summary>
    Friend Sub SidePlacketSlacksFront()

        Try
            'Set some useful reference points

            Call modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            Call modPantLengths.SlackFrontPantLength(Ss, Inseam)
            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' Here layer and color are set after the dimension calls. This still comes before any
            ' drawing, so every entity lands on layer 108.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25

            ' The casing is drawn regardless of udtStyle.LWaist, and the side edge is always
            ' straight because the placket runs along it from the side waist down to Ss.
            DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
            Call AddLineBP(FSideWaist, FSideHip)
            Call FrontSideseamPlacket(FSideWaist, Ss)

            'Place arrow marking on side hip
            Call FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            Call AddLineBP(FSideHip, dpP1)

            'Draw front knee line
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                Call DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Draw front grainline
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            Call DrawGrainline(dpP0, dpP1)

            'draw front crotch curve
            Call AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            'draw front crotchline
            Select Case udtStyle.LClosure
                Case 9      'Zipper fly
                    Call modMarkings.DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    Call AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'draw front inseam and sideseam
            Call modPantLengths.DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)
            ' No rolled-cuff choice is made here, so the hem is always the standard front hemline.
            Call modPantLengths.DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)

            If udtMeas.SeatedFigure = True Then Call modSlackStyles.DrawPantsCrotchTuck(FMidHip, FSideHip)

            If udtMeas.SeatedFigure = True Then
                Call modSlackStyles.DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            'Draw zipper fly
            If udtStyle.LClosure = 9 Then
                Call CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (1 + udtSetting.LFDartLength)
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            Select Case giGarmentType
                Case 5
                    Select Case udtStyle.ULength
                        Case 1          'Shorts
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 2          'Dress Short
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 7)
                    End Select
                    Call modMarkings.SeparatePieces(108, dpP0)
                    gdSloperYOffset = CfWaistPt.Y
            End Select

        Catch Ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(sProcName, Ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the back piece for side-placket slacks with a casing, a straight side edge and a back
    ''' side-seam placket, mirroring SidePlacketSlacksFront. There is no Try block.
    ''' </summary>
    Friend Sub SidePlacketSlacksBack()

        'Set some useful reference points
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Call modPantLengths.SlackBackPantLength(Ss, Inseam)
        Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        'Draw back waist
        Call modWaistCasings.DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)

        'Draw back waist line
        Call AddLineBP(BSideWaist, BSideHip)

        'Place arrow marking on side hip
        Call modMarkings.FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        ' Unlike the other routines, the side-hip tick here is drawn with DrawMarkings rather than
        ' as a plain line.
        modMarkings.DrawMarkings(BSideHip, dpP1)

        'Draw back grainline
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        Call DrawGrainline(dpP0, dpP1)

        'Draw back knee line
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Call DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'draw back crotch curve
        Call AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        'draw back crotchline
        Call AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        'draw back hip line (due to sit crotch depth)
        If udtMeas.SeatedFigure = True Then
            Call modSlackStyles.DrawBackHipDart(BSideWaist, BSideHip)
        End If

        'Draw the back sideseam placket
        Call modWaistCasings.BackSideseamPlacket(BSideWaist, Ss)

        'draw back inseam and sideseam
        Call modPantLengths.DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)
        Call modPantLengths.DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)

        If udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 112)

        ' This piece is always moved to the front side-hip X at Y 0, with no garment-type or pleat
        ' choice.
        dpP0.X = FSideHip.X
        dpP0.Y = 0

        Call modMarkings.SeparatePieces(112, dpP0)

    End Sub

End Module
