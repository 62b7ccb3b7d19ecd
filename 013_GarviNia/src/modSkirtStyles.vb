' Drafts straight skirt pattern pieces (darted front and back, and gored front and back with a
' separate side panel) by computing key points and issuing line, arc and marking calls onto CAD
' layers. The module-level point and measurement fields are shared scratch state: each routine
' passes them to GetSkirtDimensions and a hemline helper, then reads them to draw the outline.
' Each routine follows the same order: select the layer, get dimensions and the hem, draw the
' centre seam, then the waist (darts, casing or elastic), the hip curve, the side seam and the hem
' shape. After that come the optional markings, then seam allowances, then the piece label, and
' last the piece separation. The branches are chosen by codes in udtStyle and udtStyleText. The
' gored routines switch layers partway, so the later calls land on the side panel.
Option Strict Off
Option Explicit On
Partial Module modSkirtStyles
    '-----------------------------------------------------------------------------
    Private bReturnVal As Boolean
    Private HemAllowance As Double
    ''' <summary>
    ''' Starts at -1 and is passed to GetLayer together with the piece number (1 front, 2 back).
    ''' </summary>
    Private iLayerNum As Integer = -1
    Private colLayerColor As System.Drawing.Color
    ''' <summary>
    ''' The point fields are module-level, so they keep their values between calls. A routine that
    ''' reads one relies on an earlier step in the same routine having passed it to a helper or
    ''' assigned it.
    ''' </summary>
    Private FCenterHem As modStructures.Point2d
    Private FPanelHem As modStructures.Point2d
    Private BCenterHem As modStructures.Point2d
    Private BPanelHem As modStructures.Point2d
    Private CfHem As modStructures.Point2d
    Private CbHem As modStructures.Point2d
    ''' <summary>
    ''' General scratch points, reused in turn for hip-line ends, label positions, grainline ends
    ''' and separation offsets. Their earlier value is dead once reassigned.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private dpP2 As modStructures.Point2d
    Private FSideHem As modStructures.Point2d
    Private BSideHem As modStructures.Point2d
    Private BSideWaist As modStructures.Point2d
    Private FSideHip As modStructures.Point2d
    Private BSideHip As modStructures.Point2d
    Private FInsetLength As Double
    Private BInsetLength As Double
    Private BDartPt1 As modStructures.Point2d
    Private dPanelHeight As Double
    Private FCwd As Double
    Private BCwd As Double
    Private FHip As Double
    Private BHip As Double
    Private FWaist As Double
    Private BWaist As Double
    Private FSideWaist As modStructures.Point2d
    Private CfWaistPt As modStructures.Point2d
    Private CbWaistPt As modStructures.Point2d
    Private dAngle As Double
    Private DartPoint As modStructures.Point2d
    Private FMidHip As modStructures.Point2d
    Private BMidHip As modStructures.Point2d

    Private BDart As Double
    Private FDart As Double
    Private LDart1 As modStructures.Point2d
    Private DartPt1 As modStructures.Point2d
    Private RDart1 As modStructures.Point2d
    Private RDart2 As modStructures.Point2d
    Private LDart2 As modStructures.Point2d
    Private DartPt2 As modStructures.Point2d
    Private LegLength As Double
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P2 As modStructures.Point2d
    Private P3 As modStructures.Point2d
    Private P4 As modStructures.Point2d
    Private FExtension As Double
    Private BExtension As Double
    Private Casing As Double
    '-----------------------------------------------------------------------------------------------------------------
    Friend Sub StraightDartedSkirtFront()
        ' Any failure in the front draft goes to GeneralError with this method's name, so drawing
        ' stops partway with whatever entities were already added.
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            ' Hem shape code 8 (fish tail) uses its own hem point calculation. Every other code
            ' derives CfHem and FSideHem from the side hip.
            Select Case modStructures.udtStyle.HemShape
                Case 8 'hem shape fish tail
                    GetFrontFishTailHem(CfHem, FSideHem)
                Case Else 'all other hem shapes
                    CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            End Select
            ' The centre front seam runs from the waist point down to the hem point computed just
            ' above.
            SkirtFrontSeams(CfWaistPt, CfHem)
            Select Case modStructures.udtStyle.LWaist
                Case 8 'elastic waist
                    DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else 'all other waist styles
                    ' Dart counts 1 to 3 pick a dart routine. A count of 0 or above 3 draws a
                    ' plain straight waist from CF to the side.
                    If (modStructures.udtStyle.NumFWaistDarts = 1) Then
                        DrawOneFrontSkirtDart()
                    ElseIf (modStructures.udtStyle.NumFWaistDarts = 2) Then
                        DrawTwoFrontSkirtDarts()
                    ElseIf (modStructures.udtStyle.NumFWaistDarts = 3) Then
                        DrawThreeFrontSkirtDarts()
                    Else
                        AddLineBP(CfWaistPt, FSideWaist)
                    End If
            End Select

            ' Publishes the front waist measure in a global for use outside this routine.
            gdFWaistLength = FWaist

            ' FMidHip shares the hip X and sits 0.25 from the hip along Y. For example, a side hip
            ' at (10, -8) gives (10, -7.75). It is the middle point handed to AddArcBP to curve
            ' the side from waist to hip.
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            AddArcBP(FSideWaist, FMidHip, FSideHip)

            'Draw hipline
            If (giGarmentType = 1) Then
                '8/10/17
                dpP0.X = 0
                ' For garment type 1 only, a hip reference line runs from the centre X of 0 to the
                ' side hip, with 2 less than the start X as the extra argument.
                dpP0.Y = FSideHip.Y
                gsPieceName = "Hip Line"
                DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2.0#)
            End If

            FilledRectangleMarking(FSideHip)

            ' A side box pleat replaces the plain side seam line from hip to hem.
            If (udtStyle.SsBoxPleat = True) Then
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If
            ' Train style 1 (cut on) takes over the hem drawing. Otherwise the hem shape routine
            ' draws it.
            Select Case modStructures.udtStyle.TrainStyle
                Case 1
                    CutOnTrainStraightFront(CfHem, FSideHem)
                Case Else
                    SkirtFrontHemShapes(CfHem, FSideHem)
            End Select
            ' Seated-figure measurements add both a crotch tuck here and a front hip dart further
            ' down.
            If (modStructures.udtMeas.SeatedFigure = True) Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If



            ' Closure code 21 adds side button closure details along the side waist to hip.
            If (modStructures.udtStyle.LClosure = 21) Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If
            If (modStructures.udtMeas.SeatedFigure = True) Then
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If
            ' Seam allowances are added only after every outline entity of the front has been
            ' drawn on its layer, and only when the global seam setting is above zero.
            If (modStructures.udtSetting.SeamAll > 0.0#) Then
                AddSeams(modLayerConstants.SkirtFront, modLayerConstants.colLFront, True)
            End If

            ' The label is placed 6 left of the origin and 4 from the waist level.
            dpP0.X = -6.0#
            dpP0.Y = CfWaistPt.Y - 4.0#
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, modLayerConstants.SkirtFront)
            ' The kick pleat is added after the seam and label pass, with 0 as its argument.
            If (modStructures.udtStyle.FKickPleat = True) Then DrawFrontKickPleat(0.0#)
            Exit Sub
        Catch excpt As Exception
            Dim ksMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ksMethod, excpt)
        End Try
    End Sub
    '---------------------------------------------------------------------------------------------------------------------------------
    Friend Sub StraightDartedSkirtBack()
        ' Unlike the front, this routine has no error handler, so an exception reaches the caller.
        GetLayer(iLayerNum, colLayerColor, 2)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        ' The hem point choice mirrors the front: fish tail (8) or the general back hemline.
        Select Case modStructures.udtStyle.HemShape
            Case 8 'hem shape fish tail
                GetBackFishTailHem(CbHem, BSideHem)
            Case Else 'all other hem shapes
                CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        End Select

        SkirtBackSeams(CbWaistPt, CbHem)
        gdBWaistLength = BWaist
        ' For the "Front Inset Panel" and "U Yoke with Pleat" styles, casing waist codes 2, 3, 5
        ' and 12 draw a back casing. All other waist codes behave as in the general branch below.
        Select Case udtStyleText.LStyle
            Case "Front Inset Panel", "U Yoke with Pleat"
                Select Case udtStyle.LWaist
                    Case 2, 3, 5, 12 'casing style
                        DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
                    Case 8 'elastic waist
                        DrawElasticBackSkirtDarts(BSideWaist)
                    Case Else
                        Select Case modStructures.udtStyle.NumBWaistDarts
                            Case 1
                                DrawOneBackSkirtDart()
                            Case 2
                                DrawTwoBackSkirtDarts()
                            Case 3
                                DrawThreeBackSkirtDarts()
                            Case Else
                                modFunctionCalls.AddLineBP(CbWaistPt, BSideWaist)
                        End Select
                End Select
            Case Else
                Select Case modStructures.udtStyle.LWaist
                    Case 8 'elastic waist
                        DrawElasticBackSkirtDarts(BSideWaist)
                    Case Else
                        Select Case modStructures.udtStyle.NumBWaistDarts
                            Case 1
                                DrawOneBackSkirtDart()
                            Case 2
                                DrawTwoBackSkirtDarts()
                            Case 3
                                DrawThreeBackSkirtDarts()
                            Case Else
                                modFunctionCalls.AddLineBP(CbWaistPt, BSideWaist)
                        End Select
                End Select
        End Select

        'Draw BHipline
        BMidHip.X = BSideHip.X
        ' Same 0.25 offset as the front, giving the middle point of the back side curve.
        BMidHip.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, BMidHip, BSideHip)

        If (giGarmentType = 1) Then
            '8/10/17
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideHip.Y
            gsPieceName = "Hip Line"
            DrawSloperMarkings(dpP0, BSideHip, dpP0.X + 2.0#)
        End If

        If (modStructures.udtStyle.SsBoxPleat = True) Then
            modDrawHemShapes.DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            modFunctionCalls.AddLineBP(BSideHip, BSideHem)
        End If
        ' The hip marker is added after the side seam here, whereas the front adds it before.
        FilledRectangleMarking(BSideHip)

        Select Case modStructures.udtStyle.TrainStyle
            Case 1
                CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                SkirtBackHemShapes(CbHem, BSideHem)
        End Select
        If (modStructures.udtStyle.LClosure = 21) Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        If (modStructures.udtMeas.SeatedFigure = True) Then DrawBackHipDart(BSideWaist, BSideHip)

        If (modStructures.udtSetting.SeamAll > 0.0#) Then
            AddSeams(modLayerConstants.SkirtBack, modLayerConstants.colLBack, True)
        End If

        ' Garment types 3 and 16 need back closure code 1 for a kick pleat, while all others need
        ' left closure code 4. Both also need hemline treatment 0 and the kick pleat flag.
        Select Case giGarmentType
            Case 3, 16
                If (modStructures.udtStyle.BClosure = 1 And modStructures.udtStyle.HemlineTreatment = 0 And modStructures.udtStyle.BKickPleat = True) Then ' all closures
                    DrawBackKickPleat(0.0#)
                End If
            Case Else
                If (modStructures.udtStyle.LClosure = 4 And modStructures.udtStyle.HemlineTreatment = 0 And modStructures.udtStyle.BKickPleat = True) Then ' all closures
                    DrawBackKickPleat(0.0#)
                End If
        End Select

        ' The label sits 2 inside the body width from the far left. For example, a width of 20
        ' puts it at X = -18.
        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, modLayerConstants.SkirtBack)

        ' The offset helper receives dpP0, and the back layer is then moved by it so the piece is
        ' drawn apart from the front.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(modLayerConstants.SkirtBack, dpP0)

    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------
    Friend Sub StraightGoredSkirtFront()
        Try
            ' The layer and colour are set directly here rather than through GetLayer.
            gActiveCAD.SetLayer(-1, modLayerConstants.SkirtFront)
            gActiveCAD.SetColor(-1, modLayerConstants.colLFront)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            ' One dart point splits the front into a centre panel (RDart1 edge) and a side panel
            ' (LDart1 edge).
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            gdFWaistLength = FWaist
            ' The centre hem point lies directly below the dart point, at the centre hem level.
            FCenterHem.X = DartPt1.X
            FCenterHem.Y = CfHem.Y
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            'draw waist to hip line 
            Select Case udtStyle.LWaist
                ' Gored casing styles 3 and 12 move the side waist over the side hip and both dart
                ' edges over the dart point, so the casing edge carries no dart take-up. For
                ' example, a dart point at X 5 puts LDart1 and RDart1 both at X 5.
                Case 3, 12 'goredcasingstyles
                    'modification on 14.06.07 goredcasingstyles used coordinates which did not consider dart allowances on inside casing edge
                    FSideWaist.X = FSideHip.X
                    LDart1.X = DartPt1.X
                    RDart1.X = DartPt1.X
                    DrawSkirtGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, FSideHip)
                ' Curved waist styles draw the centre panel waist from CF to the dart edge. The
                ' remaining styles draw no waist line here.
                Case 1, 2, 4, 6, 7, 13 'curved waist styles
                    AddLineBP(CfWaistPt, RDart1)
                Case Else 'straight waist styles and elastic and facing styles
            End Select

            ' draw CB seam
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' The centre panel's seam from the dart edge down to the dart point.
            AddLineBP(RDart1, DartPt1)

            ' A cut-on train continues the panel seam from the dart point down to the hem. The
            ' same line is added again later while the side layer is active, so both panels carry
            ' it.
            If (udtStyleText.TrainStyle = "Cut On") Then
                AddLineBP(DartPt1, FCenterHem)
            End If

            FilledRectangleMarking(DartPt1)
            ' gdHemLength is the horizontal span from CF hem to the point under the dart, since
            ' both ends share the hem Y. For example, CF at X 0 and a dart point at X 5 give 5.
            dpP1.X = DartPt1.X
            dpP1.Y = FCenterHem.Y
            gdHemLength = LINELENGTH(CfHem, dpP1)

            'Dart Markings
            If (modStructures.udtMeas.SeatedFigure = True) Then
                dpP0.X = 0.0#
                dpP0.Y = FSideHip.Y
                dpP1.X = RDart1.X
                dpP1.Y = FSideHip.Y
                DrawDartCenter(dpP0, dpP1)
                dpP0.X = RDart1.X
                dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = CfWaistPt.X
                dpP1.Y = FSideHip.Y + 0.5
                DrawMarkings(dpP0, dpP1)
                dpP0.X = RDart1.X
                dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = CfWaistPt.X
                dpP1.Y = FSideHip.Y - 0.5
                DrawMarkings(dpP0, dpP1)
            End If
            ' A second set of seated-figure markings measures from the CF waist X to the dart
            ' point.
            If (modStructures.udtMeas.SeatedFigure = True) Then
                dpP0.X = CfWaistPt.X
                dpP0.Y = FSideHip.Y
                dpP1.X = DartPt1.X
                dpP1.Y = FSideHip.Y
                DrawDartCenter(dpP0, dpP1)
                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = CfWaistPt.X
                dpP1.Y = FSideHip.Y + 0.5
                DrawMarkings(dpP0, dpP1)
                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = CfWaistPt.X
                dpP1.Y = FSideHip.Y - 0.5
                DrawMarkings(dpP0, dpP1)
            End If

            If (modStructures.udtStyle.FKickPleat = True) Then DrawFrontKickPleat(0.0#)

            ' From here on, drawing goes to the side front panel layer.
            gActiveCAD.SetLayer(-1, modLayerConstants.SkirtSideFront)
            gActiveCAD.SetColor(-1, modLayerConstants.colLSFront)

            ' Garment type 3 draws the side panel waist unless length code 3 is chosen. Other
            ' garments draw it only for the listed waist styles, because casing styles draw it in
            ' their own routine.
            If (giGarmentType = 3) Then
                If (udtStyle.ULength <> 3) Then AddLineBP(FSideWaist, LDart1)
            Else
                Select Case udtStyle.LWaist
                    Case 1, 2, 4, 6, 7, 9, 13
                        'CWaistPt to SideWaist drawn with casing style
                        AddLineBP(FSideWaist, LDart1)
                End Select
            End If

            AddLineBP(LDart1, DartPt1)
            FilledRectangleMarking(DartPt1)

            ' Waist fit 2 makes the side straight from waist to hip: as markings only for button
            ' closure 21, otherwise as a line. Other fits use a straight line for gored casing
            ' styles, whose side waist was moved over the hip, and the hip arc for all others.
            Select Case udtStyle.WaistFit ' fitted.  hipline dart or hipline curve 
                Case 2
                    Select Case udtStyle.LClosure
                        Case 21
                            DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            AddLineBP(FSideWaist, FSideHip)
                    End Select
                Case Else
                    Select Case udtStyle.LWaist
                        Case 3, 12 'goredcasingstyles
                            AddLineBP(FSideWaist, FSideHip)
                        Case Else
                            AddArcBP(FSideWaist, FMidHip, FSideHip)
                    End Select
            End Select
            'col 0008 remove hemline sweep
            If (modStructures.udtStyle.HemlineSweep = 3) Then
                FSideHem.X = FSideHip.X + 1.0#
            Else
                FSideHem.X = FSideHip.X
            End If

            If (udtStyle.SsBoxPleat = True) Then
                modDrawHemShapes.DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If
            If (udtStyleText.TrainStyle = "Cut On") Then
                AddLineBP(DartPt1, FCenterHem)
            End If
            dpP1.X = FSideHip.X + 0.25
            dpP1.Y = FSideHip.Y
            FilledRectangleMarking(FSideHip)
            If (udtStyle.LClosure = 21) Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

            'side dart markings
            If (modStructures.udtMeas.SeatedFigure = True) Then
                dpP1.X = LDart1.X
                dpP1.Y = FSideHip.Y
                DrawDartCenter(FSideHip, dpP1)
                dpP0.X = LDart1.X
                dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = LDart1.X - 0.25
                dpP1.Y = dpP0.Y
                DrawArcMarkings(dpP0, dpP1, FSideHip)
                dpP0.X = LDart1.X
                dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = LDart1.X - 0.25
                dpP1.Y = dpP0.Y
                DrawArcMarkings(dpP0, dpP1, FSideHip)
            End If

            'grainline
            dpP0.X = FSideHip.X + 3.0#
            dpP0.Y = FSideWaist.Y - 1.0#
            dpP1.X = FSideHip.X + 3.0#
            dpP1.Y = FSideHem.Y + 2.0#
            DrawGrainline(dpP0, dpP1)

            ' The hem routine receives both panels' points so it can shape the centre and side
            ' panel hems together.
            Select Case udtStyleText.TrainStyle
                Case "Cut On"
                    CutOnTrainPrincessFront(CfHem, FCenterHem, FSideHem)
                Case Else
                    SkirtFrontPrincessHemShapes(CfHem, FCenterHem, RDart1, LDart1, DartPt1, FSideHip, FSideHem)
            End Select


            If (modStructures.udtMeas.SeatedFigure = True) Then
                DrawSkirtCrotchTuck(DartPt1, FSideHip)
            End If

            If (modStructures.udtMeas.SeatedFigure = True) Then
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If
            ' Seam allowances go onto both the centre and side front layers, because each holds
            ' its own outline.
            If (modStructures.udtSetting.SeamAll > 0.0#) Then
                AddSeams(modLayerConstants.SkirtFront, modLayerConstants.colLFront, True)
                AddSeams(modLayerConstants.SkirtSideFront, modLayerConstants.colLSFront, True)
            End If
            dpP0.X = CfWaistPt.X - 2.0#
            dpP0.Y = CfWaistPt.Y - 4.0#
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, modLayerConstants.SkirtFront)

            ' The side front label is placed 1 past the side hip X, at the same height as the
            ' centre label.
            dpP0.X = FSideHip.X + 1.0#
            dpP0.Y = CfWaistPt.Y - 4.0#
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, modLayerConstants.SkirtSideFront)

            ' Only the side front layer is moved, so the centre front stays where it was drafted.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(modLayerConstants.SkirtSideFront, dpP0)
        Catch excpt As Exception
            Dim ksMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ksMethod, excpt)
        End Try
    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------
    'Back:  Front hem is greater than the back hem. 
    Friend Sub StraightGoredSkirtBack()

        gActiveCAD.SetLayer(-1, modLayerConstants.SkirtBack)
        gActiveCAD.SetColor(-1, modLayerConstants.colLBack)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        ' The dart edge arguments are in the opposite order to the front call. On the back, LDart1
        ' is the centre panel edge and RDart1 is the side panel edge.
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        gdBWaistLength = BWaist
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        BCenterHem.X = DartPt1.X
        BCenterHem.Y = CbHem.Y

        'draw waist to hip line
        Select Case udtStyle.LWaist
            ' Casing styles 3 and 12 flatten the dart and side waist over the hip and dart point,
            ' as on the front. Waist codes not listed draw no centre waist line.
            Case 3, 12 'goredcasingstyles
                'modification on 14.06.07 goredcasingstyles used coordinates which did not consider dart allowances on inside casing edge
                BSideWaist.X = BSideHip.X
                LDart1.X = DartPt1.X
                RDart1.X = DartPt1.X
                DrawSkirtGoredBackCasing(CbWaistPt, BSideWaist, LDart1, BSideHip)
            Case 1, 2, 4, 6, 7, 13 'curved waist styles
                AddLineBP(CbWaistPt, LDart1)
        End Select

        '7/22/09
        SkirtBackSeams(CbWaistPt, CbHem)
        AddLineBP(LDart1, DartPt1)
        If (udtStyleText.TrainStyle = "Cut On") Then
            AddLineBP(DartPt1, BCenterHem)
        End If
        FilledRectangleMarking(DartPt1)
        ' The back kick pleat needs either back closure code 1 or left closure code 4. There is no
        ' garment-type or hem treatment test here, unlike the darted back.
        If (udtStyle.BKickPleat = True) Then
            If (udtStyle.BClosure = 1 Or (udtStyle.LClosure = 4)) Then
                DrawBackKickPleat(0.0#)
            End If
        End If

        ' Later drawing goes to the side back panel layer.
        gActiveCAD.SetLayer(-1, modLayerConstants.SkirtSideBack)
        gActiveCAD.SetColor(-1, modLayerConstants.colLSBack)


        If (giGarmentType = 3) Then
            If (modStructures.udtStyle.ULength <> 3) Then
                AddLineBP(BSideWaist, RDart1)
            End If
        Else
            ' Waist codes 3 and 5 draw nothing here, leaving the side panel waist to the casing
            ' routine or to no line at all.
            Select Case udtStyle.LWaist
                Case 1, 2, 4, 6, 7, 13
                    'CWaistPtBack to SideWaist drawn with casing style
                    AddLineBP(BSideWaist, RDart1)
                Case 3

                Case 5

            End Select
        End If

        AddLineBP(RDart1, DartPt1)
        FilledRectangleMarking(DartPt1)

        ' The same fit and waist rules as the gored front decide whether the side is a line,
        ' markings or an arc.
        Select Case udtStyle.WaistFit ' fitted.  hipline dart or hipline curve 
            Case 2
                Select Case udtStyle.LClosure
                    Case 21
                        DrawMarkings(BSideWaist, BSideHip)
                    Case Else
                        AddLineBP(BSideWaist, BSideHip)
                End Select
            Case Else
                Select Case udtStyle.LWaist
                    Case 3, 12 'goredcasingstyles
                        AddLineBP(BSideWaist, BSideHip)
                    Case Else
                        AddArcBP(BSideWaist, BMidHip, BSideHip)
                End Select
        End Select

        ' The back flare goes toward negative X. For example, a hip at X -10 gives a hem at X -11
        ' for sweep 3.
        If (modStructures.udtStyle.HemlineSweep = 3) Then
            BSideHem.X = BSideHip.X - 1.0#
        Else
            BSideHem.X = BSideHip.X
        End If

        If (modStructures.udtStyle.SsBoxPleat = True) Then
            modDrawHemShapes.DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If
        If (udtStyleText.TrainStyle = "Cut On") Then
            AddLineBP(DartPt1, BCenterHem)
        End If
        FilledRectangleMarking(BSideHip)

        'grainline
        dpP0.X = BSideHip.X - 3.0#
        dpP0.Y = BSideWaist.Y - 1.0#
        dpP1.X = BSideHip.X - 3.0#
        dpP1.Y = BSideHem.Y + 2.0#
        DrawGrainline(dpP0, dpP1)

        If (udtStyle.LClosure = 21) Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        If (modStructures.udtMeas.SeatedFigure = True) Then DrawBackHipDart(BSideWaist, BSideHip)

        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                CutOnTrainPrincessBack(CbHem, BCenterHem, BSideHem)
            Case Else
                SkirtBackPrincessHemShapes(CbHem, BCenterHem, LDart1, RDart1, DartPt1, BSideHip, BSideHem)
        End Select

        If (modStructures.udtSetting.SeamAll > 0.0#) Then
            AddSeams(modLayerConstants.SkirtBack, modLayerConstants.colLBack, True)
            AddSeams(modLayerConstants.SkirtSideBack, modLayerConstants.colLSBack, True)
        End If

        ' The centre back label is 0.5 inside the body width, and the side back label is 5 inside
        ' it.
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, modLayerConstants.SkirtBack)

        dpP0.X = -(gdBodyWidth - 5.0#)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, modLayerConstants.SkirtSideBack)

        ' The side back layer moves by the offset left in dpP0. The centre back then moves further
        ' left by three pleat widths when there are side box pleats, or by 3 otherwise, with no
        ' vertical shift. For example, a pleat width of 1.5 adds 4.5.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(modLayerConstants.SkirtSideBack, dpP0)

        If (udtStyle.SsBoxPleat = True) Then
            dpP0.X -= (udtSetting.SkirtPleatWidth * 3.0#)
        Else
            dpP0.X -= 3.0#
        End If
        dpP0.Y = 0.0#
        SeparatePieces(modLayerConstants.SkirtBack, dpP0)

    End Sub
End Module
