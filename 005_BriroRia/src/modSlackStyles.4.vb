' Draws slack pattern pieces onto the active CAD drawing: a princess-seam front split into front
' and side-front pieces, a matching back and side-back pair, and a one-piece contour front. Each
' routine first fills the module-level waist, hip, crotch, side-seam, inseam and knee points
' through GetPantDimensions and the length and knee helpers, then places the dart that becomes the
' princess line, then adds lines, arcs and markings on numbered layers. Branches are chosen by
' udtStyle, udtSetting and udtMeas, and measured lengths are kept in globals such as
' gdFWaistLength and gdFCrotchLength. The princess routines finish by moving pieces apart with
' SeparatePieces, and the back routine stores the offsets it uses in gdBackXOffset and
' gdSideBackXOffset.
Imports BriroRia.modStructures

Partial Module modSlackStyles
 ' Module Private
    
     ' module private

    Friend Sub PrincessSeamPantFront()
        '**************************************************************************************
        'This function is used to draw the princess seam pants front in the scheme of the direct
        'pant design method
        '**************************************************************************************
        '  changed variable names to cross-reference with formulas page
        '**************************************************************************************
        Try

            ' Every point and width used below comes from this call and the two after it, so they
            ' must run before any dart or line is placed; later steps only read the values these
            ' calls leave in the shared points.
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip,
                                  BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
                                  FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
                                  FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            '**************************
            'Calculate Inseam and Ss
            '**************************
            SlackFrontPantLength(Ss, Inseam)
            ' The knee points produced here are used only when the finished length reaches below
            ' the knee, and they are passed on to the side seam and inseam routine near the end.
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            '**************************
            ' Calculate dart
            '**************************
            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)

            ' Only garment type 5 resets the dart legs here; every other garment type keeps the
            ' points CalcOneFrontPantDartPoint produced, apart from the LWaist 3 change below.
            If giGarmentType = 5 Then

                If udtStyle.ULength = 0 Then

                    GetFrontDartPoint(DartPt1, dpP0)

                    ' The width is halved and placed on both sides of DartPt1.X; for example a
                    ' width of 1.5 puts RDart1 at DartPt1.X + 0.75 and LDart1 at DartPt1.X - 0.75.
                    Dim ShDartWidth As Double = GetFrontDartWidth(FWaist, Math.Abs(FSideHip.X))

                    ' half dart width is actual width of new dart
                    If ShDartWidth <> 0 Then ShDartWidth = ShDartWidth / 2

                    RDart1.X = DartPt1.X + ShDartWidth
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = DartPt1.X - ShDartWidth
                    LDart1.Y = RDart1.Y

                    ' The dart point sits LFDartLength below the center front waist, since Y
                    ' decreases downward in this drawing.
                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

                ElseIf udtStyle.ULength = 3 Then

                    ' ULength 3 takes the dart leg X positions from the stored empire dart points
                    ' rather than from a computed width.
                    GetFrontDartPoint(DartPt1, dpP0)
                    RDart1.X = gdpEmpireFRDart.X
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = gdpEmpireFLDart.X
                    LDart1.Y = RDart1.Y
                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

                Else

                    ' Locate places RDart1 along the waist from center front by FDartPosition;
                    ' both legs and the point then share that X, so the dart has no width and the
                    ' princess seam runs straight down from the waist.
                    Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition,
                            RDart1)

                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = RDart1.X
                    LDart1.Y = RDart1.Y
                    DartPt1.X = RDart1.X
                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

                End If

            End If

            ' LWaist 3 collapses both dart legs onto the dart point X so the waist takes no dart
            ' uptake, and pins center front at X = 0.
            If udtStyle.LWaist = 3 Then
                RDart1.X = DartPt1.X
                LDart1.X = DartPt1.X
                CfWaistPt.X = 0
            End If

            ' FMidSideHip, 0.25 above the side hip, is the middle point of the curved side seam
            ' drawn when WaistFit is not 3.
            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25

            FCenterHem.X = RDart1.X
            FCenterHem.Y = Ss.Y

            '**************************
            ' Draw front piece
            '**************************
            gActiveCAD.SetLayer(-1, 108)
            ' Layer 108 holds the front piece and layer 109 the side front; AddSeams and
            ' SeparatePieces later act on these layer numbers.
            gActiveCAD.SetColor(-1, colLFront)

            ' LWaist 3 and 10 draw a casing; otherwise the front piece waist runs only from center
            ' front to RDart1, while gdFWaistLength records the full center front to side waist
            ' distance.
            Select Case udtStyle.LWaist

                Case 3, 10
                    DrawPantsGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, LDart1, FSideHip)

                Case Else
                    AddLineBP(CfWaistPt, RDart1)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            End Select

            ' Layer and color are set again so the dart line lands on the front layer whichever
            ' waist branch ran.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            ' LegLength is reused as scratch here: the crotch curve length is added to the
            ' straight center front, e.g. 7 + 4.5 gives a gdFCrotchLength of 11.5.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            ' LClosure 9 draws the center front as markings instead of a cut line; CutOnFlyFront
            ' adds the fly near the end.
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)

            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y

            ' This vertical line from the dart point to the Ss level is the princess seam edge of
            ' the front piece; the same line is drawn again on layer 109 for the side front.
            AddLineBP(DartPt1, dpP1)

            '************************************************
            '  Add Kneeline (for all top ss point styles)
            '************************************************

            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then

                ' The knee line is drawn only when PantsFinLength exceeds KneeDepth minus
                ' gdCrotchDepth; its height is KneeDepth below the side waist raised by SsDrop,
                ' e.g. side waist Y 0, KneeDepth 22, SsDrop 0.5 gives Y -21.5.
                dpP0.X = DartPt1.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                DrawKneeline(dpP0, InseamAtKnee)
                ' gdFKneeWidth starts with the front piece span and the side front span is added
                ' to it below.
                gdFKneeWidth = LINELENGTH(dpP0, InseamAtKnee)

            End If

            'Draw Grainline
            dpP0.X = DartPt1.X + 1
            ' The front grainline sits 1 to the right of the princess line and runs from hip depth
            ' down to 2 above the Ss level.
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth

            dpP1.X = dpP0.X
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            '******************************************
            '  draw front hip dart marking for seats
            '******************************************

            If udtMeas.SeatedFigure Then

                ' For a seated figure a dart center line is drawn across the hip level between the
                ' crotch side and the princess line, with markings 0.5 above and 0.5 below it.
                dpP0.X = FMidHip.X
                dpP0.Y = FSideHip.Y

                dpP1.X = DartPt1.X
                dpP1.Y = FSideHip.Y

                DrawDartCenter(dpP0, dpP1)

                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y + 0.5

                dpP1.X = FMidHip.X
                dpP1.Y = FSideHip.Y + 0.5

                DrawMarkings(dpP0, dpP1)

                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y - 0.5

                dpP1.X = FMidHip.X
                dpP1.Y = FSideHip.Y - 0.5

                DrawMarkings(dpP0, dpP1)

            End If
            '***********************
            ' Draw side front piece
            '***********************
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)

            ' Only these waist styles draw a side front waist line; styles 3 and 10 get theirs
            ' from the casing routine, and any other style draws none here.
            Select Case udtStyle.LWaist
                Case 1, 2, 4, 6, 9
                    AddLineBP(FSideWaist, LDart1)
            End Select

            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            ' WaistFit 3 gives a straight side seam to the hip, drawn as markings when LClosure 15
            ' adds a side button closure; other fits use the arc through FMidSideHip.
            Select Case udtStyle.WaistFit
                Case 3
                    Select Case udtStyle.LClosure
                        Case 15
                            DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            AddLineBP(FSideWaist, FSideHip)

                    End Select
                Case Else
                    AddArcBP(FSideWaist, FMidSideHip, FSideHip)

            End Select
            FilledRectangleMarking(FSideHip)

            ' The side seam continues 1 + HipShape below the hip, e.g. HipShape 0.5 ends it 1.5
            ' below; a Side Placket draws this part as markings.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)

            If udtStyleText.LStyle = "Side Placket" Then
                DrawMarkings(FSideHip, dpP1)
            Else
                AddLineBP(FSideHip, dpP1)
            End If

            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y

            AddLineBP(DartPt1, dpP1)


            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then

                ' The side front share of the knee line runs from the side seam knee point to the
                ' princess line and is added to gdFKneeWidth.
                dpP1.X = DartPt1.X
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(SsAtKnee, dpP1)
                gdFKneeWidth += LINELENGTH(SsAtKnee, dpP1)

            End If

            'Draw Grainline
            dpP0.X = FSideHip.X + (FGrain - 2)
            ' The side front grainline is placed FGrain - 2 from the side hip X, measured
            ' independently of the front piece grainline.
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth

            dpP1.X = FSideHip.X + (FGrain - 2)
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(DartPt1, FSideHip)

            '***************************************************
            '   Added Pocket Markings
            '***************************************************

            If udtStyleText.LStyle = "Side Placket" Then
                FrontSideseamPlacket(FSideWaist, Ss)
            End If

            If udtStyle.LClosure = 15 Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            ' The leg side seam and inseam are drawn from the knee height computed earlier; a
            ' separate hemline follows only for leg styles 1, 2 and 5.
            DrawPrincessPantsFrontSSInseam(DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5
                    ' We have to draw a hemline for the thigh shaped legs so the point
                    ' is computed at the hip and the hem line at the bottom of the leg
                    DrawPrincessPantsFrontHemline(DartPt1, Ss, FSideHip, Inseam, FCrotchExt, FCrotchPt)
            End Select

            ' gsPieceName is assigned right before each text call; both labels sit 1 below the
            ' dart point depth.
            dpP0.X = FSideHip.X + (FGrain + 0.5)
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Side Front"
            DrawText(dpP0, 109)

            '******************************************
            '  draw front hip dart marking for seats
            '******************************************

            If udtMeas.SeatedFigure Then
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If
            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            ' Seam allowances are added per layer only when SeamAll is positive, after all lines
            ' of both pieces exist.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            ' For garment type 5 both pieces are moved by the same Y, chosen by ULength: 1 or 3
            ' gives -(CfWaistPt.Y + 3), 2 gives -(CfWaistPt.Y + 7), others -CfWaistPt.Y; with
            ' CfWaistPt.Y = 10 and ULength 2 that is -17.
            If giGarmentType = 5 Then

                Select Case udtStyle.ULength
                    Case 1, 3
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 2
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case Else
                        dpP0.Y = -CfWaistPt.Y
                End Select

                dpP0.X = 0

                SeparatePieces(108, dpP0)

                ' The side front is shifted 4 to the left of the front, at the same Y.
                dpP0.X = -4
                SeparatePieces(109, dpP0)

                ' gdSloperYOffset keeps the plain waist offset regardless of which ULength case
                ' set dpP0.Y.
                gdSloperYOffset = -CfWaistPt.Y

                ' With ULength 0 the two pieces are moved from layers 108 and 109 to 100 and 102.
                If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(108, 100)
                If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(109, 102)

            Else

                ' Outside garment type 5 the front piece stays in place and only the side front
                ' moves 4 to the left.
                dpP0.X = -4
                dpP0.Y = 0
                SeparatePieces(109, dpP0)

            End If

        Catch ex As Exception
            ' Any exception ends the remaining drawing steps and is passed to GeneralError with
            ' this method's name.
            Dim procName As String
            procName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Mirrors the front routine for the back and side back pieces on layers 112 and 113; it has no
    ''' Try block, so an exception here reaches the caller.
    ''' </summary>
    Friend Sub PrincessSeamPantBack()
        '**************************************************************************************
        'This function draws the princess seam pant back in the scheme of the direct design
        'methods
        '
        '      Modified to draw more waistline styles.
        '
        '      Added LClosure = 15 stuff
        '**************************************************************************************
        '  changed variable names to cross-reference with formulas page
        '  changed some variable draw to calls to back-spec routines
        '**************************************************************************************

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip,
                                  BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
                                  FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
                                  FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        '**************************
        'Calculate Inseam and Ss
        '**************************
        SlackBackPantLength(Ss, Inseam)
        ' The back knee points feed both knee line segments and the side seam and inseam routine
        ' below.
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        '**************************
        ' Calculate dart
        '**************************

        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)

        ' As on the front, only garment type 5 repositions the dart; the back version measures
        ' from LDart1 because the back center lies on the negative X side.
        If giGarmentType = 5 Then

            If udtStyle.ULength = 0 Then

                GetBackDartPoint(DartPt1, dpP0)
                ' The hip argument is measured from gdBodyWidth because the back side hip is
                ' placed relative to a back center near -gdBodyWidth.
                Dim ShDartWidth As Double = GetBackDartWidth(BWaist, gdBodyWidth - Math.Abs(BSideHip.X))

                ' half dart width is actual width of new dart
                If ShDartWidth <> 0 Then ShDartWidth = ShDartWidth / 2

                LDart1.X = DartPt1.X - ShDartWidth
                LDart1.Y = CbWaistPt.Y
                RDart1.X = DartPt1.X + ShDartWidth
                RDart1.Y = LDart1.Y

                DartPt1.Y = LDart1.Y - udtSetting.LBDartLength

            ElseIf udtStyle.ULength = 3 Then

                GetBackDartPoint(DartPt1, dpP0)
                RDart1.X = gdpEmpireBRDart.X
                RDart1.Y = CbWaistPt.Y
                LDart1.X = gdpEmpireBLDart.X
                LDart1.Y = RDart1.Y
                DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

            Else

                ' Locate places LDart1 from center back toward the side waist by BDartPosition;
                ' all three dart points then share that X, so the princess line runs straight
                ' down.
                Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition,
                       LDart1)

                LDart1.Y = CbWaistPt.Y
                RDart1.X = LDart1.X
                RDart1.Y = LDart1.Y
                DartPt1.X = RDart1.X
                DartPt1.Y = LDart1.Y - udtSetting.LBDartLength

            End If

        End If

        ' LWaist 3 removes the dart width and sets center back at -gdBodyWidth, mirroring center
        ' front at 0.
        If udtStyle.LWaist = 3 Then
            RDart1.X = DartPt1.X
            LDart1.X = DartPt1.X
            CbWaistPt.X = -gdBodyWidth
        End If

        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        BCenterHem.X = LDart1.X
        BCenterHem.Y = Ss.Y

        '**************************
        ' Draw back piece
        '**************************
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' The back piece waist runs from center back to LDart1; the side back uses RDart1, the
        ' reverse of the front, since the back is drawn mirrored.
        Select Case udtStyle.LWaist

            Case 3, 10
                DrawPantsGoredBackCasing(CbWaistPt, BSideWaist, LDart1, RDart1, BSideHip)

            Case Else
                AddLineBP(CbWaistPt, LDart1)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        End Select

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        AddLineBP(LDart1, DartPt1)

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y

        AddLineBP(DartPt1, dpP1)

        '************************************************
        '  Add Kneeline
        '************************************************
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then

            dpP1.X = DartPt1.X
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            ' The back piece share of the knee line sets gdBKneeWidth and the side back share is
            ' added to it further down.
            DrawBackKneeline(InseamAtKnee, dpP1)
            gdBKneeWidth = LINELENGTH(dpP1, InseamAtKnee)

        End If

        ' gdBCrotchLength is the straight center back plus the crotch curve, with LegLength again
        ' used as scratch.
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        ' The two back grainlines sit at BGrain + 2 and BGrain - 2 left of the side hip, 4 apart,
        ' and start at hip level rather than at hip depth below the waist.
        dpP0.X = BSideHip.X - (BGrain + 2)
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X - (BGrain + 2)
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        '***********************
        ' Draw side back piece
        '***********************
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        ' Only waist styles 1, 2, 4, 6 and 9 draw a side back waist line; 3 and 10 come from the
        ' casing routine.
        Select Case udtStyle.LWaist
            Case 1, 2, 4, 6, 9
                AddLineBP(BSideWaist, RDart1)
        End Select

        Select Case udtStyle.WaistFit
            Case 3
                Select Case udtStyle.LClosure
                    Case 15
                        DrawMarkings(BSideWaist, BSideHip)
                    Case Else
                        AddLineBP(BSideWaist, BSideHip)
                End Select
            Case Else
                AddArcBP(BSideWaist, BMidSideHip, BSideHip)

        End Select
        FilledRectangleMarking(BSideHip)
        AddLineBP(RDart1, DartPt1)
        ' The side back dart point is marked with a rectangle.
        FilledRectangleMarking(DartPt1)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)

        If udtStyleText.LStyle = "Side Placket" Then
            DrawMarkings(BSideHip, dpP1)
        Else
            AddLineBP(BSideHip, dpP1)
        End If

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y

        AddLineBP(DartPt1, dpP1)

        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then

            dpP0.X = DartPt1.X
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            DrawBackKneeline(SsAtKnee, dpP0)
            gdBKneeWidth += LINELENGTH(dpP0, SsAtKnee)

        End If

        dpP0.X = BSideHip.X - (BGrain - 2)
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X - (BGrain - 2)
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        '***************************************************
        '   Added Pocket Markings
        '***************************************************

        If udtStyleText.LStyle = "Side Placket" Then
            BackSideseamPlacket(BSideWaist, Ss)
        End If

        If udtStyle.LClosure = 15 Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        DrawPrincessPantsBackSSInseam(DartPt1, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                ' We have to draw a hemline for the thigh shaped legs so the point
                ' is computed at the hip and the hem line at the bottom of the leg
                DrawPrincessPantsBackHemline(DartPt1, Ss, Inseam, BSideHip)
        End Select


        '******************************************
        '  draw back hip dart marking for seats
        '******************************************

        If udtMeas.SeatedFigure Then
            DrawBackHipDart(BSideWaist, BSideHip)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)

        ' Labels sit 4 below the back waist; with gdBodyWidth 10 they land at X -9 for the back
        ' and -6 for the side back.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Side Back"
        DrawText(dpP0, 113)

        ' The garment type 5 Y offsets use the front's CfWaistPt.Y so the back lines up with the
        ' front pieces; for ULength 0 the side back goes to whatever gdSideBackXOffset already
        ' held.
        If giGarmentType = 5 Then

            Select Case udtStyle.ULength
                Case 1, 3
                    dpP0.X = gdBackXOffset - 3
                    dpP0.Y = -(CfWaistPt.Y + 3)
                    gdSideBackXOffset = gdBackXOffset
                Case 2
                    dpP0.X = gdBackXOffset - 3
                    dpP0.Y = -(CfWaistPt.Y + 7)
                    gdSideBackXOffset = gdBackXOffset
                Case Else
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -CfWaistPt.Y
            End Select

            SeparatePieces(112, dpP0)
            dpP0.X = gdSideBackXOffset
            SeparatePieces(113, dpP0)
            If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(112, 104)
            If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(113, 105)

        Else

            ' Outside garment type 5 the pieces are placed relative to the side hip, e.g.
            ' FSideHip.X 9 puts the back at 4 and the side back at 6, and both offsets are stored
            ' for later use.
            dpP0.X = FSideHip.X - 5
            dpP0.Y = 0
            SeparatePieces(112, dpP0)

            gdBackXOffset = dpP0.X

            dpP0.X = FSideHip.X - 3
            dpP0.Y = 0
            SeparatePieces(113, dpP0)

            gdSideBackXOffset = dpP0.X
        End If

    End Sub

    ''' <summary>
    ''' Draws the one-piece contour front on layer 108, with the leg shaped from the hip through the
    ''' knee to a flared or tapered hem.
    ''' </summary>
    Friend Sub ContourPantFront()
        '**************************************************************************************
        'This routine draws the front contour pant
        'Modified to draw ALL waist styles. No longer limits the style to straight waistlines.
        '**************************************************************************************
        '  changed variable names to cross-reference with formulas page
        '  updated centerfront hem to account for PantsFinLength
        '                     to account for ULength options
        '                     to add gdSloperYOffset for skirt combine function
        '  add updates for french fly pants and mens suit pant styling
        '**************************************************************************************

        Try


            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip,
                                  BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
                                  FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
                                  FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            '**************************
            'Calculate Inseam and Ss
            '**************************
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            '**************************
            ' Calculate front piece
            '**************************

            Select Case udtStyle.NumFWaistDarts
                ' Only the no-dart case sets gdFWaistLength here; counts 1 to 3 go to the dart
                ' routines and any other count draws no waist line.
                Case 0
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case 1
                    DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                Case 2
                    DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case 3
                    DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
            End Select

            ' The side seam curves from waist to hip through a point 0.25 above the side hip.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25

            AddArcBP(FSideWaist, dpP1, FSideHip)

            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)

            AddLineBP(FSideHip, dpP1)

            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then

                ' Here the whole knee line is drawn at once, from the inseam knee point to the
                ' side seam knee point.
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)

            End If

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y

            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)

            End Select
            ' The crotch length is the straight center front plus the curve length held in
            ' LegLength.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            '   Added knee circumference for tapered pants
            '   added flare option if button pressed
            '   added PantFlare with PantHalfFlare
            '    tightens pant legs with negative PantFlare
            dpP0.X = FSideHip.X
            ' The side seam knee point lies FGrain - FHem/2 - KneeCir from the side hip; e.g.
            ' FSideHip.X 1, FGrain 5, FHem 8, KneeCir 0.5 puts it at 1.5, and the inseam knee
            ' point below at 10.5.
            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)

            dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
            dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            ' Ss is turned about the knee point by minus the angle INCHtoRAD gives for half of
            ' PantFlare, keeping its distance; Ss is also the last argument, and the lines after
            ' use Ss after this call.
            dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
            LegLength = LINELENGTH(Ss, dpP0)
            LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
            AddLineBP(dpP0, Ss)

            ' The inseam runs from the crotch extension to the knee through a point 0.25 above
            ' knee height.
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y

            dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25

            dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
            dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            AddArcBP(dpP0, dpP1, dpP2)

            dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            ' The inseam hem point is turned by the same angle with the opposite sign, so the two
            ' hem ends swing in opposite directions and a negative PantFlare narrows the leg.
            dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
            LegLength = LINELENGTH(Inseam, dpP1)
            LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
            AddLineBP(Inseam, dpP1)

            ' The hem is an arc from the turned Ss to the turned Inseam through a point 1 left of
            ' and 0.5 above Inseam.
            dpP1.X = Inseam.X - 1
            dpP1.Y = Inseam.Y + 0.5
            AddArcBP(Ss, dpP1, Inseam)

            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(FMidHip, FSideHip)

            '******************************************
            '  draw front hip dart marking for seats
            '******************************************

            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)
            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            ' The label goes halfway between center front and the side hip, 1 below the dart
            ' depth.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)


        Catch ex As Exception
            Dim procName As String
            procName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub


End Module
