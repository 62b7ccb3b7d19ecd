''' <summary>
''' Draws the flat pattern pieces for many skirt styles into the active CAD drawing, and each Friend
''' routine puts one or more pieces on fixed seam-all layers. A routine picks a layer and colour and
''' fills the module's shared points from helpers such as GetKnitSkirtDimensions, the hemline
''' calculators or GetCircleSkirtRadius. It then joins the points with lines and arcs, adds seams
''' when udtSetting.SeamAll is above zero, labels the piece and ends with SeparatePieces. The points
''' are module fields, so each routine refills them before use. SidePanelSkirtFront must run before
''' SidePanelSkirtBack, whose panel reads the seam length the front stores, and waist and hem
''' lengths also go to globals such as gdFWaistLength.
''' </summary>
Module modSkirtStyles
    ''' <summary>
    ''' Holds the result of the last gActiveCAD.Last call; the handle in glEHandle0 is given xdata
    ''' only when this is True.
    ''' </summary>
    Private bReturnVal As Boolean
    Private HemAllowance As Double
    ''' <summary>
    ''' Front side seam length from waist to hem, summed in SidePanelSkirtFront from the upper line
    ''' or arc plus the hip-to-hem line. SkirtSidePanel uses it as the Y of the panel's top edge, so
    ''' the front routine must run before the panel is drawn.
    ''' </summary>
    Private dFSideseamLength As Double
    ''' <summary>
    ''' Back side seam length, summed the same way in SidePanelSkirtBack.
    ''' </summary>
    Private dBSideseamLength As Double

    ''' <summary>
    ''' Hem points under the gore line in the gored styles, built from the gore point's X and the
    ''' centre hem's Y and passed to the princess hem shapes.
    ''' </summary>
    Private FCenterHem As Point2d
    Private BCenterHem As Point2d
    Private CfHem As Point2d
    Private CbHem As Point2d

    ''' <summary>
    ''' Scratch points reused for label positions, SeparatePieces offsets, arc middle points and
    ''' temporary line ends; their values change many times within one routine.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d


    ''' <summary>
    ''' Outline points filled by GetKnitSkirtDimensions and the hemline calculators; front side
    ''' points lie toward negative X from centre front at X 0, and the back centre lies near X
    ''' -gdBodyWidth.
    ''' </summary>
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    ''' <summary>
    ''' Hip widths: SlashWaistSkirt and OneSeamSkirtFront set them, and ScarfHemSkirtBack reads FHip
    ''' for its offset without setting it.
    ''' </summary>
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' Front and back waist widths from GetKnitSkirtDimensions, read by the sarong, scarf hem and
    ''' slash waist styles.
    ''' </summary>
    Private FWaist As Double
    Private BWaist As Double

    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    ''' <summary>
    ''' Side hip points lifted 0.25 above the hip to serve as the middle point of the waist-to-hip
    ''' side arc; the scarf hem styles reuse them for their angled side corner.
    ''' </summary>
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private FSideWaist As Point2d

    Private LDart1 As Point2d ' the waist skirt
    ''' <summary>
    ''' Sits 2 below the gore point on the waist and is the lower end of the short dart line that
    ''' both gored pieces share; LDart1 and RDart1 hold the same point, one for each piece.
    ''' </summary>
    Private DartPt1 As Point2d
    Private RDart1 As Point2d
    ''' <summary>
    ''' Scratch length, used as a distance along the hem arc in ThreeQtrCircleSkirt and as the
    ''' marking length in SlashWaistSkirt.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Scratch points for the sarong curves and for the back-centre facing corners of the circle
    ''' styles.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P4 As Point2d

    ''' <summary>
    ''' Facing widths from GetExtensions in the circle styles; the sarong routines overwrite
    ''' FExtension with FWaist - 2.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double

    ''' <summary>
    ''' Draws one straight front piece: a waistline or casing from CF to the side, the CF seam, the
    ''' side as an arc or line to the hip and a line to the hem, then the hem shape, seams and a
    ''' label, and finally hands the layer to SeparatePieces.
    ''' </summary>
    Friend Sub StraightSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
            gActiveCAD.SetColor(-1, colLFront)
            ' Every outline point below comes from this call and from CalcFrontSkirtHemline, so no
            ' point left by an earlier style routine reaches this piece.
            GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            ' FMidHip is the side hip point raised 0.25 and becomes the middle point for AddArcBP;
            ' a hip at Y 12 puts it at the hip X and Y 12.25.
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            ' LWaist 1 and 3 hand the waistline to DrawSkirtFrontCasing. Only the other values
            ' draw a plain line and store its length in gdFWaistLength, so with a casing that
            ' global keeps whatever was set before.
            Select Case udtStyle.LWaist
                Case 1, 3 'ELASTIC CASING
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, SkirtFrontSeamAllLayer, colLFront)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' WaistFit 3 gives a straight side from waist to hip; any other value draws the arc
            ' through FMidHip.
            Select Case udtStyle.WaistFit
                Case 3 : AddLineBP(FSideWaist, FSideHip)
                Case Else : AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            FilledRectangleMarking(FSideHip)
            ' The lower side line is drawn only when the finished length passes the hip depth.
            ' FinLength 22 with HipDepth 8 draws it, while FinLength 8 leaves the side ending at
            ' the hip point.
            If udtSetting.FinLength > udtSetting.HipDepth Then
                AddLineBP(FSideHip, FSideHem)
            End If

            SkirtFrontHemShapes(CfHem, FSideHem)
            ' Seams are added after every outline entity is on the layer, and only when an
            ' allowance is set; SeamAll 0 leaves the bare outline.
            If udtSetting.SeamAll > 0 Then AddSeams(SkirtFrontSeamAllLayer, colLFront)

            ' draw text for pattern pieces on correct layer at end
            dpP0.X = -6 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            ' The label point is 6 left of CF and 2 below the CF waist.
            DrawStyleText(dpP0, SkirtFrontSeamAllLayer)

            ' The offset handed to SeparatePieces is (0, -(FinLength + 3)), e.g. (0, -25) for
            ' FinLength 22.
            dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + 3)
            SeparatePieces(SkirtFrontSeamAllLayer, dpP0)
        Catch ex As Exception
            ' Any exception ends the drawing at the failing step and is reported through
            ' GeneralError under this routine's name; it is not rethrown.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of StraightSkirtFront, built the same way from the back points on the back
    ''' layer; it has no Try block, so exceptions reach the caller.
    ''' </summary>
    Friend Sub StraightSkirtBack()
        gActiveCAD.SetLayer(-1, SkirtBackSeamAllLayer)
        gActiveCAD.SetColor(-1, colLBack)
        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        Select Case udtStyle.LWaist
            Case 1, 3
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, SkirtBackSeamAllLayer, colLBack)
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
                ' With a plain waist, the drawn back waistline's length goes to gdBWaistLength;
                ' casings leave that global as it was set before.
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select
        SkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.WaistFit
            Case 3 : AddLineBP(BSideWaist, BSideHip)
            Case Else : AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select
        If udtSetting.FinLength > udtSetting.HipDepth Then
            AddLineBP(BSideHip, BSideHem)
        End If
        FilledRectangleMarking(BSideHip)

        SkirtBackHemShapes(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(SkirtBackSeamAllLayer, colLBack)
        ' draw text for pattern pieces on correct layer at end
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 2
        ' The label point is 2 in from X -gdBodyWidth, e.g. -18 for a body width of 20, and 2
        ' below the CB waist.
        gsPieceName = "Back"
        DrawText(dpP0, SkirtBackSeamAllLayer)

        ' A gdBackXOffset of 0 is taken as unset and becomes -4; any nonzero value, such as the
        ' one StraightGoredSkirtBack stores, is kept and reused here.
        If gdBackXOffset = 0 Then gdBackXOffset = -4
        dpP0.X = gdBackXOffset : dpP0.Y = -(udtSetting.FinLength + 3)
        SeparatePieces(SkirtBackSeamAllLayer, dpP0)
    End Sub


    ''' <summary>
    ''' Splits the front into a centre front piece and a side front piece along a gore line at
    ''' FDartPosition on the waist, each on its own layer, then separates them and records the side
    ''' front offset.
    ''' </summary>
    Friend Sub StraightGoredSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
            gActiveCAD.SetColor(-1, colLFront)

            GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            ' RDart1 is what Locate returns for FDartPosition from CfWaistPt toward FSideWaist.
            ' LDart1 copies it so that both pieces start their gore edge from one waist point, and
            ' DartPt1 sits 2 below it as the lower end of the short dart line.
            Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
            LDart1.X = RDart1.X : LDart1.Y = RDart1.Y
            DartPt1.X = RDart1.X : DartPt1.Y = RDart1.Y - 2
            ' FCenterHem keeps the gore X at hem height and is passed to the princess hem call.
            FCenterHem.X = RDart1.X : FCenterHem.Y = CfHem.Y
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            ' Only the X parts of the empire dart globals are written, so their Y parts stay as
            ' set elsewhere.
            gdpEmpireFRDart.X = RDart1.X
            gdpEmpireFLDart.X = LDart1.X
            DrawSkirtGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, SkirtFrontSeamAllLayer, colLFront, SkirtSideFrontSeamAllLayer, colLSFront)
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' Layer and colour are set again after the casing and CF seam calls, so the dart line
            ' that follows goes to the centre front layer whatever those calls left active.
            gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
            gActiveCAD.SetColor(-1, colLFront) ' reset seam color

            AddLineBP(RDart1, DartPt1) ' front skirt dart
            ' gdHemLength is the straight hem width of the centre front piece, from CfHem to the
            ' gore X at hem height; a gore 4 left of CF gives 4.
            dpP1.X = DartPt1.X : dpP1.Y = FCenterHem.Y
            gdHemLength = LINELENGTH(CfHem, dpP1)

            gActiveCAD.SetLayer(-1, SkirtSideFrontSeamAllLayer)
            gActiveCAD.SetColor(-1, colLSFront) ' reset side front color

            ' ULength 2 leaves out the side front waistline; every other value draws it from the
            ' side waist to the gore point.
            If udtStyle.ULength <> 2 Then AddLineBP(FSideWaist, LDart1) ' front side skirt waistline
            ' The same dart segment is drawn again on the side front layer, so each piece has its
            ' own copy of the gore edge.
            AddLineBP(LDart1, DartPt1) ' front skirt dart
            Select Case udtStyle.WaistFit
                Case 3 : AddLineBP(FSideWaist, FSideHip)
                Case Else : AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select
            ' As in the straight front, the hip-to-hem side line needs FinLength to be greater
            ' than HipDepth.
            If udtSetting.FinLength > udtSetting.HipDepth Then
                AddLineBP(FSideHip, FSideHem)
            End If
            FilledRectangleMarking(FSideHip)
            ' The grainline runs 3 right of the side hip X, from 1 below the waist to 2 above the
            ' hem.
            dpP0.X = FSideHip.X + 3 : dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 3 : dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)
            ' giComponentFlag is a global that is set to 5 just before the princess hem call and
            ' stays at 5 afterwards.
            giComponentFlag = 5
            ' DartPt1 is passed for all three of the middle arguments.
            SkirtFrontPrincessHemShapes(CfHem, FCenterHem, DartPt1, DartPt1, DartPt1, FSideHem)
            If udtSetting.SeamAll > 0 Then
                AddSeams(SkirtFrontSeamAllLayer, colLFront)
                AddSeams(SkirtSideFrontSeamAllLayer, colLSFront)
            End If
            ' draw text for pattern pieces on correct layer at end
            dpP0.X = DartPt1.X + 1 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, SkirtFrontSeamAllLayer)
            dpP0.X = FSideHip.X + 1 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Side Front"
            DrawText(dpP0, SkirtSideFrontSeamAllLayer)
            ' The centre front keeps an X offset of 0 and the side front gets -4, both FinLength +
            ' 3 down; gdSideFrontXOffset records the -4.
            dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + 3)
            SeparatePieces(SkirtFrontSeamAllLayer, dpP0)
            dpP0.X = -4 : dpP0.Y = -(udtSetting.FinLength + 3)
            SeparatePieces(SkirtSideFrontSeamAllLayer, dpP0)
            gdSideFrontXOffset = dpP0.X
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the gored front. Here Locate fills LDart1 from CbWaistPt with
    ''' BDartPosition and RDart1 copies it, so the two names swap roles compared with the front.
    ''' </summary>
    Friend Sub StraightGoredSkirtBack()
        gActiveCAD.SetLayer(-1, SkirtBackSeamAllLayer)
        gActiveCAD.SetColor(-1, colLBack)

        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
        RDart1.X = LDart1.X : RDart1.Y = LDart1.Y
        DartPt1.X = RDart1.X : DartPt1.Y = LDart1.Y - 2
        BCenterHem.X = RDart1.X : BCenterHem.Y = CbHem.Y
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        gdpEmpireBRDart.X = RDart1.X
        gdpEmpireBLDart.X = LDart1.X
        DrawSkirtGoredBackCasing(CbWaistPt, BSideWaist, LDart1, SkirtBackSeamAllLayer, colLBack, SkirtSideBackSeamAllLayer, colLSBack)
        SkirtBackSeams(CbWaistPt, CbHem)

        ' The dart segment goes on the back layer first; after the layer switch, the same segment
        ' is drawn from RDart1 on the side back layer.
        AddLineBP(LDart1, DartPt1) ' Back dart
        gActiveCAD.SetLayer(-1, SkirtSideBackSeamAllLayer)
        gActiveCAD.SetColor(-1, colLSBack) ' reset side back color

        AddLineBP(RDart1, DartPt1) ' back  dart
        Select Case udtStyle.WaistFit
            Case 3 : AddLineBP(BSideWaist, BSideHip)
            Case Else : AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select
        If udtSetting.FinLength > udtSetting.HipDepth Then
            AddLineBP(BSideHip, BSideHem)
        End If

        FilledRectangleMarking(BSideHip)

        'grain line
        dpP0.X = BSideHip.X - 3 : dpP0.Y = BSideWaist.Y - 1
        ' The grainline sits 3 left of the back side hip, mirroring the front's +3, and runs from
        ' 1 below the waist to 2 above the hem.
        dpP1.X = BSideHip.X - 3 : dpP1.Y = BSideHem.Y + 2
        DrawGrainline(dpP0, dpP1)
        SkirtBackPrincessHemShapes(CbHem, BCenterHem, DartPt1, DartPt1, DartPt1, BSideHem)
        If udtSetting.SeamAll > 0 Then
            AddSeams(SkirtBackSeamAllLayer, colLBack)
            AddSeams(SkirtSideBackSeamAllLayer, colLSBack)
        End If

        ' draw text for pattern pieces on correct layer at end
        dpP0.X = -(gdBodyWidth - 0.5) : dpP0.Y = CbWaistPt.Y - 2
        ' The labels are 0.5 and 5 in from X -gdBodyWidth, e.g. -19.5 and -15 for a body width of
        ' 20.
        gsPieceName = "Back"
        DrawText(dpP0, SkirtBackSeamAllLayer)
        dpP0.X = -(gdBodyWidth - 5) : dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, SkirtSideBackSeamAllLayer)

        ' The offsets are keyed to FSideHip.X from this call's GetKnitSkirtDimensions: the side
        ' back goes at that X and the back 4 further left, e.g. -9 and -13. Both are stored, and
        ' StraightSkirtBack reuses gdBackXOffset when it is nonzero.
        dpP0.X = FSideHip.X : dpP0.Y = -(udtSetting.FinLength + 3)
        SeparatePieces(SkirtSideBackSeamAllLayer, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = FSideHip.X - 4 : dpP0.Y = -(udtSetting.FinLength + 3)
        SeparatePieces(SkirtBackSeamAllLayer, dpP0)
        gdBackXOffset = dpP0.X
    End Sub


    ''' <summary>
    ''' Draws both the front and back pieces of a gathered skirt in one call as near-rectangles
    ''' whose waist width is the gathered quarter waist; it sets the waist points itself instead of
    ''' calling GetKnitSkirtDimensions.
    ''' </summary>
    Friend Sub StraightGatheredSkirt()
        ' Gathers is SkirtGathers times (waist + ease) / 4; a factor of 2 with waist 28 and ease 1
        ' gives 14.5, which becomes the width of each piece.
        Dim Gathers As Double
        gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
        gActiveCAD.SetColor(-1, colLFront)

        ' skirt gathers * (waist + ease) / 4 = front / back waistline extended
        Gathers = udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        ' first do front
        CfWaistPt.X = 0
        ' The CF waist starts at Y = FinLength, or at FinLength + RaiseWaist for ULength 2, e.g.
        ' 22 + 2 = 24; Y 0 is the hem level.
        If udtStyle.ULength = 2 Then
            CfWaistPt.Y = udtSetting.FinLength + udtSetting.RaiseWaist
        Else
            CfWaistPt.Y = udtSetting.FinLength
        End If
        ' The side waist copies the CF height before the FWaistStyle shift, so only the CF end
        ' moves. Style 2 raises it and style 3 lowers it by CfWaistDepth, which slopes the
        ' waistline.
        FSideWaist.X = -Gathers
        FSideWaist.Y = CfWaistPt.Y
        Select Case udtStyle.FWaistStyle
            Case 2 : CfWaistPt.Y = CfWaistPt.Y + udtSetting.CfWaistDepth
            Case 3 : CfWaistPt.Y = CfWaistPt.Y - udtSetting.CfWaistDepth
        End Select

        ' Only FSideHem.X is replaced afterwards, with -Gathers, so the side becomes a vertical
        ' line from FSideWaist while its lower Y still comes from CalcFrontSkirtHemline.
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
        SkirtFrontSeams(CfWaistPt, CfHem)
        ' The stored waist lengths are the plain quarter waist with ease, not the gathered width
        ' that is drawn: 29 / 4 = 7.25 against 14.5 in the example above.
        gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        gdBWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        AddLineBP(CfWaistPt, FSideWaist)
        FSideHem.X = -Gathers
        AddLineBP(FSideWaist, FSideHem)

        ' add hemline shape
        SkirtFrontHemShapes(CfHem, FSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(SkirtFrontSeamAllLayer, colLFront)

        ' draw text for pattern pieces on correct layer at end
        dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Front"
        DrawStyleText(dpP0, SkirtFrontSeamAllLayer)
        dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + 3)
        SeparatePieces(SkirtFrontSeamAllLayer, dpP0)

        'now do back piece
        gActiveCAD.SetLayer(-1, SkirtBackSeamAllLayer)
        gActiveCAD.SetColor(-1, colLBack)
        ' The back starts at X -gdBodyWidth and runs right by Gathers; a body width of 20 with
        ' Gathers 14.5 puts BSideWaist at X -5.5.
        CbWaistPt.X = -gdBodyWidth
        If udtStyle.ULength = 2 Then
            CbWaistPt.Y = udtSetting.FinLength + udtSetting.RaiseWaist
        Else
            CbWaistPt.Y = udtSetting.FinLength
        End If
        BSideWaist.X = -(gdBodyWidth - Gathers)
        BSideWaist.Y = CbWaistPt.Y
        ' BWaistStyle shifts only the CB end, as FWaistStyle does at the front.
        Select Case udtStyle.BWaistStyle
            Case 2 : CbWaistPt.Y = CbWaistPt.Y + udtSetting.CbWaistDepth
            Case 3 : CbWaistPt.Y = CbWaistPt.Y - udtSetting.CbWaistDepth
        End Select
        ' CbHem is seeded at the CB X and Y 0 before it is given to CalcBackSkirtHemline.
        CbHem.X = CbWaistPt.X
        CbHem.Y = 0
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SkirtBackSeams(CbWaistPt, CbHem)
        ' BSideHem takes the side waist X, so the back side is a vertical line.
        BSideHem.X = BSideWaist.X
        AddLineBP(CbWaistPt, BSideWaist)
        AddLineBP(BSideWaist, BSideHem)

        ' add hemline shape
        SkirtBackHemShapes(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(SkirtBackSeamAllLayer, colLBack)

        ' draw text for pattern pieces on correct layer at end
        dpP0.X = CbWaistPt.X + 4 : dpP0.Y = CfWaistPt.Y - 2
        ' The back label's Y follows the front CF waist, CfWaistPt.Y - 2, not the back one.
        gsPieceName = "Back"
        DrawText(dpP0, SkirtBackSeamAllLayer)
        ' The back offset X is -(Gathers × 1.5), e.g. -21.75 for Gathers 14.5, so it scales with
        ' the piece width.
        dpP0.X = -(Gathers * 1.5) : dpP0.Y = -(udtSetting.FinLength + 3)
        SeparatePieces(SkirtBackSeamAllLayer, dpP0)

    End Sub


    ''' <summary>
    ''' CircleType 2, 3 and 4 go to the three-quarter, half and quarter circle builders; any other
    ''' value draws the full circle piece here.
    ''' </summary>
    Friend Sub CircleSkirt()
        Select Case udtStyle.CircleType
            Case 2 : ThreeQtrCircleSkirt()
            Case 3 : HalfCircleSkirt()
            Case 4 : QuarterCircleSkirt()
            Case Else
                ' FinLength is an Integer, so the skirt length this branch works with is a whole
                ' number.
                Dim FinLength As Integer
                Dim CirWaistlineLength As Double
                Dim iClosure As Integer, iBClosure As Integer
                Dim FullCircleCircumference As Double
                gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
                gActiveCAD.SetColor(-1, colLFront)
                GetExtensions(FExtension, BExtension)
                ' CirWaistlineLength receives the circle radius from GetCircleSkirtRadius; a
                ' circumference of 29 gives 29 / (2π) ≈ 4.62.
                GetCircleSkirtRadius(CirWaistlineLength, FullCircleCircumference, FinLength, iClosure, iBClosure)
                ' create UL point of the full circle
                CbWaistPt.X = -CirWaistlineLength
                ' The waist ends lie at (±r, FinLength) and the hem ends at (±(r + FinLength),
                ' FinLength). With the middle points below, both arcs are half-circles about (0,
                ' FinLength).
                CbWaistPt.Y = FinLength
                ' create UR point of the full circle
                CfWaistPt.X = CirWaistlineLength
                CfWaistPt.Y = FinLength
                ' create lower back center point
                CbHem.X = -(CirWaistlineLength + FinLength)
                CbHem.Y = FinLength
                ' create lower front center point
                CfHem.X = (CirWaistlineLength + FinLength)
                CfHem.Y = FinLength
                ' connect waistline back
                ' connect waistline front
                dpP1.X = 0 : dpP1.Y = FinLength - CirWaistlineLength
                ' Worked through with r 4.62 and FinLength 20, this gives a waist arc from (-4.62,
                ' 20) through (0, 15.38) and a hem arc through (0, -4.62) to (24.62, 20).
                AddArcBP(CbWaistPt, dpP1, CfWaistPt)  ' waistline '
                dpP1.X = 0 : dpP1.Y = -CirWaistlineLength
                AddArcBP(CbHem, dpP1, CfHem)  ' hemline '

                ' vertical bottom extension
                'vertical upper extension 
                AddLineBP(CbWaistPt, CbHem)

                ' Because CfWaistPt and CfHem share Y = FinLength, the CF edge is horizontal.
                ' Closures 1, 13, 20 and 22 add a CF line and a facing strip FExtension high above
                ' it, and other closures draw the plain edge. The back edge is a plain line for
                ' every iBClosure value.
                Select Case iClosure
                    Case 1, 13, 20, 22
                        ' draw front CF
                        DrawCF(CfWaistPt, CfHem)

                        dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension
                        dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension
                        AddLineBP(dpP0, dpP1) ' outside facing waistline
                        dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension
                        AddLineBP(CfWaistPt, dpP0) ' vertical facing 
                        dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension
                        AddLineBP(CfHem, dpP1) ' hemline shape
                    Case Else
                        AddLineBP(CfWaistPt, CfHem)
                End Select
                '' add in text
                dpP0.X = 3 : dpP0.Y = FinLength - 5
                gsPieceName = "Full Circle Skirt Front/Back"
                DrawStyleText(dpP0, SkirtFrontSeamAllLayer)
                If udtSetting.SeamAll > 0 Then
                    AddSeams(SkirtFrontSeamAllLayer, colLFront)
                End If
                ' Only the Yoked and Flounced styles move this piece with SeparatePieces; other
                ' styles leave it where it was drawn.
                Select Case udtStyleText.LStyle
                    Case "Yoked", "Flounced"
                        GetSeparatePiecesFrontOffset(dpP0)
                        SeparatePieces(SkirtFrontSeamAllLayer, dpP0)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Builds the half-circle piece. The waist curve is cut from a half-circle of doubled radius,
    ''' with an optional back facing, front closure facings or a pocket along the CF edge.
    ''' </summary>
    Friend Sub HalfCircleSkirt()  'https://modaservice.com/circle-skirt-math.html
        Dim FinLength As Integer
        Dim iClosure As Integer, iBClosure As Integer
        Dim CRadius As Double
        Dim WaistArcPt As Point2d
        Dim FullCircleCircumference As Double
        gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
        gActiveCAD.SetColor(-1, colLFront)
        GetExtensions(FExtension, BExtension)
        GetCircleSkirtRadius(CRadius, FullCircleCircumference, FinLength, iClosure, iBClosure)
        ' Doubling the radius makes the half-circle through (±CRadius, FinLength) as long as the
        ' whole waist circumference: 29 / (2π) ≈ 4.62 doubles to 9.23, and π × 9.23 ≈ 29.
        CRadius *= 2

        ' create UL point of the full circle
        CbWaistPt.X = -CRadius
        CbWaistPt.Y = FinLength
        ' create UR point of the full circle
        CfWaistPt.X = CRadius
        CfWaistPt.Y = FinLength

        'Arc up to waistline
        dpP1.X = 0 : dpP1.Y = FinLength - CRadius
        Dim ArcLength As Double = LENGTHOFARC(CbWaistPt, dpP1, CfWaistPt)
        ' When LENGTHOFARC gives NaN, CRadius shrinks by 0.01, which moves only the middle point,
        ' and the length is taken once more. The end points keep the first radius, and no second
        ' retry follows.
        If Double.IsNaN(ArcLength) Then
            CRadius -= 0.01
            dpP1.X = 0 : dpP1.Y = FinLength - CRadius
            ArcLength = LENGTHOFARC(CbWaistPt, dpP1, CfWaistPt)
        End If
        ' WaistArcPt is the point ArcLength / 4 from CfWaistPt, and CbWaistPt is then replaced by
        ' the point LocateMidArc returns for the arc. The waist arc drawn below therefore runs
        ' from that point through WaistArcPt to CfWaistPt, not across the whole half-circle.
        LocatePtArc(CfWaistPt, dpP1, CbWaistPt, ArcLength / 4, WaistArcPt)
        LocateMidArc(CbWaistPt, dpP1, CfWaistPt, CbWaistPt)

        ' create lower front CF Hem
        CfHem.X = CfWaistPt.X + FinLength
        ' CfHem lies FinLength further out along the horizontal CF edge, and CbHem lies FinLength
        ' straight below the new CbWaistPt.
        CfHem.Y = FinLength
        ' create lower back center point
        CbHem.X = CbWaistPt.X
        CbHem.Y = CbWaistPt.Y - FinLength

        AddArcBP(CbWaistPt, WaistArcPt, CfWaistPt)
        ' The hem arc gets a middle point only 0.25 right of CbHem.
        dpP1.X = CbHem.X + 0.25 : dpP1.Y = CbHem.Y
        AddArcBP(CbHem, dpP1, CfHem)

        ' vertical bottom extension

        Select Case iBClosure
            ' With iBClosure 3 the CB edge is vertical, so the back facing is a strip BExtension
            ' wide to its left, with a CB line drawn on the edge.
            Case 3
                DrawCB(CbWaistPt, CbHem)
                dpP0.X = CbWaistPt.X - BExtension : dpP0.Y = CbWaistPt.Y
                dpP1.X = CbHem.X - BExtension : dpP1.Y = CbHem.Y
                AddLineBP(dpP0, dpP1) ' back facing bottom
                AddLineBP(CbWaistPt, dpP0) ' back facing vertical top
                AddLineBP(CbHem, dpP1) ' hemline shape
            Case Else
                'vertical upper extension 
                AddLineBP(CbWaistPt, CbHem)
        End Select

        Select Case iClosure
            Case 1, 13, 20, 22
                ' draw front CF
                DrawCF(CfWaistPt, CfHem)

                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension
                AddLineBP(dpP0, dpP1) ' outside facing waistline
                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension
                AddLineBP(CfWaistPt, dpP0) ' vertical facing 
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension
                AddLineBP(CfHem, dpP1) ' hemline shape
            ' Closure 21 widens the facing strip to FExtension + 1 and adds a second CF line at
            ' FExtension height.
            Case 21
                ' draw front CF
                DrawCF(CfWaistPt, CfHem)

                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension + 1
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(dpP0, dpP1) ' outside facing waistline
                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension + 1
                AddLineBP(CfWaistPt, dpP0) ' vertical facing 
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(CfHem, dpP1) ' hemline shape
                'zipper line
                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension
                DrawCF(dpP0, dpP1)
            Case Else
                ' LWaist 100 adds a pocket opening on the CF edge. Its far end is at X CRadius +
                ' HipDepth, because CRadius + (CRadius + DPocket) with DPocket = HipDepth -
                ' CRadius reduces to that; CRadius 9.23 and HipDepth 8 put it at 17.23. A CF line
                ' runs from there back to the waist, a plain line runs on to the hem, and a box
                ' FExtension + 1 high sits over the opening.
                Select Case udtStyle.LWaist
                    Case 100 'for circle skirt with pocket- add pocket'
                        Dim iMarking As Double
                        Dim DPocket As Double
                        iMarking = udtSetting.HipDepth - CRadius
                        DPocket = iMarking ' depth of pocket
                        dpP0.X = CRadius + (CRadius + DPocket) : dpP0.Y = FinLength
                        dpP1.X = CRadius + FinLength : dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CRadius + (CRadius + DPocket) : dpP0.Y = FinLength
                        dpP1.X = CRadius : dpP1.Y = FinLength
                        DrawCF(dpP0, dpP1) ' draw CF line
                        FilledRectangleMarking(dpP0)
                        dpP0.X = CRadius : dpP0.Y = FinLength + FExtension + 1
                        dpP1.X = CRadius + (CRadius + DPocket) : dpP1.Y = FinLength + FExtension + 1
                        AddLineBP(dpP0, dpP1) 'add pulllineDoc drawn
                        dpP0.X = CRadius : dpP0.Y = FinLength
                        dpP1.X = CRadius : dpP1.Y = FinLength + FExtension + 1  'add left side line pocket
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CRadius + (CRadius + DPocket) : dpP0.Y = FinLength + FExtension + 1
                        dpP1.X = CRadius + (CRadius + DPocket) : dpP1.Y = FinLength  'add right side pocket
                        AddLineBP(dpP0, dpP1)
                    Case Else
                        AddLineBP(CfWaistPt, CfHem)
                End Select
        End Select

        dpP0.X = 5 : dpP0.Y = FinLength - 10
        gsPieceName = "Skirt Front/Back"
        DrawStyleText(dpP0, SkirtFrontSeamAllLayer)

        If udtSetting.SeamAll > 0 Then
            AddSeams(SkirtFrontSeamAllLayer, colLFront)
        End If
        Select Case udtStyleText.LStyle
            Case "Yoked", "Flounced"
                GetSeparatePiecesFrontOffset(dpP0)
                SeparatePieces(SkirtFrontSeamAllLayer, dpP0)
        End Select
    End Sub

    ''' <summary>
    ''' Builds the three-quarter circle piece. The radius is scaled by 4/3, and the waist and hem
    ''' half-circles are trimmed at matching fractions from CF.
    ''' </summary>
    Friend Sub ThreeQtrCircleSkirt()
        Dim FinLength As Integer
        Dim iClosure As Integer, iBClosure As Integer
        Dim CRadius As Double
        Dim WaistArcPt As Point2d, HemArcPt As Point2d
        Dim FullCircleCircumference As Double
        gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
        gActiveCAD.SetColor(-1, colLFront)
        GetExtensions(FExtension, BExtension)
        GetCircleSkirtRadius(CRadius, FullCircleCircumference, FinLength, iClosure, iBClosure)
        ' A circle of radius r × 4/3 has three quarters of its circumference equal to the waist: r
        ' 4.62 becomes 6.15, whose full circle is about 38.7 and three quarters of that about 29.
        CRadius *= (4 / 3)

        ' create UL point of the full circle
        CbWaistPt.X = -CRadius
        CbWaistPt.Y = FinLength
        ' create UR point of the full circle
        CfWaistPt.X = CRadius
        CfWaistPt.Y = FinLength
        ' create lower back center point
        CbHem.X = -(CRadius + FinLength)
        CbHem.Y = FinLength
        ' create lower front center point
        CfHem.X = (CRadius + FinLength)
        CfHem.Y = FinLength

        'compute top of hip and lower hip on line
        dpP1.X = 0 : dpP1.Y = FinLength - CRadius
        ' Distances are taken along the waist half-circle from CF: WaistArcPt at C/3 and the new
        ' CbWaistPt at C/2, where C is the FullCircleCircumference from GetCircleSkirtRadius. For
        ' C 29 these are 9.67 and 14.5 on a half-circle of about 19.3, so the back end sits three
        ' quarters of the way round.
        LocatePtArc(CfWaistPt, dpP1, CbWaistPt, FullCircleCircumference / 3, WaistArcPt)
        LocatePtArc(CfWaistPt, dpP1, CbWaistPt, FullCircleCircumference / 2, CbWaistPt)
        dpP1.X = 0 : dpP1.Y = -CRadius
        ' waistArcLen here is the length of the hem half-circle through (0, -CRadius), whose
        ' radius is CRadius + FinLength; with FinLength 20 it is π × 26.15 ≈ 82.2.
        Dim waistArcLen As Double = LENGTHOFARC(CbHem, dpP1, CfHem)
        ' On NaN the radius drops by 0.01 and one more length is taken through the hem points with
        ' the new middle point.
        If Double.IsNaN(waistArcLen) Then
            CRadius -= 0.01
            dpP1.X = 0 : dpP1.Y = -CRadius
            waistArcLen = LENGTHOFARC(CbHem, dpP1, CfHem)
        End If

        ' Half the hem half-circle, 41.1 of 82.2 in the example, locates HemArcPt as the arc's
        ' middle point for AddArcBP. The 0.75 fraction used next for CbHem matches the waist end's
        ' 14.5 / 19.3.
        LegLength = waistArcLen - waistArcLen / 2
        LocatePtArc(CfHem, dpP1, CbHem, LegLength, HemArcPt)
        ' Three quarters of the hem half circle, measured from CfHem, becomes the new CbHem.
        LegLength = waistArcLen - waistArcLen / 4
        LocatePtArc(CfHem, dpP1, CbHem, LegLength, CbHem)
        AddArcBP(CbWaistPt, WaistArcPt, CfWaistPt)
        AddArcBP(CbHem, HemArcPt, CfHem)

        ' vertical bottom extension
        Select Case iBClosure
            Case 3
                DrawCB(CbWaistPt, CbHem)
                ' The facing is built by stepping BExtension along CB from each end and turning a
                ' right angle. The angle signs decide which side of CB it falls on;
                ' QuarterCircleSkirt uses the same signs.
                Locate(CbWaistPt, CbHem, BExtension, P0)
                LinePt(CbWaistPt, P0, BExtension, -gdRAngle, P0)
                Locate(CbHem, CbWaistPt, BExtension, P1)
                LinePt(CbHem, P1, BExtension, gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(CbWaistPt, P0)
                AddLineBP(CbHem, P1)
            Case Else
                'vertical upper extension 
                AddLineBP(CbWaistPt, CbHem)
        End Select

        ' The front closures and the LWaist 100 pocket follow the same rules as in
        ' HalfCircleSkirt, with CRadius now the 4/3 radius; the pocket end lands at 6.15 + 8 =
        ' 14.15.
        Select Case iClosure
            Case 1, 13, 20, 22
                ' draw front CF
                DrawCF(CfWaistPt, CfHem)

                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension
                AddLineBP(dpP0, dpP1) ' outside facing waistline
                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension
                AddLineBP(CfWaistPt, dpP0) ' vertical facing 
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension
                AddLineBP(CfHem, dpP1) ' hemline shape
            Case 21
                ' draw front CF
                DrawCF(CfWaistPt, CfHem)

                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension + 1
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(dpP0, dpP1) ' outside facing waistline
                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension + 1
                AddLineBP(CfWaistPt, dpP0) ' vertical facing 
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(CfHem, dpP1) ' hemline shape
                'zipper line
                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension
                DrawCF(dpP0, dpP1)
            Case Else
                Select Case udtStyle.LWaist
                    Case 100 'for circle skirt with pocket- add pocket'
                        Dim iMarking As Double
                        Dim DPocket As Double
                        iMarking = udtSetting.HipDepth - CRadius
                        DPocket = iMarking ' depth of pocket
                        dpP0.X = CRadius + (CRadius + DPocket) : dpP0.Y = FinLength
                        dpP1.X = CRadius + FinLength : dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CRadius + (CRadius + DPocket) : dpP0.Y = FinLength
                        dpP1.X = CRadius : dpP1.Y = FinLength
                        DrawCF(dpP0, dpP1) ' draw CF line
                        FilledRectangleMarking(dpP0)
                        dpP0.X = CRadius : dpP0.Y = FinLength + FExtension + 1
                        dpP1.X = CRadius + (CRadius + DPocket) : dpP1.Y = FinLength + FExtension + 1
                        AddLineBP(dpP0, dpP1) 'add pulllineDoc drawn
                        dpP0.X = CRadius : dpP0.Y = FinLength
                        dpP1.X = CRadius : dpP1.Y = FinLength + FExtension + 1  'add left side line pocket
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CRadius + (CRadius + DPocket) : dpP0.Y = FinLength + FExtension + 1
                        dpP1.X = CRadius + (CRadius + DPocket) : dpP1.Y = FinLength  'add right side pocket
                        AddLineBP(dpP0, dpP1)
                    Case Else
                        AddLineBP(CfWaistPt, CfHem)
                End Select

        End Select
        dpP0.X = 5 : dpP0.Y = FinLength - 10
        gsPieceName = "Skirt Front/Back"
        DrawStyleText(dpP0, SkirtFrontSeamAllLayer)
        If udtSetting.SeamAll > 0 Then
            AddSeams(SkirtFrontSeamAllLayer, colLFront)
        End If
        Select Case udtStyleText.LStyle
            Case "Yoked", "Flounced"
                GetSeparatePiecesFrontOffset(dpP0)
                SeparatePieces(SkirtFrontSeamAllLayer, dpP0)
        End Select
    End Sub

    ''' <summary>
    ''' Builds the quarter-circle piece from a radius four times the base one, trimming the waist
    ''' and hem arcs twice toward CF.
    ''' </summary>
    Friend Sub QuarterCircleSkirt()
        Dim FinLength As Integer
        Dim iClosure As Integer, iBClosure As Integer
        Dim CRadius As Double
        Dim WaistArcPt As Point2d
        Dim FullCircleCircumference As Double
        gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
        gActiveCAD.SetColor(-1, colLFront)
        GetExtensions(FExtension, BExtension)
        GetCircleSkirtRadius(CRadius, FullCircleCircumference, FinLength, iClosure, iBClosure)
        ' Four times the base radius turns 4.62 into 18.46, whose half-circle is about 58 long.
        CRadius *= 4

        ' create UL point of the full circle
        CbWaistPt.X = -CRadius
        CbWaistPt.Y = FinLength
        ' create UR point of the full circle
        CfWaistPt.X = CRadius
        CfWaistPt.Y = FinLength

        'Arc up to waistline
        dpP1.X = 0 : dpP1.Y = FinLength - CRadius
        Dim ArcLength As Double = LENGTHOFARC(CbWaistPt, dpP1, CfWaistPt)
        If Double.IsNaN(ArcLength) Then
            CRadius -= 0.01
            dpP1.X = 0 : dpP1.Y = FinLength - CRadius
            ArcLength = LENGTHOFARC(CbWaistPt, dpP1, CfWaistPt)
        End If

        LocatePtArc(CfWaistPt, dpP1, CbWaistPt, ArcLength / 4, WaistArcPt)
        ' As in HalfCircleSkirt, WaistArcPt is a quarter of the way from CF and CbWaistPt moves to
        ' the point LocateMidArc returns; CbHem, set next, lies FinLength below that point.
        LocateMidArc(CbWaistPt, dpP1, CfWaistPt, CbWaistPt)
        ' create lower front CF Hem
        CfHem.X = CfWaistPt.X + FinLength
        CfHem.Y = FinLength
        ' create lower back center point
        CbHem.X = CbWaistPt.X
        CbHem.Y = CbWaistPt.Y - FinLength

        '' connect waistline front
        'get half the length
        ArcLength = LENGTHOFARC(CbWaistPt, WaistArcPt, CfWaistPt)
        ' The waist is trimmed a second time. The arc from the new CbWaistPt to CF is measured,
        ' dpP0 is placed a quarter of the way along it from CF, and CbWaistPt moves to that arc's
        ' middle. With radius 18.46, an eighth of the circle is π × 18.46 / 4 ≈ 14.5, half of a 29
        ' circumference.
        LocatePtArc(CfWaistPt, WaistArcPt, CbWaistPt, ArcLength / 4, dpP0)
        LocateMidArc(CbWaistPt, WaistArcPt, CfWaistPt, CbWaistPt)
        'connect hemline
        'get half the length
        dpP1.X = CbHem.X + 0.25 : dpP1.Y = CbHem.Y
        ' The hem is trimmed the same way, starting from a middle point 0.25 right of CbHem. dpP1
        ' ends up a quarter of the way along from CfHem, and CbHem moves to the arc's middle.
        ArcLength = LENGTHOFARC(CbHem, dpP1, CfHem)
        LocatePtArc(CfHem, dpP1, CbHem, ArcLength / 4, dpP1)
        LocateMidArc(CbHem, dpP1, CfHem, CbHem)

        AddArcBP(CbWaistPt, dpP0, CfWaistPt)
        AddArcBP(CbHem, dpP1, CfHem)

        ' vertical bottom extension
        Select Case iBClosure
            Case 3
                DrawCB(CbWaistPt, CbHem)
                Locate(CbWaistPt, CbHem, BExtension, P0)
                LinePt(CbWaistPt, P0, BExtension, -gdRAngle, P0)
                Locate(CbHem, CbWaistPt, BExtension, P1)
                LinePt(CbHem, P1, BExtension, gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(CbWaistPt, P0)
                AddLineBP(CbHem, P1)
            Case Else
                'vertical upper extension 
                AddLineBP(CbWaistPt, CbHem)
        End Select

        Select Case iClosure
            Case 1, 13, 20, 22
                ' draw front CF
                DrawCF(CfWaistPt, CfHem)

                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension
                AddLineBP(dpP0, dpP1) ' outside facing waistline
                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension
                AddLineBP(CfWaistPt, dpP0) ' vertical facing 
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension
                AddLineBP(CfHem, dpP1) ' hemline shape
            Case 21
                ' draw front CF
                DrawCF(CfWaistPt, CfHem)

                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension + 1
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(dpP0, dpP1) ' outside facing waistline
                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension + 1
                AddLineBP(CfWaistPt, dpP0) ' vertical facing 
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(CfHem, dpP1) ' hemline shape
                'zipper line
                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y + FExtension
                DrawCF(dpP0, dpP1)
            Case Else
                Select Case udtStyle.LWaist
                    Case 100 'for circle skirt with pocket- add pocket'
                        Dim iMarking As Double
                        Dim DPocket As Double
                        iMarking = udtSetting.HipDepth - CRadius
                        DPocket = iMarking ' depth of pocket
                        dpP0.X = CRadius + (CRadius + DPocket) : dpP0.Y = FinLength
                        dpP1.X = CRadius + FinLength : dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CRadius + (CRadius + DPocket) : dpP0.Y = FinLength
                        dpP1.X = CRadius : dpP1.Y = FinLength
                        DrawCF(dpP0, dpP1) ' draw CF line
                        FilledRectangleMarking(dpP0)
                        dpP0.X = CRadius : dpP0.Y = FinLength + FExtension + 1
                        dpP1.X = CRadius + (CRadius + DPocket) : dpP1.Y = FinLength + FExtension + 1
                        AddLineBP(dpP0, dpP1) 'add pulllineDoc drawn
                        dpP0.X = CRadius : dpP0.Y = FinLength
                        dpP1.X = CRadius : dpP1.Y = FinLength + FExtension + 1  'add left side line pocket
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CRadius + (CRadius + DPocket) : dpP0.Y = FinLength + FExtension + 1
                        dpP1.X = CRadius + (CRadius + DPocket) : dpP1.Y = FinLength  'add right side pocket
                        AddLineBP(dpP0, dpP1)
                    Case Else
                        AddLineBP(CfWaistPt, CfHem)
                End Select

        End Select
        ' The label is placed relative to CfWaistPt, 3 right and 3 below, rather than at the fixed
        ' point the other circle builders use.
        dpP0.X = CfWaistPt.X + 3 : dpP0.Y = CfWaistPt.Y - 3
        gsPieceName = "Skirt Front/Back"
        DrawStyleText(dpP0, SkirtFrontSeamAllLayer)
        If udtSetting.SeamAll > 0 Then
            AddSeams(SkirtFrontSeamAllLayer, colLFront)
        End If
        Select Case udtStyleText.LStyle
            Case "Yoked", "Flounced"
                GetSeparatePiecesFrontOffset(dpP0)
                SeparatePieces(SkirtFrontSeamAllLayer, dpP0)
        End Select
    End Sub

    ''' <summary>
    ''' Fills the circle radius as circumference / (2π), the circumference itself, the skirt length
    ''' and the front closure code, choosing waist or hip measurements by udtStyleText.LStyle. The
    ''' Flounced and Circle styles also set the quarter waist globals.
    ''' </summary>
    Private Sub GetCircleSkirtRadius(ByRef CRadius As Double, ByRef dWaistCir As Double, ByRef FrontFinLength As Integer,
                                   ByRef iClosure As Integer, ByRef iBClosure As Integer)
        ' Only iClosure is assigned here; iBClosure comes back as the caller passed it.
        iClosure = udtStyle.LClosure ' back closure changed in dialog
        ' An LStyle other than these three leaves every output except iClosure unchanged.
        Select Case udtStyleText.LStyle
            Case "Flounced"
                ' Flounced uses the waist plus ease: 28 + 1 = 29 gives a radius of about 4.62 and
                ' 7.25 for both waist globals.
                dWaistCir = (udtMeas.WaistCir + udtSetting.WaistEase)
                CRadius = dWaistCir / (Math.PI * 2)
                gdFWaistLength = dWaistCir / 4
                gdBWaistLength = gdFWaistLength
                FrontFinLength = udtSetting.FinLength
            Case "Circle"
                Select Case udtStyle.LWaist
                    Case 2 ' Elastic top
                        dWaistCir = (udtMeas.WaistCir + udtSetting.WaistEase)
                        CRadius = dWaistCir / (Math.PI * 2)
                        gdFWaistLength = dWaistCir / 4
                        gdBWaistLength = gdFWaistLength
                    Case Else
                        ' Without an elastic top, the circle is sized on the hip plus hip ease,
                        ' e.g. 38 + 2 = 40, for a radius of about 6.37 and quarter lengths of 10.
                        dWaistCir = (udtMeas.HipCir + udtSetting.HipEase)
                        CRadius = dWaistCir / (Math.PI * 2)
                        gdFWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
                        gdBWaistLength = gdFWaistLength
                End Select
                FrontFinLength = udtSetting.FinLength
            Case "Yoked"
                dWaistCir = (udtMeas.HipCir + udtSetting.HipEase)
                CRadius = dWaistCir / (Math.PI * 2)
                ' Yoked takes the hip circle and shortens the length by the yoke depth, e.g. 24 -
                ' 6 = 18, and leaves the waist globals alone.
                FrontFinLength = udtSetting.FinLength - udtSetting.LYokeDepth

        End Select
    End Sub

    ''' <summary>
    ''' Draws the right front of a sarong with a wrap extension past CF, flips and separates it,
    ''' then calls SarongLeftSkirtFront and SarongSkirtBack, which refill the shared points for
    ''' their own pieces.
    ''' </summary>
    Friend Sub SarongSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
            gActiveCAD.SetColor(-1, colLFront)
            GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

            ' The extension reaches X = FWaist - 2 on the far side of CF, e.g. 6 for a front waist
            ' of 8; both waist globals take the unaltered front and back widths.
            FExtension = FWaist - 2
            gdFWaistLength = FWaist
            gdBWaistLength = BWaist

            dpP1.X = 0 : dpP1.Y = 5
            ' The CF line runs from the waist down to Y 5, where the extension's lower edge
            ' starts.
            DrawCF(CfWaistPt, dpP1) ' Mirror cf Line
            AddLineBP(CfWaistPt, FSideWaist)
            ' gActiveCAD.Last is read right after the waistline is added, so the waistline gets
            ' the do-not-copy xdata, and only when Last returns True.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

            ' The outline continues at waist height from CF out to the extension, then down its
            ' edge to Y 5, and later runs diagonally to the side hem.
            dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
            AddLineBP(CfWaistPt, dpP1)

            dpP0.X = FExtension : dpP0.Y = 5
            dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
            AddLineBP(dpP0, dpP1)

            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            CircleMarking(FSideWaist)

            ' add sides
            dpP1.X = FSideHip.X : dpP1.Y = 0
            AddLineBP(FSideHip, dpP1)
            FilledRectangleMarking(FSideHip)
            ' The closing diagonal runs from the side at hem level to the foot of the extension
            ' edge, e.g. from (-9, 0) to (6, 5).
            dpP0.X = FSideHip.X : dpP0.Y = 0
            dpP1.X = FExtension : dpP1.Y = 5
            AddLineBP(dpP0, dpP1)

            ' draw text for pattern pieces on correct layer at end
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Right Front"
            DrawStyleText(dpP0, SkirtFrontSeamAllLayer)
            If udtSetting.SeamAll > 0 Then
                AddSeams(SkirtFrontSeamAllLayer, colLFront)
            End If
            ' FlipSelected is called once the layer holds the outline, seams and label, and before
            ' SeparatePieces.
            FlipSelected(SkirtFrontSeamAllLayer)
            dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + 3)
            SeparatePieces(SkirtFrontSeamAllLayer, dpP0)

            ' create left front and back pieces
            SarongLeftSkirtFront()
            SarongSkirtBack()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the sarong left front on the side front layer and a matching tie end on the side back
    ''' layer. Both are built from curves made with LinePt and three-point arcs off the waist and
    ''' the extension.
    ''' </summary>
    Friend Sub SarongLeftSkirtFront()

        gActiveCAD.SetLayer(-1, SkirtSideFrontSeamAllLayer)
        gActiveCAD.SetColor(-1, colLSFront)
        ' This piece refills the shared points and FExtension exactly as the right front did.
        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        FExtension = FWaist - 2
        gdFWaistLength = FWaist
        gdBWaistLength = BWaist

        dpP1.X = 0 : dpP1.Y = 5
        DrawCF(CfWaistPt, dpP1) ' Mirror cf Line
        AddLineBP(CfWaistPt, FSideWaist)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
        dpP1.X = 10 : dpP1.Y = CfWaistPt.Y
        ' The upper curve starts at CF waist height. P0 is what LinePt gives for 10 at 20 degrees
        ' from (0, waist), and P2 is what it gives for 6 at 30 degrees from P0. Each pair is
        ' joined by an arc whose middle point is 0.25 right of its start, and the second one is
        ' also 0.25 up.
        LinePt(dpP0, dpP1, 10, DEG2RAD(20), P0)
        dpP1.X = 0.25 : dpP1.Y = CfWaistPt.Y
        AddArcBP(dpP0, dpP1, P0)

        dpP0.X = P0.X + 6 : dpP0.Y = P0.Y
        LinePt(P0, dpP0, 6, DEG2RAD(30), P2)
        dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y + 0.25
        AddArcBP(P0, dpP1, P2)

        'now add the line to the front piece
        dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y - 3
        dpP1.X = FExtension + 6 : dpP1.Y = CfWaistPt.Y - 3
        ' The lower curve starts 3 below the waist on the extension edge and goes to P1 at 6 and
        ' 45 degrees; an arc from P1 then closes onto P2.
        LinePt(dpP0, dpP1, 6, DEG2RAD(45), P1)
        dpP1.X = FExtension + 0.1 : dpP1.Y = CfWaistPt.Y - 2.75
        AddArcBP(dpP0, dpP1, P1)

        dpP1.X = P1.X + 0.25 : dpP1.Y = P1.Y + 0.1
        AddArcBP(P1, dpP1, P2)

        'now add extension back
        dpP0.X = FExtension : dpP0.Y = 5
        dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y - 3
        ' The extension edge stops 3 below the waist, where the lower curve begins, not at the
        ' waist as on the right front.
        AddLineBP(dpP0, dpP1)

        dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, dpP1, FSideHip)

        ' add sides
        dpP1.X = FSideHip.X : dpP1.Y = 0
        AddLineBP(FSideHip, dpP1)

        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X : dpP0.Y = 0
        dpP1.X = FExtension : dpP1.Y = 5
        AddLineBP(dpP0, dpP1)

        ' now do tie end back piece
        gActiveCAD.SetLayer(-1, SkirtSideBackSeamAllLayer)
        ' The tie end repeats the same P0, P2 and P1 construction, but its top starts at P3 and
        ' P4, the points 6 and 5.75 from P0 along the first arc, so only a short arc ends at P0.
        ' P3 gets a circle marking, and a line from P3 to the lower curve's start closes the
        ' piece.
        gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
        dpP1.X = 10 : dpP1.Y = CfWaistPt.Y
        LinePt(dpP0, dpP1, 10, DEG2RAD(20), P0)
        dpP1.X = 0.25 : dpP1.Y = CfWaistPt.Y
        LocatePtArc(P0, dpP1, dpP0, 6, P3)
        LocatePtArc(P0, dpP1, dpP0, 5.75, P4)
        AddArcBP(P3, P4, P0)
        CircleMarking(P3)

        dpP0.X = P0.X + 6 : dpP0.Y = P0.Y
        LinePt(P0, dpP0, 6, DEG2RAD(30), P2)
        dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y + 0.25
        AddArcBP(P0, dpP1, P2)

        'now add the line to the front piece
        dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y - 3
        dpP1.X = FExtension + 6 : dpP1.Y = CfWaistPt.Y - 3
        LinePt(dpP0, dpP1, 6, DEG2RAD(45), P1)
        dpP1.X = FExtension + 0.1 : dpP1.Y = CfWaistPt.Y - 2.75
        AddArcBP(dpP0, dpP1, P1)

        dpP1.X = P1.X + 0.25 : dpP1.Y = P1.Y + 0.1
        AddArcBP(P1, dpP1, P2)

        'now add extension back
        dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y - 3
        AddLineBP(P3, dpP0)

        dpP0.X = P0.X
        dpP0.Y = P0.Y - 0.5
        dpP1.X = P0.X
        dpP1.Y = P0.Y - 2
        ' The grainline hangs from 0.5 to 2 below P0.
        DrawGrainline(dpP0, dpP1)

        ' draw text for pattern pieces on correct layer at end
        dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 6
        gsPieceName = "Left Front"
        DrawText(dpP0, SkirtSideFrontSeamAllLayer)
        ' draw text for pattern pieces on correct layer at end
        dpP0.X = P3.X + 1 : dpP0.Y = P3.Y - 1
        gsPieceName = "Right Tie End"
        DrawText(dpP0, SkirtSideBackSeamAllLayer)

        If udtSetting.SeamAll > 0 Then
            AddSeams(SkirtSideFrontSeamAllLayer, colLSFront)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(SkirtSideBackSeamAllLayer, colLSBack)
        End If

        ' The offsets grow with the side hip width, |FSideHip.X| + 12 and + 16, e.g. 21 and 25 for
        ' a side at -9, and the tie end goes 5 lower than the left front.
        dpP0.X = Math.Abs(FSideHip.X) + 12 : dpP0.Y = -(udtSetting.FinLength + 3)
        SeparatePieces(SkirtSideFrontSeamAllLayer, dpP0) ' left front 
        dpP0.X = Math.Abs(FSideHip.X) + 16 : dpP0.Y = -(udtSetting.FinLength + 8)
        SeparatePieces(SkirtSideBackSeamAllLayer, dpP0) ' right back


    End Sub

    ''' <summary>
    ''' Draws the sarong back: a CB line tagged as a mirror line, then the waist, side arc and side
    ''' line, and a hem line at Y 0 back to CB.
    ''' </summary>
    Friend Sub SarongSkirtBack()
        gActiveCAD.SetLayer(-1, SkirtBackSeamAllLayer)
        gActiveCAD.SetColor(-1, colLBack)
        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        ' The CB line overshoots both ends by SeamAll, e.g. from 24.625 to -0.625 with a 0.625
        ' allowance and the waist at 24. It gets mirror-line xdata through the same Last check the
        ' front uses.
        dpP0.X = CbWaistPt.X : dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
        dpP1.X = CbWaistPt.X : dpP1.Y = -udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
        AddLineBP(CbWaistPt, BSideWaist)

        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = 0
        AddLineBP(BSideHip, dpP1)

        FilledRectangleMarking(BSideHip)
        dpP0.X = BSideHip.X : dpP0.Y = 0
        ' The hem is a straight line at Y 0 from the side to CB.
        dpP1.X = CbWaistPt.X : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' draw text for pattern pieces on correct layer at end
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, SkirtBackSeamAllLayer)
        If udtSetting.SeamAll > 0 Then
            AddSeams(SkirtBackSeamAllLayer, colLBack)
        End If
        ' The back offset is a fixed (-5, -(FinLength + 3)).
        dpP0.X = -5 : dpP0.Y = -(udtSetting.FinLength + 3)
        SeparatePieces(SkirtBackSeamAllLayer, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a scarf hem front whose side seam angles outward to a corner and then drops straight
    ''' to the hem.
    ''' </summary>
    Friend Sub ScarfHemSkirtFront()
        '        The midpoint of the hem is center front. In this pattern it is located at 2 x
        'waist from the end of the front waistline. This is squared down to the front of the
        'skirt length minus the hem allowance.
        'Draw a rectangle from the front waistline to the hem measuring 12 x 9 inches. This
        'represents the location of your wrapped elastic.
        'MARK ALL STITCHING LINES, AND PLACE MARKS THAT WILL FALL WITHIN
        'THE SEAM ALLOWANCES AS: Grainline arrows are placed parallel to grain in
        'the entire pattern to indicate the true grain of the fabric.

        Try
            gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
            gActiveCAD.SetColor(-1, colLFront)
            GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            ' The corner aims at X -2 × FWaist and a third of the length up, and Locate then
            ' replaces FMidHip with the point FinLength - 3 from FSideWaist toward that aim.
            ' FWaist 7 and FinLength 24 aim at (-14, 7.92) with a distance of 21.
            FMidHip.X = (-FWaist * 2) : FMidHip.Y = udtSetting.FinLength * 0.33
            Locate(FSideWaist, FMidHip, udtSetting.FinLength - 3, FMidHip)
            ' FSideHem takes the corner's X, so the lower side is vertical; its Y still comes from
            ' CalcFrontSkirtHemline.
            FSideHem.X = FMidHip.X

            Select Case udtStyle.LWaist
                Case 1, 3 'ELASTIC CASING
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, SkirtFrontSeamAllLayer, colLFront)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            SkirtFrontSeams(CfWaistPt, CfHem)
            AddLineBP(FSideWaist, FMidHip)
            ' The corner gets a RectangleMarking, where the straight styles put a
            ' FilledRectangleMarking at the hip.
            RectangleMarking(FMidHip)
            AddLineBP(FMidHip, FSideHem)
            SkirtFrontHemShapes(CfHem, FSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(SkirtFrontSeamAllLayer, colLFront)

            ' draw text for pattern pieces on correct layer at end
            dpP0.X = -6 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, SkirtFrontSeamAllLayer)

            dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + 3)
            SeparatePieces(SkirtFrontSeamAllLayer, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try


    End Sub

    Friend Sub ScarfHemSkirtBack()
        gActiveCAD.SetLayer(-1, SkirtBackSeamAllLayer)
        gActiveCAD.SetColor(-1, colLBack)

        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        ' The back corner aims at X -(gdBodyWidth - 2 × BWaist), measured from the back centre as
        ' the front's aim is from CF; a body width of 20 and BWaist 7 give -6.
        BMidHip.X = (-(gdBodyWidth - (BWaist * 2))) : BMidHip.Y = udtSetting.FinLength * 0.33
        Locate(BSideWaist, BMidHip, udtSetting.FinLength - 3, BMidHip)
        BSideHem.X = BMidHip.X

        Select Case udtStyle.LWaist
            Case 1, 3 'ELASTIC CASING
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, SkirtBackSeamAllLayer, colLBack)
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select
        SkirtBackSeams(CbWaistPt, CbHem)
        AddLineBP(BSideWaist, BMidHip)
        RectangleMarking(BMidHip)
        AddLineBP(BMidHip, BSideHem)
        SkirtBackHemShapes(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(SkirtBackSeamAllLayer, colLBack)
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, SkirtBackSeamAllLayer)
        ' FHip is not set in this routine and holds the value last written by SlashWaistSkirt or
        ' OneSeamSkirtFront. Garment type 8 moves the offset 10 further left.
        Select Case giGarmentType
            Case 8
                dpP0.X = -(FHip + 10) : dpP0.Y = -(udtSetting.FinLength + 3)
            Case Else
                dpP0.X = -(FHip) : dpP0.Y = -(udtSetting.FinLength + 3)
        End Select

        SeparatePieces(SkirtBackSeamAllLayer, dpP0)

    End Sub

    Friend Sub SlashWaistSkirt()
        ' Measurements
        ' Length A=(Finished skirt length + 7) X 2
        ' Hip B= (Hip + 2 ” fullness) X 1/2
        ' Waist C= (Waist + 1 ” ease) X 1/2
        ' Sweep D= ½ sweep
        ' Start drawing this pattern by joining a line of length “A”, the skirt length. The
        ' hemline of the skirt is now constructed. Hemline = front length + back length =
        ' (B) x 2. Add hem allowance and draw a line at right angles to this line. Draw line
        ' of measurement “A”, again adding HA.The waist and hemline measurements are
        ' connected with two identical curved lines.

        gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
        gActiveCAD.SetColor(-1, colLFront)
        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        ' The hip widths are measured from each centre: |FSideHip.X| for the front and gdBodyWidth
        ' - |BSideHip.X| for the back, e.g. 9.5 and 20 - 10.5 = 9.5.
        FHip = Math.Abs(FSideHip.X)
        BHip = gdBodyWidth - Math.Abs(BSideHip.X)
        Dim LowerLeft, UpperLeft, LowerRight, dpP4, dpP3, dpP5 As Point2d
        ' StLength is an Integer; ULength 2 adds RaiseWaist to it, and every other value uses
        ' FinLength alone.
        Dim StLength As Integer
        Select Case udtStyle.ULength
            Case 2 : StLength = udtSetting.FinLength + udtSetting.RaiseWaist
            Case Else : StLength = udtSetting.FinLength
        End Select
        ' draw the shape
        ' draw front
        LowerLeft.X = 0 : LowerLeft.Y = 0
        ' The piece is one rectangle 2 × StLength high and 2 × StLength + FHip + BHip wide, e.g.
        ' 48 by 67 for StLength 24 and hips totalling 19.
        UpperLeft.X = 0 : UpperLeft.Y = StLength * 2
        LowerRight.X = StLength * 2 + (FHip + BHip) : LowerRight.Y = 0

        dpP4.X = StLength * 2 + (FHip + BHip) : dpP4.Y = StLength * 2
        ' dpP3 and dpP5 sit at height FinLength. dpP3 is FinLength from the left edge, and dpP5 is
        ' FHip + BHip further along.
        dpP3.X = udtSetting.FinLength : dpP3.Y = udtSetting.FinLength
        dpP5.X = udtSetting.FinLength + (FHip + BHip) : dpP5.Y = udtSetting.FinLength
        AddLineBP(LowerLeft, UpperLeft)
        ' The left edge is the entity tagged with do-not-copy xdata.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)
        AddLineBP(UpperLeft, dpP4)
        AddLineBP(dpP4, LowerRight)
        AddLineBP(LowerRight, LowerLeft)
        ' Each hem global gets half the bottom edge, e.g. 33.5 of 67.
        gdFHemline = LINELENGTH(LowerRight, LowerLeft) / 2
        gdBHemline = gdFHemline

        ' A straight marking joins dpP3 and dpP5 first. LowerLeft is then reused for their
        ' midpoint, and each end is replaced by LinePt at half the marking length and 45 degrees,
        ' e.g. 9.5 each for a marking of 19. A second marking then joins the new ends.
        DrawMarkings(dpP3, dpP5)
        gdFWaistLength = FWaist
        gdBWaistLength = BWaist
        LegLength = LINELENGTH(dpP3, dpP5)
        LocateMid(dpP3, dpP5, LowerLeft)
        LinePt(LowerLeft, dpP3, LegLength / 2, DEG2RAD(45), dpP3)
        LinePt(LowerLeft, dpP5, LegLength / 2, DEG2RAD(45), dpP5)
        DrawMarkings(dpP3, dpP5)

        If udtSetting.SeamAll > 0 Then
            ' AddSeams gets a third argument of False here, unlike in the other routines.
            AddSeams(SkirtFrontSeamAllLayer, colLFront, False)
        End If
        ' add text
        dpP0.X = udtSetting.FinLength : dpP0.Y = udtSetting.FinLength / 2
        gsPieceName = "Slash Waist Skirt"
        DrawStyleText(dpP0, SkirtFrontSeamAllLayer)

        ' The separation offset is (5, -4 × FinLength), e.g. (5, -96) for FinLength 24.
        dpP0.X = 5 : dpP0.Y = -udtSetting.FinLength * 4
        SeparatePieces(SkirtFrontSeamAllLayer, dpP0)


    End Sub

    ''' <summary>
    ''' Draws a front whose top edge is the yoke line. The waist length is stored first, then the
    ''' side waist moves to the hip X and down by LYokeDepth, and the CF waist drops to the same
    ''' height.
    ''' </summary>
    Friend Sub StretchYokeSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
            gActiveCAD.SetColor(-1, colLFront)
            GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            ' gdFWaistLength is taken from the original waist before the points move, so it still
            ' describes the full waistline.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            FSideWaist.X = FSideHip.X
            ' A waist at Y 24 with a yoke depth of 6 puts the top edge at Y 18, level from CF to
            ' the side.
            FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth
            CfWaistPt.Y = FSideWaist.Y
            SkirtFrontSeams(CfWaistPt, CfHem)
            AddLineBP(CfWaistPt, FSideWaist)
            ' The side runs straight down the hip X from the yoke line to the hip and on to the
            ' hem.
            AddLineBP(FSideWaist, FSideHip)
            AddLineBP(FSideHip, FSideHem)
            SkirtFrontHemShapes(CfHem, FSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(SkirtFrontSeamAllLayer, colLFront)

            ' draw text for pattern pieces on correct layer at end
            dpP0.X = -6 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, SkirtFrontSeamAllLayer)

            dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + 3)
            SeparatePieces(SkirtFrontSeamAllLayer, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Back counterpart of StretchYokeSkirtFront, applying the same yoke drop to the back points.
    ''' </summary>
    Friend Sub StretchYokeSkirtBack()
        gActiveCAD.SetLayer(-1, SkirtBackSeamAllLayer)
        gActiveCAD.SetColor(-1, colLBack)

        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        BSideWaist.X = BSideHip.X
        BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth
        CbWaistPt.Y = BSideWaist.Y
        SkirtBackSeams(CbWaistPt, CbHem)

        AddLineBP(CbWaistPt, BSideWaist)
        AddLineBP(BSideWaist, BSideHip)
        AddLineBP(BSideHip, BSideHem)

        SkirtBackHemShapes(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(SkirtBackSeamAllLayer, colLBack)

        ' draw text for pattern pieces on correct layer at end
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, SkirtBackSeamAllLayer)

        ' The offset X is FSideHip.X from this call's GetKnitSkirtDimensions.
        dpP0.X = FSideHip.X : dpP0.Y = -(udtSetting.FinLength + 3)
        SeparatePieces(SkirtBackSeamAllLayer, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a front narrowed at the side by half the panel width and records the full side seam
    ''' length in dFSideseamLength for SkirtSidePanel.
    ''' </summary>
    Friend Sub SidePanelSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
            gActiveCAD.SetColor(-1, colLFront)
            GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            ' All three side points move PantPanelWidth / 2 toward CF; with the side at X -9 and a
            ' panel 4 wide, they end at -7.
            FSideWaist.X = FSideWaist.X + udtSetting.PantPanelWidth / 2
            FSideHip.X = FSideHip.X + udtSetting.PantPanelWidth / 2
            FSideHem.X = FSideHem.X + udtSetting.PantPanelWidth / 2
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            Select Case udtStyle.LWaist
                Case 1, 3 'ELASTIC CASING
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, SkirtFrontSeamAllLayer, colLFront)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' gdFWaistLength is overwritten after the waist branch in every case, as the drawn
            ' waist plus the half panel removed from it, e.g. 5 + 2 = 7.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist) + udtSetting.PantPanelWidth / 2
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                    ' The seam length starts with the straight or arc length from waist to hip,
                    ' matching whichever side was drawn.
                    dFSideseamLength = LINELENGTH(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
                    dFSideseamLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHip)
            End Select
            FilledRectangleMarking(FSideHip)
            ' The hip-to-hem line is drawn here without the FinLength check the straight styles
            ' use, and its length completes dFSideseamLength, e.g. 8.2 + 14 = 22.2.
            AddLineBP(FSideHip, FSideHem)
            dFSideseamLength += LINELENGTH(FSideHip, FSideHem)
            SkirtFrontHemShapes(CfHem, FSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(SkirtFrontSeamAllLayer, colLFront)
            '''tie text to front so we dont have to find entity number

            dpP0.X = -6 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, SkirtFrontSeamAllLayer)

            dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + 3)
            SeparatePieces(SkirtFrontSeamAllLayer, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart, narrowed by half the panel toward CB; it ends by calling SkirtSidePanel
    ''' for the panel piece.
    ''' </summary>
    Friend Sub SidePanelSkirtBack()
        gActiveCAD.SetLayer(-1, SkirtBackSeamAllLayer)
        gActiveCAD.SetColor(-1, colLBack)

        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        ' The back side points move PantPanelWidth / 2 to the left, toward CB at X -gdBodyWidth.
        BSideWaist.X = BSideWaist.X - udtSetting.PantPanelWidth / 2
        BSideHip.X = BSideHip.X - udtSetting.PantPanelWidth / 2
        BSideHem.X = BSideHem.X - udtSetting.PantPanelWidth / 2
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        Select Case udtStyle.LWaist
            Case 1, 3 'ELASTIC CASING
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, SkirtBackSeamAllLayer, colLBack)
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select
        SkirtBackSeams(CbWaistPt, CbHem)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist) + udtSetting.PantPanelWidth / 2
        Select Case udtStyle.WaistFit
            Case 3
                AddLineBP(BSideWaist, BSideHip)
                dBSideseamLength = LINELENGTH(BSideWaist, BSideHip)
            Case Else
                AddArcBP(BSideWaist, BMidHip, BSideHip)
                dBSideseamLength = LENGTHOFARC(BSideWaist, BMidHip, BSideHip)
        End Select

        AddLineBP(BSideHip, BSideHem)
        dBSideseamLength += LINELENGTH(BSideHip, BSideHem)

        FilledRectangleMarking(BSideHip)

        SkirtBackHemShapes(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(SkirtBackSeamAllLayer, colLBack)

        ' draw text for pattern pieces on correct layer at end
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, SkirtBackSeamAllLayer)

        ' FSideHip here is the unshifted point from this call's GetKnitSkirtDimensions, so the
        ' offset X is that value minus the panel width, e.g. -9 - 4 = -13.
        dpP0.X = FSideHip.X - udtSetting.PantPanelWidth : dpP0.Y = -(udtSetting.FinLength + 3)
        SeparatePieces(SkirtBackSeamAllLayer, dpP0)

        ' FSideHip was just refilled by GetKnitSkirtDimensions, while FSideHem still holds the
        ' shifted point SidePanelSkirtFront left; SkirtSidePanel reads only its Y.
        SkirtSidePanel(FSideHip, FSideHem)
    End Sub


    ''' <summary>
    ''' Draws the side panel as a rectangle PantPanelWidth wide, with its right edge at FSideHip.X,
    ''' its top at Y dFSideseamLength and its bottom at FSideHem.Y. The parameters hide the module
    ''' points of the same names, while FSideWaist below is still the module field.
    ''' </summary>
    Friend Sub SkirtSidePanel(ByVal FSideHip As Point2d, ByVal FSideHem As Point2d)
        gActiveCAD.SetLayer(-1, SkirtSideBackSeamAllLayer)
        gActiveCAD.SetColor(-1, colLSBack)
        ' back panel
        dpP0.X = FSideHip.X : dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth : dpP1.Y = dFSideseamLength
        ' With a casing (LWaist 1 or 3), the top goes through DrawSkirtBackCasing with the back
        ' layer and colour; otherwise a plain line is drawn. The side back layer is selected again
        ' after either case.
        Select Case udtStyle.LWaist
            Case 1, 3  'ELASTIC CASING
                DrawSkirtBackCasing(dpP0, dpP1, SkirtBackSeamAllLayer, colLBack)
            Case Else
                AddLineBP(dpP1, dpP0)
        End Select

        gActiveCAD.SetLayer(-1, SkirtSideBackSeamAllLayer)
        gActiveCAD.SetColor(-1, colLSBack)
        ' back panel
        dpP0.X = FSideHip.X : dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X : dpP1.Y = FSideHem.Y
        AddLineBP(dpP0, dpP1)
        ' draw left side line
        dpP0.X = FSideHip.X - udtSetting.PantPanelWidth : dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth : dpP1.Y = FSideHem.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = FSideHip.X : dpP0.Y = FSideHem.Y
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth : dpP1.Y = FSideHem.Y
        ' A Straight hem shape draws the bottom with DrawHemline; any other shape gets a plain
        ' line.
        If udtStyleText.HemShape <> "Straight" Then
            AddLineBP(dpP0, dpP1)
        Else
            DrawHemline(dpP0, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(SkirtSideBackSeamAllLayer, colLSBack)
            ' For a Straight hem with seams on, three hemline seam lines mark the hem allowance,
            ' SeamAll outside each side and HemWidth below. A right edge at -9, width 4, SeamAll
            ' 0.5, HemWidth 1 and hem at 0 give a box from X -13.5 to -8.5 down to Y -1.
            If udtStyleText.HemShape = "Straight" Then
                dpP0.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth : dpP0.Y = FSideHem.Y
                dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth : dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = FSideHip.X + udtSetting.SeamAll : dpP0.Y = FSideHem.Y
                dpP1.X = FSideHip.X + udtSetting.SeamAll : dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = FSideHip.X + udtSetting.SeamAll : dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth : dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If


        ' The label is 1 in from the panel's left edge and 5 below the module's FSideWaist height.
        dpP0.X = FSideHip.X - (udtSetting.PantPanelWidth - 1) : dpP0.Y = FSideWaist.Y - 5
        gsPieceName = "Side Panel"
        DrawText(dpP0, SkirtSideBackSeamAllLayer)

        dpP0.X = -(udtSetting.PantPanelWidth) : dpP0.Y = -(udtSetting.FinLength + 3)
        SeparatePieces(SkirtSideBackSeamAllLayer, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a cabana front and a side front whose side mirrors the front's about CF. A curve from
    ''' the mirrored waist to the hem midpoint is drawn on both pieces and its length stored in
    ''' gdRuffleLength, and CircularRuffles is called last.
    ''' </summary>
    Friend Sub CabanaSkirtFront()  ''((((((((((((((((CABANA))))))))))))))))))
        Try
            ' giFBodySide is reset to 0 before anything is drawn.
            giFBodySide = 0
            gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
            gActiveCAD.SetColor(-1, colLFront)
            GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            FMidHip.X = FSideHip.X : FMidHip.Y = FSideHip.Y + 0.25
            Dim FAWaist As Point2d, FAHip As Point2d, FAMidHip As Point2d, FAHem As Point2d
            ' The FA points mirror the side points across X 0; a side waist at X -8 gives FAWaist
            ' at X 8 with the same height.
            FAWaist.X = -FSideWaist.X : FAWaist.Y = FSideWaist.Y '' far from body
            FAHip.X = -FSideHip.X : FAHip.Y = FSideHip.Y
            FAMidHip.X = -FSideHip.X : FAMidHip.Y = FSideHip.Y + 0.25
            FAHem.X = -FSideHem.X : FAHem.Y = FSideHem.Y '' far from body

            Select Case udtStyle.LWaist
                Case 1, 3 'ELASTIC CASING
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, SkirtFrontSeamAllLayer, colLFront)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y - 5
            DrawCF(CfWaistPt, dpP0) ' add front mark
            Select Case udtStyle.WaistFit
                Case 3
                    ' With WaistFit 3, closures 15 and 17 draw the side as markings instead of
                    ' outline, and other closures draw the line; any other fit draws the arc.
                    Select Case udtStyle.LClosure
                        Case 15, 17 : DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            AddLineBP(FSideWaist, FSideHip) ' side skirt front
                    End Select
                Case Else
                    AddArcBP(FSideWaist, FMidHip, FSideHip) ' side skirt
            End Select
            FilledRectangleMarking(FSideHip)
            AddLineBP(FSideHip, FSideHem)
            ' P0 is the midpoint between the side hem and the CF hem; the curve from FAWaist
            ' reaches it through a middle point 0.1 right of and 0.25 above P0.
            LocateMid(FSideHem, CfHem, P0)
            dpP0.X = P0.X + 0.1 : dpP0.Y = P0.Y + 0.25
            AddArcBP(FAWaist, dpP0, P0)
            ' gdRuffleLength holds this curve's length before CircularRuffles runs at the end.
            gdRuffleLength = LENGTHOFARC(FAWaist, dpP0, P0)
            ' The hem stretch from the side to P0 is drawn as markings, not as outline.
            DrawMarkings(FSideHem, P0)
            ' With seams on, markings outline the hem allowance: SeamAll beyond the side hem and
            ' past P0, and HemWidth below.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = FSideHem.X - udtSetting.SeamAll : dpP0.Y = FSideHem.Y
                dpP1.X = FSideHem.X - udtSetting.SeamAll : dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
                dpP0.X = P0.X + udtSetting.SeamAll : dpP0.Y = P0.Y
                dpP1.X = P0.X + udtSetting.SeamAll : dpP1.Y = P0.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
                dpP0.X = FSideHem.X - udtSetting.SeamAll : dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                dpP1.X = P0.X + udtSetting.SeamAll : dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
            End If
            ' A second waistline runs from CF to FAWaist. It is a casing for LWaist 1 or 3, a
            ' plain line for 2 or 4 whose length replaces gdFWaistLength, and nothing for other
            ' values.
            Select Case udtStyle.LWaist
                Case 1, 3 'ELASTIC CASING
                    DrawSkirtFrontCasing(CfWaistPt, FAWaist, SkirtFrontSeamAllLayer, colLFront)
                Case 2, 4
                    AddLineBP(CfWaistPt, FAWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FAWaist)
            End Select
            gActiveCAD.SetLayer(-1, SkirtSideFrontSeamAllLayer)
            gActiveCAD.SetColor(-1, colLSFront)
            Select Case udtStyle.WaistFit
                Case 3
                    Select Case udtStyle.LClosure
                        Case 15, 17 : DrawMarkings(FAWaist, FAHip)
                        Case Else
                            AddLineBP(FAWaist, FAHip)
                    End Select
                Case Else
                    AddArcBP(FAWaist, FAMidHip, FAHip)
            End Select
            ' The same curve to P0 is drawn again on the side front layer, so each piece carries
            ' it.
            dpP0.X = P0.X + 0.1 : dpP0.Y = P0.Y + 0.25
            AddArcBP(FAWaist, dpP0, P0)
            FilledRectangleMarking(FAHip)
            AddLineBP(FAHip, FAHem)
            DrawMarkings(P0, FAHem)
            ' The side front's hem allowance marks mirror the front's, with the SeamAll signs
            ' reversed.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = FAHem.X + udtSetting.SeamAll : dpP0.Y = FAHem.Y
                dpP1.X = FAHem.X + udtSetting.SeamAll : dpP1.Y = FAHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
                dpP0.X = P0.X - udtSetting.SeamAll : dpP0.Y = P0.Y
                dpP1.X = P0.X - udtSetting.SeamAll : dpP1.Y = P0.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
                dpP0.X = FAHem.X + udtSetting.SeamAll : dpP0.Y = FAHem.Y - udtSetting.HemWidth
                dpP1.X = P0.X - udtSetting.SeamAll : dpP1.Y = FAHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(SkirtFrontSeamAllLayer, colLFront)
            If udtSetting.SeamAll > 0 Then AddSeams(SkirtSideFrontSeamAllLayer, colLSFront)
            ' draw text for pattern pieces on correct layer at end
            dpP0.X = -6 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, SkirtFrontSeamAllLayer)

            dpP0.X = FAHip.X - 4 : dpP0.Y = CfWaistPt.Y - 8
            gsPieceName = "Side Front"
            DrawText(dpP0, SkirtSideFrontSeamAllLayer)

            dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + 3)
            SeparatePieces(SkirtFrontSeamAllLayer, dpP0)
            ' The side front offset X is 6, against the front's 0.
            dpP0.X = 6 : dpP0.Y = -(udtSetting.FinLength + 3)
            SeparatePieces(SkirtSideFrontSeamAllLayer, dpP0)

            CircularRuffles(udtSetting.RuffleWidth)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws one piece as wide as the front and back hips together, with a straight side from waist
    ''' to hem and no hip curve.
    ''' </summary>
    Friend Sub OneSeamSkirtFront()
        Try
            ' draws the front skirt piece
            gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
            gActiveCAD.SetColor(-1, colLFront)
            ' GetHip fills FHip and BHip, and the side sits at -(FHip + BHip), e.g. -19 for hips
            ' of 9.5 each. FSideHip drops HipDepth below the waist at that X for the hemline
            ' calculation.
            GetHip(FHip, BHip)
            CfWaistPt.X = 0 : CfWaistPt.Y = udtSetting.FinLength
            FSideWaist.X = -(FHip + BHip) : FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = FSideWaist.X : FSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)
            ' Both waist globals are the quarter waist with ease, e.g. 29 / 4 = 7.25, whatever
            ' width is drawn.
            gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            gdBWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            Select Case udtStyle.LWaist
                Case 1, 3 'ELASTIC CASING
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, SkirtFrontSeamAllLayer, colLFront)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
            End Select
            AddLineBP(FSideWaist, FSideHem)
            SkirtFrontHemShapes(CfHem, FSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(SkirtFrontSeamAllLayer, colLFront)
            ' draw text for pattern pieces on correct layer
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front/Back"
            DrawStyleText(dpP0, SkirtFrontSeamAllLayer)

            dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + 3)
            SeparatePieces(SkirtFrontSeamAllLayer, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
