' Drafts a one-piece pair of boyfriend slacks with no side seam on the active CAD drawing. It also
' holds the knee-line and hip-dart helpers those pants use, plus a crotch-tuck marker. The front
' routine draws on layer 108 and then calls the back routine, which draws on layer 112, shifts the
' back with SeparatePieces and moves its entities onto layer 108 so both halves end up as one
' piece. Many routines here use the module-level points dpP0, dpP1, DartPt1 and DartPoint and the
' value LegLength as scratch space, so whatever one call leaves in them is overwritten by the
' next. The back helpers mirror the front ones: X offsets and rotations have their signs reversed.
Option Strict Off
Option Explicit On

Imports System.Math
Imports GarviNia.modFunctionCalls
Imports GarviNia.modCalc

Partial Module modSlackStyles
    ''' <summary>
    ''' Draws the front half and then the back half; the back call comes at the end of this Try, so
    ''' an exception from the back routine is caught and reported here under this routine's name.
    ''' </summary>
    Friend Sub NoSideseamBoyfriendSlacksFront()
        Try
            ' Layer 108 and the front colour are set before any geometry is added, because
            ' AddSeams below is given this same layer and colour.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' Recomputes the shared pant reference points from the current measurements; the back
            ' routine calls this again, so both halves start from the same values.
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            ' Must run before GetFrontKneeLine, which reads the Ss and Inseam points passed here.
            BoyfriendFrontPantLength(Ss, Inseam, FSideHip, FHem, FCrotchExt, FCrotchPt)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' The waist treatment is chosen by code: 3 and 12 are casings, 7 and 9 are a plain
            ' waist, 8 is elastic with darts, and any other code is drawn by its front dart count.
            Select Case udtStyle.LWaist
                Case 3, 12
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 7, 9
                    ' For a seated figure with a front drop, the waist is built as two arcs that
                    ' meet at the waist midpoint dpP0. Each arc is shaped by a point 0.25 beyond
                    ' its own end at the same height, and gdFWaistLength is the sum of the two arc
                    ' lengths.
                    If udtMeas.SeatedFigure And udtSetting.CfDrop > 0 Then
                        LocateMid(CfWaistPt, FSideWaist, dpP0)
                        dpP1.X = FSideWaist.X + 0.25
                        dpP1.Y = FSideWaist.Y
                        AddArcBP(FSideWaist, dpP1, dpP0)
                        gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)
                        dpP1.X = CfWaistPt.X - 0.25
                        dpP1.Y = CfWaistPt.Y
                        AddArcBP(CfWaistPt, dpP1, dpP0)
                        gdFWaistLength = gdFWaistLength + LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                    Else
                        AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
                Case 8
                    DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else
                    ' A dart count outside 0 to 3 matches no case, so nothing is drawn for the
                    ' waist here.
                    Select Case udtStyle.NumFWaistDarts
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
            End Select
            ' Knee depth minus crotch depth is how far the knee sits below crotch level. For
            ' example, KneeDepth 23 and gdCrotchDepth 10 give 13, so a finished length of 12 draws
            ' no knee line and leaves gdFKneeWidth unchanged.
            If (udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth) Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                ' Measures whatever DrawKneeline leaves in the shared dpP0 and dpP1.
                gdFKneeWidth = LINELENGTH(dpP0, dpP1)
            End If
            ' LegLength briefly holds the length of the crotch curve, which runs from mid-hip
            ' through mid-crotch to the crotch point; it is reused for other values later.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)
            ' The front crotch length is the straight centre-front segment from waist to mid-hip
            ' plus the curve just measured.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            DrawBoyfriendPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FHem, Ss, Inseam)
            DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            ' Seam allowances are added only to front-layer entities, and only when SeamAll is
            ' positive.
            If (udtSetting.SeamAll > 0) Then AddSeams(108, colLFront, True)
            ' The back draft is called last, so the front entities already exist when the back
            ' routine relabels layers.
            NoSideseamBoyfriendSlacksBack()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Has no Try of its own, so any error goes to the caller's handler. It draws on layer 112 in
    ''' the back colour and finishes by merging the back into the front layer.
    ''' </summary>
    Friend Sub NoSideseamBoyfriendSlacksBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        ' Unlike the front version, this takes no crotch extension point.
        BoyfriendBackPantLength(Ss, Inseam, BSideHip, BHem, BSideWaist)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        ' Unlike the front, code 4 gets a plain straight waist here, while codes 7 and 9 fall
        ' through to the back dart count.
        Select Case udtStyle.LWaist
            Case 3, 12
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 4
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case 8
                ' WildCut switches to the dart variants that also take the centre-back waist
                ' point.
                If (udtStyle.WildCut) Then
                    DrawWildCutElasticPantBackDarts(BSideWaist, CbWaistPt)
                Else
                    DrawElasticPantBackDarts(BSideWaist)
                End If
            Case Else
                ' A back dart count of 0, or any value outside 1 to 3, draws no waist line here.
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        If (udtStyle.WildCut) Then
                            DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                        Else
                            DrawOneBackPantDart()
                        End If
                    Case 2
                        If (udtStyle.WildCut) Then
                            DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                        Else
                            DrawTwoBackPantDarts()
                        End If
                    Case 3
                        If (udtStyle.WildCut) Then
                            DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                        Else
                            DrawThreeBackPantDarts(BSideWaist)
                        End If
                End Select
        End Select
        ' Same knee-level test as the front, with the width stored in gdBKneeWidth.
        If (udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth) Then
            DrawKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(dpP0, dpP1)
        End If
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        ' Drawn from mid-hip to the waist, the reverse direction of the front, but the crotch
        ' length sum is built the same way.
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        DrawBoyfriendPantsBackSSInseam(BSideHip, BSideWaist, BCrotchPt, BHem, Ss, Inseam)
        DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        ' The grainline runs straight down the X of the front side hip, where front and back join
        ' without a seam. Y falls going down the leg (knee Y is waist Y minus knee depth), so the
        ' line stops 2 units above the hem side point.
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y
        dpP1.X = FSideHip.X
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)
        If (udtSetting.SeamAll > 0) Then AddSeams(112, colLBack, True)
        ' The label is placed to the left of the body, at an X of 6 less than the negated body
        ' width, and 4 units below the centre-back waist.
        dpP0.X = -(gdBodyWidth - 6)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Front and Back"
        DrawText(dpP0, 112)
        ' LegLength is reused as the horizontal shift for the back piece: the difference of the
        ' absolute side-hip X values. For example, BSideHip.X of -11 and FSideHip.X of 9 give 2. Y
        ' stays 0, so the move is horizontal only.
        LegLength = Abs(BSideHip.X) - Abs(FSideHip.X)
        dpP0.X = LegLength
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
        ' Walks every entity from First until Next returns False, re-applying layer 108 and the
        ' front colour to the entities already on 108.
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal = True
            lLayer = gActiveCAD.GetLayer(EHandle)
            If (lLayer = 108) Then
                gActiveCAD.SetLayer(EHandle, 108)
                gActiveCAD.SetColor(EHandle, colLFront)
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop
        ' A second full pass moves every layer-112 entity onto layer 108 with the front colour, so
        ' after this routine the back no longer sits on its own layer.
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal = True
            lLayer = gActiveCAD.GetLayer(EHandle)
            If (lLayer = 112) Then
                gActiveCAD.SetLayer(EHandle, 108)
                gActiveCAD.SetColor(EHandle, colLFront)
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop
    End Sub
    ''' <summary>
    ''' Fills SsAtKnee and InseamAtKnee, the ByRef outputs, for the front leg. The method depends on
    ''' leg style and style name; only the two knee points and the scratch points dpP0 and dpP1
    ''' change.
    ''' </summary>
    Friend Sub GetFrontKneeLine(ByVal FSideWaist As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d, ByVal FCrotchPt As modStructures.Point2d, ByVal FGrain As Double, ByVal FHem As Double, ByVal Ss As modStructures.Point2d, ByVal Inseam As modStructures.Point2d, ByRef SsAtKnee As modStructures.Point2d, ByRef InseamAtKnee As modStructures.Point2d)
        Dim d As Double
        d = udtSetting.KneeDepth
        Select Case udtStyle.PantLegStyle
            Case 2
                Select Case udtStyleText.LStyle
                    ' For these style names, the side knee point lies KneeDepth along the line
                    ' from side waist to hem side point, and the inseam knee point takes the hem
                    ' inseam X at that same height.
                    Case "Boyfriend", "No Ss Boyfriend", "Churidaar Pants"
                        Locate(FSideWaist, Ss, d, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        ' Here measuring starts from a point 1 + HipShape below the side hip, so
                        ' the distance drops by HipDepth + 1. The inseam knee point is where the
                        ' horizontal through the side knee point, reaching to X = 0, meets the
                        ' crotch-to-hem inseam line.
                        d = udtSetting.KneeDepth - (udtSetting.HipDepth + 1)
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        Locate(dpP1, Ss, d, SsAtKnee)
                        dpP0.X = 0
                        dpP0.Y = SsAtKnee.Y
                        FindInt(SsAtKnee, dpP0, FCrotchPt, Inseam, InseamAtKnee)
                End Select
            Case 4
                Select Case udtStyleText.LStyle
                    Case "Culottes"
                        ' The knee is centred on the grain X (FSideHip.X + FGrain) and spans the
                        ' hem width plus KneeCir on each side. For example, FSideHip.X -10, FGrain
                        ' 5, FHem 9 and KneeCir 1 give -10.5 and 0.5, a width of 11.
                        SsAtKnee.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                        SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        ' The height comes from Locate, but the side X is then forced to the
                        ' side-hip X, which keeps the side line vertical down to the knee.
                        Locate(FSideWaist, Ss, d, SsAtKnee)
                        SsAtKnee.X = FSideHip.X
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                End Select
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Boyfriend", "No Ss Boyfriend", "Churidaar Pants"
                        Locate(FSideWaist, Ss, d, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        ' Same grain-centred knee as the culottes case above, used for every style
                        ' not named in the list.
                        SsAtKnee.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                        SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                        InseamAtKnee.Y = SsAtKnee.Y
                End Select
        End Select
        ' Leg style 1 shifts both knee points toward lower X by PantHemMove, after every other
        ' case has set them.
        Select Case udtStyle.PantLegStyle
            Case 1
                SsAtKnee.X = SsAtKnee.X - udtSetting.PantHemMove
                InseamAtKnee.X = InseamAtKnee.X - udtSetting.PantHemMove
        End Select
    End Sub
    ''' <summary>
    ''' Back counterpart of GetFrontKneeLine with the same case structure. Grain and hem offsets are
    ''' mirrored, so the side knee point lies at the larger X and the inseam knee point at the
    ''' smaller.
    ''' </summary>
    Friend Sub GetBackKneeLine(ByVal BSideWaist As modStructures.Point2d, ByVal BSideHip As modStructures.Point2d, ByVal BCrotchPt As modStructures.Point2d, ByVal BGrain As Double, ByVal BHem As Double, ByVal Ss As modStructures.Point2d, ByVal Inseam As modStructures.Point2d, ByRef SsAtKnee As modStructures.Point2d, ByRef InseamAtKnee As modStructures.Point2d)
        Dim d As Double
        d = udtSetting.KneeDepth
        Select Case udtStyle.PantLegStyle
            Case 2
                Select Case udtStyleText.LStyle
                    Case "Boyfriend", "No Ss Boyfriend", "Churidaar Pants"
                        Locate(BSideWaist, Ss, d, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        ' As on the front, this starts below the back side hip with the distance
                        ' reduced by HipDepth + 1, then intersects the horizontal with the back
                        ' inseam line.
                        d = udtSetting.KneeDepth - (udtSetting.HipDepth + 1)
                        dpP1.X = BSideHip.X
                        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                        Locate(dpP1, Ss, d, SsAtKnee)
                        dpP0.X = 0
                        dpP0.Y = SsAtKnee.Y
                        FindInt(SsAtKnee, dpP0, BCrotchPt, Inseam, InseamAtKnee)
                End Select
            Case 4
                Select Case udtStyleText.LStyle
                    Case "Culottes"
                        ' Mirrored culottes knee: the side point is KneeCir beyond the half hem on
                        ' the larger-X side, and the inseam point is the same distance on the
                        ' smaller-X side.
                        SsAtKnee.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        InseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        Locate(BSideWaist, Ss, d, SsAtKnee)
                        SsAtKnee.X = BSideHip.X
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                End Select
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Boyfriend", "No Ss Boyfriend", "Churidaar Pants"
                        Locate(BSideWaist, Ss, d, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        SsAtKnee.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        InseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                        InseamAtKnee.Y = SsAtKnee.Y
                End Select
        End Select
        ' Leg style 1 shifts the back knee points toward higher X, the opposite direction to the
        ' front shift.
        Select Case udtStyle.PantLegStyle
            Case 1
                SsAtKnee.X = SsAtKnee.X + udtSetting.PantHemMove
                InseamAtKnee.X = InseamAtKnee.X + udtSetting.PantHemMove
        End Select
    End Sub
    ''' <summary>
    ''' Draws a side hip dart centred halfway between side waist and side hip. Its legs sit 1 above
    ''' and 1 below the centre, and its point lies HipCir / 8 from the centre. For example, HipDepth
    ''' 8 and HipCir 40 give a centre 4 down, legs at 3 and 5, and a dart 5 long.
    ''' </summary>
    Friend Sub DrawFrontHipDart(ByVal FSideWaist As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d)
        Dim i As Double
        i = udtMeas.HipCir / 8
        Select Case udtStyleText.LStyle
            ' Stretch Yoke styles get no front hip dart at all.
            Case "Stretch Yoke"
                Exit Sub
        End Select
        Select Case udtStyle.WaistFit
            Case 2
                Locate(FSideWaist, FSideHip, (udtSetting.HipDepth / 2) + 1, dpP0)
                Locate(FSideWaist, FSideHip, (udtSetting.HipDepth / 2) - 1, dpP1)
                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                ' LinePt gives a direction off the side line, turned by -gdRAngle from the waist;
                ' Locate then rescales the point to length i along that direction.
                LinePt(DartPt1, FSideWaist, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                Locate(DartPt1, DartPoint, i, DartPoint)
                DrawDartLeg(dpP0, DartPoint)
                DrawDartLeg(dpP1, DartPoint)
                DrawDartCenter(DartPt1, DartPoint)
            Case Else
                Select Case udtStyle.LWaist
                    Case 3
                        Locate(FSideWaist, FSideHip, (udtSetting.HipDepth / 2) + 1, dpP0)
                        Locate(FSideWaist, FSideHip, (udtSetting.HipDepth / 2) - 1, dpP1)
                        Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                        LinePt(DartPt1, FSideWaist, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                        Locate(DartPt1, DartPoint, i, DartPoint)
                        DrawDartLeg(dpP0, DartPoint)
                        DrawDartLeg(dpP1, DartPoint)
                        DrawDartCenter(DartPt1, DartPoint)
                    Case Else
                        Select Case udtStyleText.LStyle
                            ' For Boyfriend, and below for waist code 7, the points are placed
                            ' along the straight side line; the legs and centre are drawn after
                            ' the inner Select.
                            Case "Boyfriend"
                                Locate(FSideWaist, FSideHip, (udtSetting.HipDepth / 2) + 1, dpP0)
                                Locate(FSideWaist, FSideHip, (udtSetting.HipDepth / 2) - 1, dpP1)
                                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                                LinePt(DartPt1, FSideWaist, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                                Locate(DartPt1, DartPoint, i, DartPoint)
                            Case Else
                                Select Case udtStyle.LWaist
                                    Case 7
                                        Locate(FSideWaist, FSideHip, (udtSetting.HipDepth / 2) + 1, dpP0)
                                        Locate(FSideWaist, FSideHip, (udtSetting.HipDepth / 2) - 1, dpP1)
                                        Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                                        LinePt(DartPt1, FSideWaist, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                                        Locate(DartPt1, DartPoint, i, DartPoint)
                                    Case Else
                                        ' All other styles follow a side curve through a point
                                        ' 0.25 above the side hip. The turn is measured from the
                                        ' hip instead of the waist, so the rotation sign is
                                        ' flipped to keep the dart on the same side.
                                        FMidSideHip.X = FSideHip.X
                                        FMidSideHip.Y = FSideHip.Y + 0.25
                                        LocatePtArc(FSideWaist, FMidSideHip, FSideHip, (udtSetting.HipDepth / 2) + 1, dpP0)
                                        LocatePtArc(FSideWaist, FMidSideHip, FSideHip, (udtSetting.HipDepth / 2) - 1, dpP1)
                                        LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                                        LinePt(DartPt1, FSideHip, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                                        Locate(DartPt1, DartPoint, i, DartPoint)
                                End Select
                        End Select
                        DrawDartLeg(dpP0, DartPoint)
                        DrawDartLeg(dpP1, DartPoint)
                        DrawDartCenter(DartPt1, DartPoint)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Back counterpart of DrawFrontHipDart. It uses the same leg spacing and HipCir / 8 length,
    ''' but with rotations of opposite sign.
    ''' </summary>
    Friend Sub DrawBackHipDart(ByVal BSideWaist As modStructures.Point2d, ByVal BSideHip As modStructures.Point2d)
        Dim i As Double
        i = udtMeas.HipCir / 8
        ' These garment types, dart settings and styles exit with no back hip dart drawn.
        Select Case giGarmentType
            Case 6
                Select Case udtStyle.LDarts
                    Case 2
                        Exit Sub
                    Case Else
                        Select Case udtStyleText.LStyle
                            Case "Sailor", "Princess with Inset Panel", "Stretch Yoke"
                                Exit Sub
                        End Select
                End Select
            Case 8
                Select Case udtStyleText.LStyle
                    Case "Princess with Inset Panel"
                        Exit Sub
                End Select
        End Select
        ' WildCut always uses the straight side line, whatever the waist fit or waist code.
        If (udtStyle.WildCut) Then
            Locate(BSideWaist, BSideHip, (udtSetting.HipDepth / 2) + 1, dpP0)
            Locate(BSideWaist, BSideHip, (udtSetting.HipDepth / 2) - 1, dpP1)
            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
            LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
            Locate(DartPt1, DartPoint, i, DartPoint)
            DrawDartLeg(dpP0, DartPoint)
            DrawDartLeg(dpP1, DartPoint)
            DrawDartCenter(DartPt1, DartPoint)
        Else
            Select Case udtStyle.WaistFit
                Case 2
                    Locate(BSideWaist, BSideHip, (udtSetting.HipDepth / 2) + 1, dpP0)
                    Locate(BSideWaist, BSideHip, (udtSetting.HipDepth / 2) - 1, dpP1)
                    Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                    LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                    Locate(DartPt1, DartPoint, i, DartPoint)
                    DrawDartLeg(dpP0, DartPoint)
                    DrawDartLeg(dpP1, DartPoint)
                    DrawDartCenter(DartPt1, DartPoint)
                Case Else
                    Select Case udtStyle.LWaist
                        Case 3
                            Locate(BSideWaist, BSideHip, (udtSetting.HipDepth / 2) + 1, dpP0)
                            Locate(BSideWaist, BSideHip, (udtSetting.HipDepth / 2) - 1, dpP1)
                            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                            LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                            Locate(DartPt1, DartPoint, i, DartPoint)
                            DrawDartLeg(dpP0, DartPoint)
                            DrawDartLeg(dpP1, DartPoint)
                            DrawDartCenter(DartPt1, DartPoint)
                        Case Else
                            Select Case udtStyleText.LStyle
                                Case "Boyfriend"
                                    Locate(BSideWaist, BSideHip, (udtSetting.HipDepth / 2) + 1, dpP0)
                                    Locate(BSideWaist, BSideHip, (udtSetting.HipDepth / 2) - 1, dpP1)
                                    Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                                    LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                                    Locate(DartPt1, DartPoint, i, DartPoint)
                                Case Else
                                    Select Case udtStyle.LWaist
                                        ' Waist code 4 uses the straight side line here, matching
                                        ' the plain waist the back draft gives that code.
                                        Case 4
                                            Locate(BSideWaist, BSideHip, (udtSetting.HipDepth / 2) + 1, dpP0)
                                            Locate(BSideWaist, BSideHip, (udtSetting.HipDepth / 2) - 1, dpP1)
                                            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                                            LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                                            Locate(DartPt1, DartPoint, i, DartPoint)
                                        Case Else
                                            BMidSideHip.X = BSideHip.X
                                            BMidSideHip.Y = BSideHip.Y + 0.25
                                            LocatePtArc(BSideWaist, BMidSideHip, BSideHip, (udtSetting.HipDepth / 2) + 1, dpP0)
                                            LocatePtArc(BSideWaist, BMidSideHip, BSideHip, (udtSetting.HipDepth / 2) - 1, dpP1)
                                            LocatePtArc(BSideWaist, BMidSideHip, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                                            ' The curved-side case flips the rotation sign because
                                            ' it turns from the hip, as in the front version.
                                            LinePt(DartPt1, BSideHip, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                                            Locate(DartPt1, DartPoint, i, DartPoint)
                                    End Select
                            End Select
                            DrawDartLeg(dpP0, DartPoint)
                            DrawDartLeg(dpP1, DartPoint)
                            DrawDartCenter(DartPt1, DartPoint)
                    End Select
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Marks a crotch tuck at side-hip height: a centre line from the mid-hip X to the side hip,
    ''' then arc markings 0.5 above and 0.5 below it. The mid-hip end of each marking is shaped by a
    ''' point 0.25 toward lower X.
    ''' </summary>
    Friend Sub DrawPantsCrotchTuck(ByVal FMidHip As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d)
        dpP0.X = FMidHip.X
        dpP0.Y = FSideHip.Y
        ' Overwrites the shared LegLength with the tuck width, so a caller needing an earlier
        ' LegLength must read it before this call.
        LegLength = LINELENGTH(dpP0, FSideHip)
        DrawDartCenter(dpP0, FSideHip)
        dpP0.X = FMidHip.X
        dpP0.Y = FSideHip.Y - 0.5
        dpP1.X = FMidHip.X - 0.25
        dpP1.Y = FSideHip.Y - 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)
        dpP0.X = FMidHip.X
        dpP0.Y = FSideHip.Y + 0.5
        dpP1.X = FMidHip.X - 0.25
        dpP1.Y = FSideHip.Y + 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)
    End Sub
End Module
