' Drafts a princess-seamed pant pattern: one routine builds the back and side back, the other the
' front and side front. Each routine first fills the shared module points from the pant dimension,
' leg length and knee line helpers. It then draws the centre piece and the side piece on separate
' CAD layers. Finally it adds seam allowances, names the pieces and moves them apart. Both
' routines split the leg at a vertical line dropped from the dart point to hem level. They store
' waist, crotch and knee measurements in module globals.
Option Explicit On

Imports System.Math
Imports CADEngineCameo
Imports FocusedTextBox
Imports CameoDirectives
Imports GarviNia.modStructures
Imports GarviNia.modLIBGlobals
Imports GarviNia.modCalc
Imports GarviNia.modMarkings
Imports GarviNia.modText
Imports GarviNia.modLayerConstants
Imports GarviNia.modCalcPantDarts
Imports GarviNia.modWaistlines
Imports GarviNia.modTablePants
Imports GarviNia.modWaistCasings
Imports GarviNia.modSheathWaistDarts
Imports GarviNia.modDartCalculations
Imports GarviNia.modPleats
Imports GarviNia.modFlyShield

Partial Module modSlackStyles

#Region "   Slack Style Variables"


#End Region

#Region "       Slack Principessed Back Pant"   'e3.1

    ''' <summary>
    ''' Draws the back (layer 112) and side back (layer 113) as two pieces that share the dart point
    ''' and the vertical line from it to the hem.
    ''' </summary>
    Friend Sub PrincessSeamPantBack()

        ' Every point used below comes from these three calls, so they must run before any
        ' drawing; the later steps only move or connect these points.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(Ss, Inseam)
        Dim dBackKneeY As Double

        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)


        'DETERMINES DART POINT
        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)

        ' For waist styles 3 and 4 both dart legs are pulled onto the dart point's X, giving a
        ' zero-width dart. The centre back is placed at -gdBodyWidth and the side waist is
        ' straightened above the side hip.
        If udtStyle.LWaist = 3 Or udtStyle.LWaist = 4 Then
            RDart1.X = DartPt1.X
            LDart1.X = DartPt1.X
            CbWaistPt.X = -gdBodyWidth
            BSideWaist.X = BSideHip.X
        End If

        '************DRAW BACK************DRAW BACK************DRAW BACK************DRAW BACK

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' With a wild cut, the centre-back waist and the back-side dart points are swung about
        ' BSideHip. The length passed to LinePt is each point's current distance from BSideHip,
        ' with the angle -dAngle.
        If udtStyle.WildCut Then

            'FIND WILD CUT ANGLE HORIZONTAL FROM THE ORANGE POINT THROUGH THE ORIGIN
            dAngle = DEG2RAD(gdWildCutAngle)

            LegLength = LINELENGTH(BSideHip, CbWaistPt)
            LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)

            'ROTATE BACK DART POINTS
            LegLength = LINELENGTH(BSideHip, LDart1)
            LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)

            LegLength = LINELENGTH(BSideHip, DartPt1)
            LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)

            'DRAW PRINCESS SEAM AND ACCENT PT
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            'DRAW BACK HIP LINE
            AddLineBP(CbWaistPt, LDart1)


        Else

            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            'DRAW BACK HIP LINE
            AddLineBP(CbWaistPt, LDart1)


        End If

        ' This vertical from the dart point to hem level is the princess seam below the dart, on
        ' the back layer; the same line is drawn again later on layer 113.
        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y

        AddLineBP(DartPt1, dpP1)

        ' The knee line is drawn only when the finished length reaches past the knee. dBackKneeY
        ' is assigned only here, and its reuse for the side back sits under the same condition, so
        ' it is always set before it is read.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            dpP1.X = DartPt1.X
            dBackKneeY = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dpP1.Y = dBackKneeY
            DrawBackKneeline(InseamAtKnee, dpP1)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)

        End If

        'DRAW BACK SIDE CROTCH
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)

        ' The crotch length adds the straight centre-back line to the arc length. For example, a
        ' 7.0 straight part plus a 5.5 arc stores 12.5 in gdBCrotchLength.
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, CbWaistPt)

        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        ' Back grainline sits 2 units further out than BGrain from the side hip; the side back
        ' grainline below uses BGrain - 2. For BGrain 5 that puts them at BSideHip.X - 7 and
        ' BSideHip.X - 3.
        dpP0.X = BSideHip.X - (BGrain + 2)
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BGrain + 2)
        dpP1.Y = Ss.Y + 2.0
        DrawGrainline(dpP0, dpP1)

        'DRAW SIDE BACK
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        'DRAW WAISTLINE AND ANGLE
        If udtStyle.WildCut Then
            LegLength = LINELENGTH(BSideHip, RDart1)
            LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)

            LegLength = LINELENGTH(BSideHip, BSideWaist)
            LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)

            AddLineBP(RDart1, BSideWaist)
            ' The back waist length sums only the two waist segments outside the dart legs, so the
            ' dart intake is not counted.
            gdBWaistLength = LINELENGTH(CbWaistPt, LDart1)
            gdBWaistLength = gdBWaistLength + LINELENGTH(RDart1, BSideWaist)

            'DRAW DART LINES
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            'DRAW SIDE/BACK HIP CLOSURE LINE
            Select Case udtStyle.LClosure
                Case 21
                    DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    AddLineBP(BSideWaist, BSideHip)
            End Select

        Else

            AddLineBP(RDart1, BSideWaist)
            gdBWaistLength = LINELENGTH(CbWaistPt, LDart1)
            gdBWaistLength = gdBWaistLength + LINELENGTH(RDart1, BSideWaist)
            'DRAW DART LINES AND MARKING CIRCLE
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            ' This helper point lies 0.25 above the side hip and gives the curved hip-to-waist arc
            ' its bend for waist styles other than 3 and 4.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Select Case udtStyle.LWaist
                Case 3, 4
                    Select Case udtStyle.LClosure

                        Case 21
                            DrawMarkings(BSideWaist, BSideHip)
                        Case Else
                            AddLineBP(BSideWaist, BSideHip)
                    End Select

                Case Else

                    AddArcBP(BSideHip, dpP1, BSideWaist)

            End Select
        End If

        FilledRectangleMarking(BSideHip)

        'DRAW HIP LINE FROM FILLED RECTANGLE
        dpP1.X = BSideHip.X
        ' A short line runs down from the hip marker, 1 unit plus the hip shape setting. For
        ' example, a HipShape of 0.5 makes it 1.5 long.
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)

        AddLineBP(BSideHip, dpP1)

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y

        AddLineBP(DartPt1, dpP1)

        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            dpP0.X = DartPt1.X
            dpP0.Y = dBackKneeY
            DrawBackKneeline(dpP0, SsAtKnee)
            ' Adds the side-back portion to the back knee width stored above, so gdBKneeWidth ends
            ' as the full knee across both pieces.
            gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)
        End If

        dpP0.X = BSideHip.X - (BGrain - 2)
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BGrain - 2)
        dpP1.Y = Ss.Y + 2.0
        DrawGrainline(dpP0, dpP1)

        If udtStyle.LClosure = 21 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)


        ' Side seam and inseam are drawn from the dart point outward; the hemline is drawn only
        ' for leg styles 1, 2 and 5.
        DrawPrincessPantsBackSSInseam(DartPt1, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                DrawPrincessPantsBackHemline(DartPt1, Ss, Inseam)
        End Select

        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)


        'ADD SEAMS TO BACK AND SIDE
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)

        'ADD PIECE NAMES
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Side Back"
        DrawText(dpP0, 113)

        ' For garment type 5, each piece is shifted down by the centre-front waist height plus 3
        ' (ULength 1 or 3), plus 7 (ULength 2) or plus nothing. The back is placed 3 units left of
        ' the side back.
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.ULength
                    Case 1, 3
                        dpP0.X = FSideHip.X - 3
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 2
                        dpP0.X = FSideHip.X - 3
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case Else
                        dpP0.X = FSideHip.X - 3
                        dpP0.Y = -(CfWaistPt.Y)
                End Select
                SeparatePieces(112, dpP0)
                Select Case udtStyle.ULength
                    Case 1, 3
                        dpP0.X = FSideHip.X
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 2
                        dpP0.X = FSideHip.X
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case Else
                        dpP0.X = FSideHip.X
                        dpP0.Y = -(CfWaistPt.Y)
                End Select
                SeparatePieces(113, dpP0)
            Case Else
                ' For other garment types only a horizontal offset is used, 3 units apart, with no
                ' vertical shift.
                dpP0.X = FSideHip.X - 3
                dpP0.Y = 0
                SeparatePieces(112, dpP0)
                dpP0.X = FSideHip.X
                dpP0.Y = 0
                SeparatePieces(113, dpP0)
        End Select


    End Sub

#End Region

#Region "   Slack Princessed Front Pant"    'e3.2   

    ''' <summary>
    ''' Draws the front (layer 108) and side front (layer 109). Any exception is passed to
    ''' GeneralError together with the name of the method that raised it.
    ''' </summary>
    Friend Sub PrincessSeamPantElasticFront()
        Try


            'PREPARE ALL POINTS FOR DRAWING
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)



            'GET DART POINT FOR CENTER FRONT
            'DETERMINES DART POINT

            Dim FrontDartWidth As Double
            ' For garment type 5 with ULength 0, the dart is centred on the computed dart point
            ' with half the front dart width on each side. A width of 2 puts RDart1 1 unit right
            ' and LDart1 1 unit left.
            If giGarmentType = 5 Then
                If udtStyle.ULength = 0 Then
                    GetFrontDartPoint(DartPt1, dpP0)
                    FrontDartWidth = GetFrontDartWidth(FWaist, Math.Abs(FSideHip.X))
                    If Not FrontDartWidth = 0 Then FrontDartWidth /= 2
                    RDart1.X = DartPt1.X + FrontDartWidth
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = DartPt1.X - FrontDartWidth
                    LDart1.Y = RDart1.Y

                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

                ElseIf udtStyle.ULength = 3 Then

                    GetFrontDartPoint(DartPt1, dpP0)

                    RDart1.X = gdpEmpireFRDart.X
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = gdpEmpireFLDart.X
                    LDart1.Y = RDart1.Y

                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

                Else
                    ' Other cases locate a single waist point at FDartPosition along the front
                    ' waist. Both legs share it, so this dart has no width.
                    Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = RDart1.X
                    LDart1.Y = RDart1.Y
                    DartPt1.X = RDart1.X
                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

                End If
            Else
                Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
                RDart1.Y = CfWaistPt.Y
                LDart1.X = RDart1.X
                LDart1.Y = RDart1.Y
                DartPt1.X = RDart1.X
                ' In every branch the dart point ends LFDartLength below the centre-front waist.
                DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

            End If

            'FINISH SIDE SEAM POINTS
            FSideWaist.X = FSideHip.X
            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25

            'FINISH CROTCH POINTS
            FCenterHem.X = RDart1.X
            FCenterHem.Y = Ss.Y


            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Waist styles 2, 3, 5 and 12 draw a casing; 1, 9 and 13 draw a plain waist line and
            ' set gdFWaistLength. Other styles draw no front waistline here and leave
            ' gdFWaistLength untouched.
            Select Case udtStyle.LWaist

                Case 2, 3, 5, 12

                    DrawPantsGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, FSideHip)

                Case 1, 9, 13

                    AddLineBP(CfWaistPt, RDart1)
                    ' The front waist length leaves out the span between RDart1 and LDart1, so
                    ' the dart intake is never counted.
                    gdFWaistLength = LINELENGTH(CfWaistPt, RDart1) + LINELENGTH(LDart1, FSideWaist)

            End Select


            'DRAW FRONT
            'DRAW FRONT WAISTLINE

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'DRAW DART LINES
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            'DRAW FRONT AND SIDE CROTCH IN ONE SHOT
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)

            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure

                ' Closure 9 marks the centre front from waist to mid hip instead of drawing a seam
                ' line; CutOnFlyFront is added later for the same closure.
                Case 9

                    DrawMarkings(CfWaistPt, FMidHip)

                Case Else

                    AddLineBP(CfWaistPt, FMidHip)

            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'ADD NEW KNEEPOINT
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)

            'DRAW KNEE WIDTH
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                dpP0.X = DartPt1.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP0, InseamAtKnee)
                gdFKneeWidth = LINELENGTH(dpP0, InseamAtKnee)
            End If

            'DRAW FRONT SEAM BASE GRAINLINE WITH TEXT
            dpP0.X = DartPt1.X + 1
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = dpP0.X
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' For a seated figure, a dart centre line is drawn across the hip level between the
            ' mid hip and the dart point, with marking lines half a unit above and below it.
            If udtMeas.SeatedFigure Then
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

            'DRAW PRINCESSED SIDE FRONT
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)

            ' The side-front waist line is drawn only for the plain-waist styles 1, 9 and 13,
            ' matching the front waist branch above.
            Select Case udtStyle.LWaist
                Case 1, 9, 13
                    AddLineBP(FSideWaist, LDart1)
            End Select
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            Select Case udtStyle.LClosure
                Case 21
                    DrawMarkings(FSideWaist, FSideHip)
                Case Else
                    AddLineBP(FSideWaist, FSideHip)
            End Select

            FilledRectangleMarking(FSideHip)

            'DRAW HIP LINE FROM FILLED RECTANGLE
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)

            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                dpP1.X = DartPt1.X
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(SsAtKnee, dpP1)
                ' The side-front knee span is added to the front span, making gdFKneeWidth the
                ' full front knee width.
                gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)
            End If

            'DRAW GRAINLINE
            dpP0.X = FSideHip.X + (FGrain - 2)
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = FSideHip.X + (FGrain - 2)
            dpP1.Y = Ss.Y + 2.0
            DrawGrainline(dpP0, dpP1)

            'DRAW FRONT SIDE SEAM SHORT SLACK BASE SEAMLINE WITH TEXT
            DrawPrincessPantsFrontSSInseam(DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5
                    DrawPrincessPantsFrontHemline(DartPt1, Ss, Inseam)
            End Select

            'ADD PIECE NAMES
            dpP0.X = FSideHip.X + (FGrain + 0.5)

            ' Both front piece names sit 1 unit below the dart point's level. The front uses
            ' DrawStyleText and the side front uses DrawText.
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Side Front"
            DrawText(dpP0, 109)

            'ADD MARKING SO PANT MAY TUCK UNOBTRUSIVELY
            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(DartPt1, FSideHip)

            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)

            If udtStyle.LClosure = 21 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            ' For garment type 5 both pieces are moved down by the same waist-based offsets used
            ' on the back. The side front is also moved 4 units left, and gdSloperYOffset is set
            ' to the negated centre-front waist height.
            Select Case giGarmentType

                Case 5
                    Select Case udtStyle.ULength
                        Case 1, 3
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 2
                            dpP0.Y = -(CfWaistPt.Y + 7)
                        Case Else
                            dpP0.Y = -(CfWaistPt.Y)
                    End Select

                    dpP0.X = 0
                    SeparatePieces(108, dpP0)

                    dpP0.X = -4
                    SeparatePieces(109, dpP0)

                    'ALIGN FINISHED JUMPSUIT PATTERN TO ZERO
                    gdSloperYOffset = -CfWaistPt.Y

                    ' With ULength 0 the two front layers are moved to layers 100 and 102 after
                    ' separation.
                    If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(108, 100)
                    If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(109, 102)

                ' For other garment types only the side front is moved, 4 units left; the front
                ' stays where it was drawn.
                Case Else
                    dpP0.X = -4
                    dpP0.Y = 0
                    SeparatePieces(109, dpP0)
            End Select

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

#End Region


End Module
