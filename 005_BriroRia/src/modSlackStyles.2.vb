' Draws the front and back pants pattern pieces onto CAD layers: fronts go on layer 108 in the
' front colour, backs on layer 112 in the back colour. Each routine first refreshes the shared
' pant points through GetPantDimensions, then gets the leg length and knee line. It then adds the
' boundary lines and arcs, grainline, crotch curve, closure, hem, seam allowance and label in that
' order. Point variables such as FSideHip, Ss, Inseam, dpP0, dpP1 and LegLength are not declared
' here and are overwritten by every routine. Crotch, waist and knee lengths are stored in gd
' globals. Front routines report exceptions to GeneralError with their own method name; back
' routines pass exceptions on to their caller.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.XtraRichEdit.Layout

Partial Module modSlackStyles
    ''' <summary>
    ''' Builds a pleated front by turning the waist side of the piece about a pivot until each front
    ''' dart opens to the pleat width, then redrawing darts, side curve and leg around the moved
    ''' points.
    ''' </summary>
    Friend Sub PleatedSlacksFront()
        ' pDPt9a, pDPt9b and pDPt11a hold the moved dart tips and pSideHipCurve the moved middle
        ' point of the side-hip arc; the original tips stay in DartPt1 and DartPt2.
        Dim pSideHipCurve, pDPt9a, pDPt9b, pDPt11a As modStructures.Point2d

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                         FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
                         FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                         FDart, BDart, SDart)
            Call CalcTwoFrontPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            Call SlackFrontPantLength(Ss, Inseam)
            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' Keeps the side-hip position before the pivot, because DrawPleatedPantsFrontSSInseam
            ' needs both the unturned and the turned side hip.
            Dim FSideHipBeforeDart As modStructures.Point2d
            FSideHipBeforeDart.X = FSideHip.X
            FSideHipBeforeDart.Y = FSideHip.Y

            ' The knee line is drawn only when the finished length reaches below the knee, for
            ' example KneeDepth 23 and crotch depth 10 need a finished length over 13.
            If (udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth) Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            ' Grainline runs straight down from hip level at FGrain in from the side hip and stops
            ' 2 above the side-seam hem point.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            Call DrawGrainline(dpP0, dpP1)

            ' Example: PleatWidth 1.5 and a dart already 0.75 wide give 0.75 of extra spread.
            ' INCHtoRAD turns that distance, measured at DartPt1 from a pivot level with the hem,
            ' into the angle DartAngle.
            Dim DartWidth As Double : DartWidth = LINELENGTH(RDart1, LDart1)
            DartPoint.X = DartPt1.X
            DartPoint.Y = Ss.Y
            DartAngle = INCHtoRAD(DartPt1, DartPoint, udtSetting.PleatWidth - DartWidth)
            LegLength = LINELENGTH(DartPoint, LDart1)

            ' Each LinePt call gets a point's original distance from the pivot DartPoint and the
            ' turn angle. The result is written back into the point or into a new tip variable.
            Call LinePt(DartPoint, LDart1, LegLength, DartAngle, LDart1)

            LegLength = LINELENGTH(DartPoint, DartPt1)

            Call LinePt(DartPoint, DartPt1, LegLength, DartAngle, pDPt9a)

            ' With a second dart the pivot moves under DartPt2, so its near leg and tip turn by
            ' one DartAngle. Its far leg and tip turn by two, leaving each dart open by one
            ' DartAngle.
            If (udtStyle.NumFWaistDarts = 2) Then
                DartPoint.X = DartPt2.X
                DartPoint.Y = Ss.Y

                LegLength = LINELENGTH(DartPoint, RDart2)

                Call LinePt(DartPoint, RDart2, LegLength, DartAngle, RDart2)

                LegLength = LINELENGTH(DartPoint, DartPt2)

                Call LinePt(DartPoint, DartPt2, LegLength, DartAngle, pDPt9b)

                LegLength = LINELENGTH(DartPoint, LDart2)

                Call LinePt(DartPoint, LDart2, LegLength, DartAngle * 2, LDart2)

                LegLength = LINELENGTH(DartPoint, DartPt2)

                Call LinePt(DartPoint, DartPt2, LegLength, DartAngle * 2, pDPt11a)

            End If

            ' The side waist, side-hip curve point and side hip turn by DartAngle times the dart
            ' count, about the last pivot used. For one dart that is one DartAngle, for two darts
            ' twice that.
            LegLength = LINELENGTH(DartPoint, FSideWaist)
            Call LinePt(DartPoint, FSideWaist, LegLength, DartAngle * udtStyle.NumFWaistDarts, FSideWaist)

            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + 0.25

            LegLength = LINELENGTH(DartPoint, dpP0)

            Call LinePt(DartPoint, dpP0, LegLength, DartAngle * udtStyle.NumFWaistDarts, pSideHipCurve)

            LegLength = LINELENGTH(DartPoint, FSideHip)

            Call LinePt(DartPoint, FSideHip, LegLength, DartAngle * udtStyle.NumFWaistDarts, FSideHip)

            AddLineBP(CfWaistPt, RDart1)

            DrawDartLeg(RDart1, DartPt1)
            DrawDartLeg(LDart1, pDPt9a)

            ' The dart's centre fold peaks 0.125 above the midpoint of its two waist legs. Both
            ' legs are joined to that peak, and a centre line runs from the peak to the midpoint
            ' of the two tips.
            Call LocateMid(RDart1, LDart1, P0)

            P0.Y = P0.Y + 0.125

            AddLineBP(RDart1, P0)
            AddLineBP(LDart1, P0)

            Call LocateMid(DartPt1, pDPt9a, P1)

            DrawDartLeg(P0, P1)

            If (udtStyle.NumFWaistDarts = 2) Then
                DrawDartLeg(RDart2, pDPt9b)
                DrawDartLeg(LDart2, pDPt11a)

                Call LocateMid(RDart2, LDart2, P0)

                P0.Y = P0.Y + 0.125

                AddLineBP(RDart2, P0)
                AddLineBP(LDart2, P0)

                Call LocateMid(pDPt9b, pDPt11a, P1)
                DrawDartLeg(P0, P1)

                ' The waist runs from the centre front to the first dart, then between darts, and
                ' finally from the last dart's far leg to the side waist, so the last segment
                ' depends on the dart count.
                AddLineBP(LDart1, RDart2)
            End If

            If (udtStyle.NumFWaistDarts = 2) Then
                AddLineBP(LDart2, FSideWaist)
            Else
                AddLineBP(LDart1, FSideWaist)
            End If

            ' The side curve passes through the turned point 0.25 above the original side hip. The
            ' hip line then drops 1 + HipShape below the side hip, for example 1.5 when HipShape
            ' is 0.5.
            AddArcBP(FSideWaist, pSideHipCurve, FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            Call FilledRectangleMarking(FSideHip)

            ' LegLength is reused here to hold the crotch arc length. Front crotch length is that
            ' arc plus the straight centre-front segment from waist to mid hip.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)

            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            ' Closure 9 draws the centre front as markings only, and CutOnFlyFront is called for
            ' it after the hem is drawn.
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            ' Side seam and inseam are drawn from the turned side points, so they must come after
            ' the pivot steps above.
            DrawPleatedPantsFrontSSInseam(FSideHipBeforeDart, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            ' Hemline 5 draws a cuff only for leg styles 2, 1 and 4; any other leg style under
            ' hemline 5 gets no hem from this routine.
            If (udtStyle.PantsHemline = 5) Then
                Select Case udtStyle.PantLegStyle
                    Case 2 ' Rolled Cuff
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        ' The rolled cuff gets the hip-line bottom and a crotch point moved in by
                        ' 0.75 on X and down by FCrotchExt on Y.
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        Call RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4 ' Straight Leg, and Bootleg
                        ' For straight and boot legs, only dpP0 is passed: it sits at the grain
                        ' plus half the hem width plus KneeCir, at knee depth below the side waist
                        ' raised by SsDrop.
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        Call StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            If (udtMeas.SeatedFigure = True) Then
                Call DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If

            If udtStyle.LClosure = 9 Then Call CutOnFlyFront(CfWaistPt, FMidHip)

            ' Seam allowance is added to the whole front layer only after every outline line is in
            ' place.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, modLayerConstants.colLFront, True)
            End If

            ' The label goes halfway across to the side hip, 4 below the centre-front waist.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"

            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            ' The method name is taken at run time so GeneralError reports which piece failed.
            Dim ProcName As [String] = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws the back for elastic slacks; a wild cut tilts the waist side of the back about the
    ''' side hip before the waist and side are drawn.
    ''' </summary>
    Friend Sub ElasticSlacksBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, _
                BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, _
                FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Call SlackBackPantLength(Ss, Inseam)
        Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        ' BMidSideHip is used only when there is no wild cut, as the middle point of the curved
        ' side from side hip to side waist.
        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        ' gdWildCutAngle is in degrees; the centre-back and side waist points keep their distance
        ' from BSideHip and turn by the negative angle.
        If (udtStyle.WildCut = True) Then
            dAngle = DEG2RAD(gdWildCutAngle)

            LegLength = LINELENGTH(BSideHip, CbWaistPt)
            LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)

            LegLength = LINELENGTH(BSideHip, BSideWaist)
            LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)

            AddLineBP(CbWaistPt, BSideWaist)

            ' Waist length is measured after the tilt, so it follows the moved points.
            gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Select Case udtStyle.LClosure
                ' Closure 15 draws the side seam as markings, and BackSideButtonClosure is called
                ' for it further down.
                Case 15
                    DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    AddLineBP(BSideWaist, BSideHip)
            End Select

        Else
            AddLineBP(CbWaistPt, BSideWaist)

            gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            AddArcBP(BSideHip, BMidSideHip, BSideWaist)
        End If

        Call FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)

        AddLineBP(BSideHip, dpP1)

        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        Call DrawGrainline(dpP0, dpP1)

        If (udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth) Then
            Call DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)

        ' Back crotch length is the crotch arc plus the straight centre-back segment from mid hip
        ' to waist, with LegLength holding the arc.
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, CbWaistPt)

        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        If (udtMeas.SeatedFigure = True) Then
            Call DrawBackHipDart(BSideWaist, BSideHip)
        End If

        If udtStyle.LClosure = 15 Then Call BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        If (udtStyle.PantsHemline = 5) Then
            Select Case udtStyle.PantLegStyle
                Case 2 ' Rolled Cuff
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Call RolledCuff(dpP0, Ss, BCrotchPt, Inseam)
                Case 1, 4 ' Straight Leg, and Bootleg
                    ' Here the two cuff points lie on opposite sides of the grainline, at half the
                    ' hem width less or more KneeCir. Only dpP0 is passed to
                    ' StraightLegRolledCuff.
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            Call DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, modLayerConstants.colLBack, True)
        End If

        ' Example: a body width of 10 puts the label at X = -8, 2 below the centre-back waist.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Back"

        DrawText(dpP0, 112)

        ' SeparatePieces is given layer 112 and an X equal to the front side hip, so the back
        ' piece is processed against the front width computed by GetPantDimensions.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a hip-hugger front with a curved side from waist to hip and a straight waist, without
    ''' pleats or darts.
    ''' </summary>
    Friend Sub HipHuggers()
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                         FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
                         FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                         FDart, BDart, SDart)
            Call SlackFrontPantLength(Ss, Inseam)
            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' The side curve bulges through a point 0.25 above the side hip on the same vertical.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25

            AddArcBP(FSideWaist, dpP1, FSideHip)
            AddLineBP(FSideWaist, CfWaistPt)

            ' Front waist length is the straight side-waist to centre-front distance.
            gdFWaistLength = LINELENGTH(FSideWaist, CfWaistPt)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)

            AddLineBP(FSideHip, dpP1)

            Call FilledRectangleMarking(FSideHip)

            If (udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth) Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            Call DrawGrainline(dpP0, dpP1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)

            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            ' Closure 15 adds the side button closure here, but the side is still drawn as the arc
            ' above rather than as markings.
            If udtStyle.LClosure = 15 Then Call FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            If (udtStyle.PantsHemline = 5) Then
                Select Case udtStyle.PantLegStyle
                    Case 2 ' Rolled Cuff
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        Call RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4 ' Straight Leg, and Bootleg
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        Call StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            If (udtMeas.SeatedFigure = True) Then
                Call DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If

            If udtStyle.LClosure = 9 Then Call CutOnFlyFront(CfWaistPt, FMidHip)

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, modLayerConstants.colLFront, True)
            End If

            dpP0.X = FSideHip.X / 2
            ' The label sits 5 below the centre-front waist, one lower than on the other fronts.
            dpP0.Y = CfWaistPt.Y - 5
            gsPieceName = "Front"

            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim ProcName As [String] = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws the hip-hugger back the same way as its front: curved side from waist to hip through a
    ''' point 0.25 above the hip, straight waist to centre back.
    ''' </summary>
    Friend Sub HipHuggersBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, modLayerConstants.colLBack)
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, _
                BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, _
                FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Call SlackBackPantLength(Ss, Inseam)
        Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25

        AddArcBP(BSideWaist, dpP1, BSideHip)
        AddLineBP(BSideWaist, CbWaistPt)

        ' Back waist length is taken before any closure or seam drawing uses the waist points.
        gdBWaistLength = LINELENGTH(BSideWaist, CbWaistPt)

        Call FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)

        AddLineBP(BSideHip, dpP1)

        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        Call DrawGrainline(dpP0, dpP1)

        If (udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth) Then
            Call DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)

        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, CbWaistPt)

        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        If udtStyle.LClosure = 15 Then Call BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        If (udtStyle.PantsHemline = 5) Then
            Select Case udtStyle.PantLegStyle
                Case 2 ' Rolled Cuff
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Call RolledCuff(dpP0, Ss, BCrotchPt, Inseam)
                Case 1, 4 ' Straight Leg, and Bootleg
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            Call DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, modLayerConstants.colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Back"

        DrawText(dpP0, 112)

        ' As for the elastic back, the layer is separated using the front side-hip X.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a pull-on front: the side goes straight up from the side hip, and the waist is
    ''' straight or slightly curved depending on the waist heights.
    ''' </summary>
    Friend Sub PullOnPantsFront()
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
                         FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
                         FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, _
                         FDart, BDart, SDart)
            Call SlackFrontPantLength(Ss, Inseam)
            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' Moving the side waist over the side hip makes the side seam vertical; all later uses
            ' of FSideWaist see this moved point.
            FSideWaist.X = FSideHip.X
            ' Heights are compared at three decimals, so 10.0004 and 10.0001 both round to 10.000
            ' and give a straight waist.
            If Math.Round(CfWaistPt.Y, 3) = Math.Round(FSideWaist.Y, 3) Then
                Call AddLineBP(CfWaistPt, FSideWaist)
                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            Else
                ' When the heights differ, the waist arc passes through X = -3, 0.01 below the
                ' centre-front height, and its arc length becomes the waist length.
                dpP1.X = -3
                dpP1.Y = CfWaistPt.Y - 0.01
                Call AddArcBP(CfWaistPt, dpP1, FSideWaist)
                gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)
            End If
            Select Case (udtStyle.LClosure)
                Case 15
                    Call DrawMarkings(FSideWaist, FSideHip)
                Case Else
                    Call AddLineBP(FSideWaist, FSideHip)
            End Select
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)

            AddLineBP(FSideHip, dpP1)

            Call FilledRectangleMarking(FSideHip)

            If (udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth) Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            Call DrawGrainline(dpP0, dpP1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)

            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            If udtStyle.LClosure = 15 Then Call FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            If (udtStyle.PantsHemline = 5) Then
                Select Case udtStyle.PantLegStyle
                    Case 2 ' Rolled Cuff
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        Call RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4 ' Straight Leg, and Bootleg
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        Call StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            ' A seated figure gets both a front hip dart and a crotch tuck, in that order.
            If (udtMeas.SeatedFigure = True) Then
                Call DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            If (udtMeas.SeatedFigure = True) Then
                Call DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If

            If udtStyle.LClosure = 9 Then Call CutOnFlyFront(CfWaistPt, FMidHip)

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, modLayerConstants.colLFront, True)
            End If

            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"

            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim ProcName As [String] = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

End Module
