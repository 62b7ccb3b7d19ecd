' Builds flat pattern pieces for several knit skirt styles. It computes outline points from body
' measurements and draws lines, arcs, markings and text into layered CAD entities. Each routine
' first selects a layer and colour and refills the shared points through GetKnitSkirtDimensions
' and a front or back hemline routine. It then moves or mirrors those points for the style, draws
' the outline, adds seam allowances when udtSetting.SeamAll is positive, labels the piece and
' moves it with SeparatePieces. Points not passed to those calls keep whatever an earlier routine
' left in them, so SidePanelSkirtFront must run before SidePanelSkirtBack.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modSkirtsKnits
    ''' <summary>
    ''' Receives the result of gActiveCAD.Last; only when it is True does glEHandle0 get flagged
    ''' with SetDoNotCopyXData.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' Front side-seam length stored by SidePanelSkirtFront: the waist-to-hip line or arc plus the
    ''' hip-to-hem line. SkirtSidePanel uses it as the Y of the panel's top edge, so the front
    ''' routine must have run first.
    ''' </summary>
    Private dFSideseamLength As Double
    ''' <summary>
    ''' Back side-seam length, summed the same two-part way by SidePanelSkirtBack.
    ''' </summary>
    Private dBSideseamLength As Double
    ''' <summary>
    ''' Hem ends at centre front and centre back. They are filled only by CalcFrontSkirtHemline and
    ''' CalcBackSkirtHemline, because GetKnitSkirtDimensions is never handed these fields.
    ''' </summary>
    Private CfHem As modStructures.Point2d
    Private CbHem As modStructures.Point2d
    ''' <summary>
    ''' Scratch points reused for arc middles, text anchors, hem seam ends and SeparatePieces
    ''' offsets. Each use sets both coordinates before the call that reads them.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private BSideWaist As modStructures.Point2d
    Private FSideHip As modStructures.Point2d
    Private BSideHip As modStructures.Point2d
    ''' <summary>
    ''' Hip widths set only by SlashWaistSkirt. FHip is the absolute X of the front side hip, and
    ''' BHip is gdBodyWidth less the absolute X of the back side hip.
    ''' </summary>
    Private FHip As Double
    Private BHip As Double
    Private FWaist As Double
    Private BWaist As Double
    Private CfWaistPt As modStructures.Point2d
    Private CbWaistPt As modStructures.Point2d
    ''' <summary>
    ''' Angle in radians from INCHtoRAD, by which ShirredSkirt turns the lower points of the piece.
    ''' </summary>
    Private dAngle As Double
    ''' <summary>
    ''' Side hip point shifted 0.25 in Y, passed as the middle point of the waist-to-hip arc. The
    ''' scarf-hem routines overwrite it with an unrelated aim point.
    ''' </summary>
    Private FMidHip As modStructures.Point2d
    Private BMidHip As modStructures.Point2d
    Private FSideHem As modStructures.Point2d
    Private BSideHem As modStructures.Point2d
    ''' <summary>
    ''' Points mirrored onto the opposite half, so one routine can draw both halves of a full front
    ''' or back.
    ''' </summary>
    Private RFSideWaist As modStructures.Point2d
    Private RBSideWaist As modStructures.Point2d
    Private RFSideHip As modStructures.Point2d
    Private RBSideHip As modStructures.Point2d
    Private RFSideHem As modStructures.Point2d
    Private RBSideHem As modStructures.Point2d
    Private RFMidHip As modStructures.Point2d
    Private RBMidHip As modStructures.Point2d
    Private FSideWaist As modStructures.Point2d
    ''' <summary>
    ''' Scratch distance: a marking length in SlashWaistSkirt, a pivot-to-point radius in
    ''' ShirredSkirt and an arc length in the contoured routines.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' In the contoured routines P0 is the LocateMid point of the hem, P1 shares P0's X at hip Y,
    ''' and P2 lies a quarter along the side arc. CabanaSkirtFront uses only P0.
    ''' </summary>
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P2 As modStructures.Point2d

    ''' <summary>
    ''' Draws a front hung from a yoke. After the full waist length is read, the side waist is moved
    ''' to the hip's X and shifted by the yoke depth, and centre front follows it so the top edge
    ''' becomes a level yoke seam.
    ''' </summary>
    Friend Sub StretchYokeSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, lSkirtFront)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Measured before the waist point moves, so gdFWaistLength keeps the original
            ' centre-front-to-side waist distance, not the yoke seam.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            ' Example: with FSideWaist.Y at 0 and LYokeDepth 3, the side waist ends at the hip's X
            ' and Y -3. Centre front then takes the same Y.
            FSideWaist.X = FSideHip.X
            FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth
            CfWaistPt.Y = FSideWaist.Y

            ' Called after the yoke shift, so the centre seam starts at the shifted waist height.
            Call SkirtFrontSeams(CfWaistPt, CfHem)

            AddLineBP(CfWaistPt, FSideWaist)
            ' A side box pleat is drawn from the hip down by the pleat routine. Otherwise a single
            ' straight line runs from the shifted side waist to the side hem.
            If udtStyle.SsBoxPleat Then
                Call DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideWaist, FSideHem)
            End If

            ' Only the exact text "Cut On" selects the cut-on train; any other value takes the
            ' regular hem shaping.
            Select Case udtStyleText.TrainStyle
                Case "Cut On"
                    Call CutOnTrainStraightFront(CfHem, FSideHem)
                Case Else
                    Call SkirtFrontHemShapes(CfHem, FSideHem)
            End Select
            '
            If udtSetting.SeamAll > 0 Then AddSeams(lSkirtFront, colLFront, True)
            '
            dpP0.X = -6
            ' Label anchor: X -6, and 4 less in Y than the centre-front waist.
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, lSkirtFront)

            ' The kick pleat is drawn last, after the seam allowances and label have been added.
            If udtStyle.FKickPleat Then
                Call DrawFrontKickPleat(0)
            End If

        Catch ex As Exception
            ' Errors are reported with the current method's name and the rest of the routine is
            ' skipped. The back routines have no handler, so their exceptions pass to the caller.
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the yoke front. It uses the back hemline and gdBWaistLength, labels with
    ''' DrawText, and moves the back piece by the side hip X.
    ''' </summary>
    Friend Sub StretchYokeSkirtBack()

        gActiveCAD.SetLayer(-1, lSkirtBack)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' Read before the yoke shift, as on the front, so it holds the full back waist distance.
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        BSideWaist.X = BSideHip.X
        BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth
        CbWaistPt.Y = BSideWaist.Y

        Call SkirtBackSeams(CbWaistPt, CbHem)

        AddLineBP(CbWaistPt, BSideWaist)
        If udtStyle.SsBoxPleat Then
            Call DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideWaist, BSideHem)
        End If

        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                Call CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                Call SkirtBackHemShapes(CbHem, BSideHem)
        End Select
        '
        If udtSetting.SeamAll > 0 Then AddSeams(lSkirtBack, colLBack, True)

        ' On the back the kick pleat comes before the label and the piece separation, the reverse
        ' of the front's order.
        If udtStyle.BKickPleat Then
            Call DrawBackKickPleat(0)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, lSkirtBack)

        ' FSideHip was just refreshed by GetKnitSkirtDimensions, so this offset depends only on
        ' the current measurements.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        Call SeparatePieces(lSkirtBack, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a full front with both halves. The left half uses the measured points and the right
    ''' half uses points mirrored across X = 0, each with its own waist, side seam, hip marker and
    ''' hem.
    ''' </summary>
    Friend Sub SkirtFront()
        Try
            ' giFBodySide is shared state; this routine keeps it at 0 except around the mirrored
            ' casing call.
            giFBodySide = 0

            gActiveCAD.SetLayer(-1, lSkirtFront)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Shifting the hip point by 0.25 in Y gives AddArcBP a third point, so the
            ' waist-to-hip side seam is a shallow curve rather than a line.
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            ' Negating X reflects each side point across X = 0 with its Y unchanged; a side hip at
            ' X -9 mirrors to X 9.
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            RFSideHip.X = -FSideHip.X
            RFSideHip.Y = FSideHip.Y
            RFMidHip.X = -FSideHip.X
            RFMidHip.Y = FSideHip.Y + 0.25
            RFSideHem.X = -FSideHem.X
            RFSideHem.Y = FSideHem.Y

            ' Codes 1, 3, 5 and 7 draw a casing. Codes 2, 4 and 6 draw a plain waist line and
            ' record its length. Any other code draws no waist edge and leaves gdFWaistLength
            ' untouched.
            Select Case udtStyle.LWaist
                Case 1, 3, 5, 7
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 2, 4, 6
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            Call SkirtFrontSeams(CfWaistPt, CfHem)
            ' WaistFit 3 gives a straight waist-to-hip seam; any other value draws the curve
            ' through FMidHip. With closure code 15 the straight seam is drawn as markings instead
            ' of a line.
            Select Case udtStyle.WaistFit
                Case 3
                    Select Case udtStyle.Lclosure
                        Case 15
                            DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            AddLineBP(FSideWaist, FSideHip)
                    End Select

                Case Else
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            ' The filled rectangle marks the side hip point; the mirrored half gets the same mark
            ' at RFSideHip.
            FilledRectangleMarking(FSideHip)

            If udtStyle.SsBoxPleat Then
                Call DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)

            Else
                ' A side placket turns the hip-to-hem seam into markings. This check is made only
                ' on the left half.
                If udtStyleText.LStyle = "Side Placket" Then
                    Call DrawMarkings(FSideHip, FSideHem)
                Else
                    AddLineBP(FSideHip, FSideHem)
                End If
            End If

            ' This hem choice tests the numeric udtStyle.TrainStyle against 1, while the mirrored
            ' half below tests the text field udtStyleText.TrainStyle.
            Select Case udtStyle.TrainStyle
                Case 1
                    Call CutOnTrainStraightFront(CfHem, FSideHem)
                Case Else
                    Call SkirtFrontHemShapes(CfHem, FSideHem)
            End Select

            ' The mirrored casing is drawn with giFBodySide at 1, which is reset to 0 straight
            ' after, so only this call sees the other-side value.
            Select Case udtStyle.LWaist
                Case 1, 3, 5, 7
                    giFBodySide = 1
                    Call DrawSkirtFrontCasing(CfWaistPt, RFSideWaist, RFSideHip)
                    giFBodySide = 0
                Case 2, 4, 6
                    AddLineBP(CfWaistPt, RFSideWaist)
                    ' Overwrites the waist length recorded for the left half with the length
                    ' measured to the mirrored point.
                    gdFWaistLength = LINELENGTH(CfWaistPt, RFSideWaist)
            End Select

            ' The mirrored side seam ignores the closure code, so closure-15 markings appear only
            ' on the left half.
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(RFSideWaist, RFSideHip)
                Case Else
                    AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
            End Select

            FilledRectangleMarking(RFSideHip)
            ' The right half uses the princess box pleat routine instead of the side box pleat
            ' routine.
            If udtStyle.SsBoxPleat Then
                Call DrawPrincessSkirtFrontSideBoxPleat(RFSideHip, RFSideHem)

            Else
                AddLineBP(RFSideHip, RFSideHem)
            End If

            Select Case udtStyleText.TrainStyle
                Case "Cut On"
                    Call CutOnTrainStraightFront(CfHem, RFSideHem)
                Case Else
                    Call SkirtFrontHemShapes(CfHem, RFSideHem)
            End Select
            '
            If udtSetting.SeamAll > 0 Then AddSeams(lSkirtFront, colLFront, True)
            '
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, lSkirtFront)

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Full back counterpart of SkirtFront, except that the second half is mirrored about X =
    ''' -gdBodyWidth rather than X = 0.
    ''' </summary>
    Friend Sub SkirtBack()

        gActiveCAD.SetLayer(-1, lSkirtBack)
        gActiveCAD.SetColor(-1, colLBack)

        giBBodySide = 0

        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        ' The right back points reflect about X = -gdBodyWidth. Example: with gdBodyWidth 10 and
        ' BSideHip.X -7, RBSideHip.X = -(10 + (10 - 7)) = -13, three beyond -10 just as -7 is
        ' three inside it. The waist adds BWaist to gdBodyWidth directly.
        RBSideWaist.X = -(gdBodyWidth + BWaist)
        RBSideWaist.Y = BSideWaist.Y
        RBSideHip.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(BSideHip.X)))
        RBSideHip.Y = BSideHip.Y
        RBMidHip.X = RBSideHip.X
        RBMidHip.Y = RBSideHip.Y + 0.25
        ' The mirrored hem corner takes the hip's X, so the mirrored seam below the hip has a
        ' constant X.
        RBSideHem.X = RBSideHip.X
        RBSideHem.Y = BSideHem.Y

        Select Case udtStyle.LWaist
            Case 1, 3, 5, 7
                Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 2, 4, 6
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        Call SkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.WaistFit
            Case 3
                Select Case udtStyle.Lclosure
                    Case 15
                        DrawMarkings(BSideWaist, BSideHip)
                    Case Else
                        AddLineBP(BSideWaist, BSideHip)
                End Select

            Case Else
                AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select

        If udtStyle.SsBoxPleat Then
            Call DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)

        Else
            AddLineBP(BSideHip, BSideHem)
        End If

        FilledRectangleMarking(BSideHip)

        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                Call CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                Call SkirtBackHemShapes(CbHem, BSideHem)
        End Select

        Select Case udtStyle.LWaist
            Case 1, 3, 5, 7
                ' For garment type 3 the right half gets a plain waist line instead of a second
                ' casing, and gdBWaistLength is not updated.
                If giGarmentType = 3 Then
                    AddLineBP(CbWaistPt, RBSideWaist)
                Else
                    Call DrawSkirtBackCasing(CbWaistPt, RBSideWaist, RBSideHip)
                End If
            Case 2, 4, 6
                AddLineBP(CbWaistPt, RBSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, RBSideWaist)
        End Select

        Select Case udtStyle.WaistFit
            Case 3
                AddLineBP(RBSideWaist, RBSideHip)
            Case Else
                AddArcBP(RBSideWaist, RBMidHip, RBSideHip)
        End Select

        'Draw the princess seam side
        If udtStyle.SsBoxPleat Then
            Call DrawPrincessSkirtBackSideBoxPleat(RBSideHip, RBSideHem)

        Else
            AddLineBP(RBSideHip, RBSideHem)
        End If

        FilledRectangleMarking(RBSideHip)

        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                Call CutOnTrainStraightBack(CbHem, RBSideHem)
            Case Else
                Call SkirtBackHemShapes(CbHem, RBSideHem)
        End Select
        '
        If udtSetting.SeamAll > 0 Then AddSeams(lSkirtBack, colLBack, True)
        '
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, lSkirtBack)

        ' The back piece is offset by the front side hip X, as in the yoke back routine.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        Call SeparatePieces(lSkirtBack, dpP0)

    End Sub

    ''' <summary>
    ''' Divides the front into six numbered sections. Seam points are built from midpoints and
    ''' fractions of existing edges. Each section is then drawn on its own layer, with edges and
    ''' markings repeated on every layer that borders them.
    ''' </summary>
    Friend Sub PuzzleSkirtFront()

        ' These locals hide the module fields of the same names, so the mirrored points computed
        ' here do not carry into other routines.
        Dim RFSideWaist, RFSideHip, RFSideHem, RFMidHip As modStructures.Point2d
        Dim DpFMidPoint, pFSideWYokePt, FMidHipPt, FSideHipPt As modStructures.Point2d
        Dim DpFSSHipPoint, DpFHemPoint, DpFNHemPoint, DpFNPoint, DpHemMidPoint As modStructures.Point2d

        Try
            'Get the skirt dimensions and design info
            giFBodySide = 0
            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            '
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            RFSideHip.X = -FSideHip.X
            RFSideHip.Y = FSideHip.Y
            RFMidHip.X = -FSideHip.X
            RFMidHip.Y = FSideHip.Y + 0.25
            RFSideHem.X = -FSideHem.X
            RFSideHem.Y = FSideHem.Y

            'Locate the mid point of the opposite side seam
            Select Case udtStyle.WaistFit
                Case 3
                    ' DpFMidPoint is taken on the mirrored side seam, along the straight line for
                    ' WaistFit 3 and along the arc otherwise. It therefore lies on whichever seam
                    ' is drawn later.
                    Call LOCATEMID(RFSideWaist, RFSideHip, DpFMidPoint)
                Case Else
                    Call LocateMidArc(RFSideWaist, RFMidHip, RFSideHip, DpFMidPoint)
            End Select

            'Locate the waist yoke position point
            pFSideWYokePt.X = CfWaistPt.X + (FWaist / 2)
            pFSideWYokePt.Y = RFSideHip.Y - 2
            ' FMidHipPt halves the line from the side waist to the yoke point. FSideHipPt halves
            ' the lower side seam. DpFSSHipPoint then halves the line between those two.
            Call LOCATEMID(FSideWaist, pFSideWYokePt, FMidHipPt)

            'Locate the mid hip point
            Call LOCATEMID(FSideHip, FSideHem, FSideHipPt)

            Call LOCATEMID(FMidHipPt, FSideHipPt, DpFSSHipPoint)

            ' DpFHemPoint lies a third of the way along the mirrored hip-to-hem seam; a 30-unit
            ' seam puts it 10 from the hip.
            Call LOCATE(RFSideHip, RFSideHem, (LINELENGTH(RFSideHip, RFSideHem) / 3), DpFHemPoint)

            ' DpFNPoint halves the diagonal from DpFSSHipPoint to the mirrored hem corner.
            ' DpFNHemPoint lies a quarter of that diagonal from RFSideHem toward DpFSSHipPoint, so
            ' a 40-unit diagonal puts it 10 from the corner.
            Call LOCATEMID(DpFSSHipPoint, RFSideHem, DpFNPoint)

            'Locate the new hemline point
            Call LOCATE(RFSideHem, DpFSSHipPoint, (LINELENGTH(DpFSSHipPoint, RFSideHem) / 4), DpFNHemPoint)
            Call LocateMid(FSideHem, CfHem, DpHemMidPoint)

            gActiveCAD.SetLayer(-1, lSkirtFront)
            gActiveCAD.SetColor(-1, colLFront)

            ' The left waist is drawn first; the second switch handles the right waist with its
            ' garment-type and length checks.
            Select Case udtStyle.LWaist
                Case 1, 3, 5, 7
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 2, 4, 6
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            Select Case udtStyle.LWaist
                Case 1, 3, 5, 7
                    If giGarmentType = 3 Then
                        ' For garment type 3 with ULength 3, the centre-front waist is moved by
                        ' RaiseWaist and the mirrored waist follows so the top edge stays level.
                        ' The moved CfWaistPt is also used later for the section 1 label.
                        If udtStyle.ULength = 3 Then
                            CfWaistPt.Y = CfWaistPt.Y + udtSetting.RaiseWaist
                            RFSideWaist.Y = CfWaistPt.Y
                        End If
                        AddLineBP(CfWaistPt, RFSideWaist)
                    Else
                        giFBodySide = 1
                        Call DrawSkirtFrontCasing(CfWaistPt, RFSideWaist, RFSideHip)
                        giFBodySide = 0
                    End If
                Case 2, 4, 6
                    AddLineBP(CfWaistPt, RFSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, RFSideWaist)
            End Select

            ' For curved fits this upper seam piece uses its own middle point, 0.03 in -X and 0.25
            ' in Y from DpFMidPoint, instead of RFMidHip.
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(RFSideWaist, DpFMidPoint)
                Case Else
                    dpP1.X = DpFMidPoint.X - 0.03
                    dpP1.Y = DpFMidPoint.Y + 0.25
                    AddArcBP(RFSideWaist, dpP1, DpFMidPoint)
            End Select

            ' These two lines close section 1 along the yoke: from the mirrored side midpoint to
            ' the yoke point, then from the yoke point back to the left side waist.
            AddLineBP(DpFMidPoint, pFSideWYokePt)
            AddLineBP(FSideWaist, pFSideWYokePt)

            ' Each marking shape is repeated at the same point on every layer that shares it; for
            ' example, the diamond at the yoke point appears on sections 1 and 3.
            Call CircleMarking(FMidHipPt)
            Call DrawDiamondMarking(pFSideWYokePt)

            ' Section 2 is the left side from waist to hip, closed by lines through FMidHipPt and
            ' FSideHipPt.
            gActiveCAD.SetLayer(-1, lFSFrontLeft)
            gActiveCAD.SetColor(-1, colLSFront)

            Select Case udtStyle.WaistFit
                Case 3
                    Select Case udtStyle.Lclosure
                        Case 15
                            DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            AddLineBP(FSideWaist, FSideHip)
                    End Select

                Case Else
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            FilledRectangleMarking(FSideHip)

            AddLineBP(FSideWaist, FMidHipPt)

            AddLineBP(FMidHipPt, FSideHipPt)
            AddLineBP(FSideHip, FSideHipPt)

            Call CircleMarking(FMidHipPt)
            Call RectangleMarking(DpFSSHipPoint)

            'Draw the side to front sections
            gActiveCAD.SetLayer(-1, lFSSFrontLeft)
            ' Section 4 is bounded by the lower side seam, the hem from the side to DpHemMidPoint,
            ' and the path DpFSSHipPoint, DpFNPoint, DpHemMidPoint.
            gActiveCAD.SetColor(-1, colLSSFront)

            AddLineBP(FSideHipPt, FSideHem)
            AddLineBP(DpFSSHipPoint, FSideHipPt)
            AddLineBP(DpFSSHipPoint, DpFNPoint)
            AddLineBP(DpFNPoint, DpHemMidPoint)
            AddLineBP(FSideHem, DpHemMidPoint)

            Call RectangleMarking(DpFSSHipPoint)
            Call FilledCircleMarking(DpFNPoint)

            ' Section 3 runs from DpFMidPoint down the mirrored side to DpFHemPoint, across to
            ' DpFNHemPoint, and back through DpFSSHipPoint, FMidHipPt and the yoke point.
            gActiveCAD.SetLayer(-1, lCFrontRight)
            gActiveCAD.SetColor(-1, colLCFront)

            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(DpFMidPoint, RFSideHip)
                Case Else
                    dpP1.X = RFSideHip.X
                    dpP1.Y = RFSideHip.Y + 0.25
                    AddArcBP(DpFMidPoint, dpP1, RFSideHip)
            End Select

            AddLineBP(RFSideHip, DpFHemPoint)
            AddLineBP(DpFHemPoint, DpFNHemPoint)
            AddLineBP(DpFSSHipPoint, DpFNHemPoint)
            AddLineBP(FMidHipPt, pFSideWYokePt)
            AddLineBP(pFSideWYokePt, DpFMidPoint)
            AddLineBP(DpFSSHipPoint, FMidHipPt)

            Call FilledRectangleMarking(RFSideHip)
            Call CircleMarking(FMidHipPt)
            Call RectangleMarking(DpFSSHipPoint)
            Call FilledRectangleMarking(DpFNHemPoint)
            Call DrawDiamondMarking(pFSideWYokePt)
            Call FilledCircleMarking(DpFNPoint)
            Call DrawTriangleMarking(DpFHemPoint)

            'Draw the mirror back pieces
            gActiveCAD.SetLayer(-1, lSkirtBack)
            ' On the back layers, sections 5 and 6 are triangles cut from this front outline.
            ' Section 6 has corners DpFHemPoint, DpFNHemPoint and RFSideHem; section 5 has
            ' DpFNPoint, DpHemMidPoint and RFSideHem.
            gActiveCAD.SetColor(-1, colLBack)

            AddLineBP(DpFHemPoint, DpFNHemPoint)
            AddLineBP(DpFNHemPoint, RFSideHem)
            AddLineBP(DpFHemPoint, RFSideHem)

            Call FilledRectangleMarking(DpFNHemPoint)
            Call DrawTriangleMarking(DpFHemPoint)

            gActiveCAD.SetLayer(-1, lSSSkirtBack)
            gActiveCAD.SetColor(-1, colLSBack)

            AddLineBP(DpFNPoint, DpHemMidPoint)
            AddLineBP(DpHemMidPoint, RFSideHem)
            AddLineBP(DpFNPoint, RFSideHem)

            Call FilledRectangleMarking(DpFNHemPoint)
            Call FilledCircleMarking(DpFNPoint)

            'Add the seam allowances
            If udtSetting.SeamAll > 0 Then AddSeams(lSkirtFront, colLFront, True)
            ' Each of the six layers gets its own seam allowance pass, all under the same SeamAll
            ' check.
            If udtSetting.SeamAll > 0 Then AddSeams(lFSFrontLeft, colLSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lFSSFrontLeft, colLSSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lCFrontRight, colLCFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lSkirtBack, colLBack, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lSSSkirtBack, colLSBack, True)

            'Place the text items
            dpP0.X = 0
            ' Each label is anchored relative to points of the section it names, with the piece
            ' name set just before the text call.
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Section 1"
            DrawStyleText(dpP0, lSkirtFront)
            dpP0.X = FSideHip.X + 2
            dpP0.Y = FSideHip.Y + 1
            gsPieceName = "Section 2"
            DrawText(dpP0, lFSFrontLeft)
            dpP0.X = pFSideWYokePt.X
            dpP0.Y = pFSideWYokePt.Y - 2
            gsPieceName = "Section 3"
            DrawText(dpP0, lCFrontRight)
            dpP0.X = FSideHem.X + 3
            dpP0.Y = FSideHem.Y + 5
            gsPieceName = "Section 4"
            DrawText(dpP0, lFSSFrontLeft)
            dpP0.X = DpFNPoint.X
            dpP0.Y = DpFNPoint.Y - 3
            gsPieceName = "Section 5"
            DrawText(dpP0, lSSSkirtBack)
            dpP0.X = DpFNHemPoint.X + 1
            dpP0.Y = DpFNHemPoint.Y + 1
            gsPieceName = "Section 6"
            DrawText(dpP0, lSkirtBack)

            '
            dpP0.X = 0
            ' Each layer gets its own offset; sections 2 and 4 go -6 in X and section 6 goes +6.
            dpP0.Y = 10
            Call SeparatePieces(lSkirtFront, dpP0)
            dpP0.X = -6
            dpP0.Y = 3
            Call SeparatePieces(lFSFrontLeft, dpP0)
            dpP0.X = 0
            dpP0.Y = 3
            Call SeparatePieces(lCFrontRight, dpP0)
            dpP0.X = -6
            dpP0.Y = -4
            Call SeparatePieces(lFSSFrontLeft, dpP0)
            dpP0.X = 6
            dpP0.Y = -4
            Call SeparatePieces(lSkirtBack, dpP0)
            dpP0.X = 0
            dpP0.Y = -4
            Call SeparatePieces(lSSSkirtBack, dpP0)

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Front for a skirt with a separate side panel. The side points move by half of
    ''' PantPanelWidth, that half is added back into the waist length, and the full side-seam length
    ''' is stored for SkirtSidePanel.
    ''' </summary>
    Friend Sub SidePanelSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, lSkirtFront)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Example: PantPanelWidth 4 moves the side waist, hip and hem by +2 in X.
            FSideWaist.X = FSideWaist.X + (udtSetting.PantPanelWidth / 2)
            FSideHip.X = FSideHip.X + (udtSetting.PantPanelWidth / 2)
            FSideHem.X = FSideHem.X + (udtSetting.PantPanelWidth / 2)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            Select Case udtStyle.LWaist
                Case 1, 3, 5, 7
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                ' Codes 2 and 6 draw a plain waist. Code 4 first records the full waist length,
                ' then shifts the side waist by the yoke depth (straight fit) or takes the
                ' LOCATEPTARC point at that depth along the curved seam, and gives centre front
                ' the same Y.
                Case 2, 6
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case 4
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    Select Case udtStyle.WaistFit
                        Case 3
                            FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth
                        Case Else
                            Call LOCATEPTARC(FSideWaist, FMidHip, FSideHip, udtSetting.LYokeDepth, FSideWaist)
                    End Select
                    CfWaistPt.Y = FSideWaist.Y
                    AddLineBP(CfWaistPt, FSideWaist)

            End Select

            Call SkirtFrontSeams(CfWaistPt, CfHem)
            ' Replaces any length set above with the waist line as now drawn plus half the panel
            ' width. Example: a 7-unit line and PantPanelWidth 4 give 9.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist) + (udtSetting.PantPanelWidth / 2)

            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)

                    ' The side-seam length is summed in two parts, waist-to-hip here and
                    ' hip-to-hem below.
                    dFSideseamLength = LINELENGTH(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
                    dFSideseamLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHip)

            End Select

            FilledRectangleMarking(FSideHip)
            AddLineBP(FSideHip, FSideHem)
            dFSideseamLength = dFSideseamLength + LINELENGTH(FSideHip, FSideHem)

            Select Case udtStyleText.TrainStyle
                Case "Cut On"
                    Call CutOnTrainStraightFront(CfHem, FSideHem)
                Case Else
                    Call SkirtFrontHemShapes(CfHem, FSideHem)

            End Select
            '
            If udtSetting.SeamAll > 0 Then AddSeams(lSkirtFront, colLFront, True)
            '
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, lSkirtFront)

            If udtStyle.FKickPleat Then
                Call DrawFrontKickPleat(0)
            End If

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart that moves the back side points by half the panel width in -X, then draws
    ''' the side panel. The panel call gets FSideHip freshly reset by GetKnitSkirtDimensions, and
    ''' FSideHem as the last front routine left it; the panel reads only its Y.
    ''' </summary>
    Friend Sub SidePanelSkirtBack()

        'Get the skirt dimensions and design info
        gActiveCAD.SetLayer(-1, lSkirtBack)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        BSideWaist.X = BSideWaist.X - (udtSetting.PantPanelWidth / 2)
        BSideHip.X = BSideHip.X - (udtSetting.PantPanelWidth / 2)
        BSideHem.X = BSideHem.X - (udtSetting.PantPanelWidth / 2)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        Select Case udtStyle.LWaist
            Case 1, 3, 5, 7
                Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 2, 6
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case 4
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                Select Case udtStyle.WaistFit
                    Case 3
                        BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth
                    Case Else
                        Call LOCATEPTARC(BSideWaist, BMidHip, BSideHip, udtSetting.LYokeDepth, BSideWaist)
                End Select
                CbWaistPt.Y = BSideWaist.Y
                AddLineBP(CbWaistPt, BSideWaist)
        End Select

        Call SkirtBackSeams(CbWaistPt, CbHem)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist) + (udtSetting.PantPanelWidth / 2)

        Select Case udtStyle.WaistFit
            Case 3
                AddLineBP(BSideWaist, BSideHip)

                dBSideseamLength = LINELENGTH(BSideWaist, BSideHip)

            Case Else
                AddArcBP(BSideWaist, BMidHip, BSideHip)
                dBSideseamLength = LENGTHOFARC(BSideWaist, BMidHip, BSideHip)

        End Select

        AddLineBP(BSideHip, BSideHem)
        dBSideseamLength = dBSideseamLength + LINELENGTH(BSideHip, BSideHem)
        FilledRectangleMarking(BSideHip)

        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                Call CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                Call SkirtBackHemShapes(CbHem, BSideHem)
        End Select
        '
        If udtSetting.SeamAll > 0 Then AddSeams(lSkirtBack, colLBack, True)
        '

        If udtStyle.BKickPleat Then
            Call DrawBackKickPleat(0)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, lSkirtBack)

        ' The back is offset by the full panel width in -X from the front side hip X.
        dpP0.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP0.Y = 0
        Call SeparatePieces(lSkirtBack, dpP0)

        ' Must follow SidePanelSkirtFront, since the panel reads dFSideseamLength and FSideHem.Y
        ' from that routine's work.
        Call SkirtSidePanel(FSideHip, FSideHem)

    End Sub

    ''' <summary>
    ''' Draws a rectangular side panel of width PantPanelWidth. One long edge lies at FSideHip.X and
    ''' the other PantPanelWidth less in X, from Y = dFSideseamLength to FSideHem.Y; FSideHip.X -9
    ''' and width 4 give edges at -9 and -13. The parameters hide the module fields of the same
    ''' names, while BSideHip and FSideWaist come from module fields.
    ''' </summary>
    Friend Sub SkirtSidePanel(FSideHip As Point2d, FSideHem As Point2d)

        gActiveCAD.SetLayer(-1, lSSSkirtBack)
        gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = FSideHip.X
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = dFSideseamLength

        Select Case udtStyle.LWaist
            Case 1, 3, 5, 7
                ' The casing branch uses the module's BSideHip as its third point. Garment type 3
                ' with ULength 3 uses EmpireSidePanel instead, passing dpP0 twice.
                Select Case giGarmentType
                    Case 3
                        If udtStyle.ULength = 3 Then
                            Call EmpireSidePanel(dpP0, dpP0, dpP1)

                        Else
                            Call DrawSkirtBackCasing(dpP0, dpP1, BSideHip)
                        End If

                    Case Else
                        Call DrawSkirtBackCasing(dpP0, dpP1, BSideHip)
                End Select
            Case 2, 4, 6
                AddLineBP(dpP1, dpP0)
        End Select

        gActiveCAD.SetLayer(-1, lSSSkirtBack)
        gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = FSideHip.X
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHem.Y
        AddLineBP(dpP0, dpP1)
        dpP0.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = FSideHem.Y
        AddLineBP(dpP0, dpP1)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHem.Y
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = FSideHem.Y

        ' Only HemShape "Straight" gets DrawHemline and the extra hem seam lines below; any other
        ' shape is drawn as a plain line.
        If udtStyleText.HemShape <> "Straight" Then
            AddLineBP(dpP0, dpP1)
        Else
            DrawHemline(dpP0, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(lSSSkirtBack, colLSBack, True)
            If udtStyleText.HemShape = "Straight" Then
                ' Two uprights SeamAll outside each long edge span HemWidth in Y and are joined at
                ' FSideHem.Y - HemWidth. Example: FSideHip.X -9, width 4 and SeamAll 0.5 put them
                ' at X -13.5 and -8.5.
                dpP0.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = FSideHip.X + udtSetting.SeamAll
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHip.X + udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = FSideHip.X + udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
            End If
        End If
        dpP0.X = FSideHip.X - (udtSetting.PantPanelWidth - 1)
        ' The label Y comes from whatever the module field FSideWaist currently holds.
        dpP0.Y = FSideWaist.Y - 5
        gsPieceName = "Side Panel"
        DrawText(dpP0, lSSSkirtBack)

        ' The panel is offset by its own width in -X.
        dpP0.X = -(udtSetting.PantPanelWidth)
        dpP0.Y = 0
        Call SeparatePieces(lSSSkirtBack, dpP0)

    End Sub

    ''' <summary>
    ''' Draws one rectangular piece sized from the finished length and hip widths. A marking runs
    ''' across its middle, and a second marking is built through LINEPT at 45 degrees from that
    ''' marking's LOCATEMID point.
    ''' </summary>
    Friend Sub SlashWaistSkirt()

        ' These locals hide the module dpP0 and dpP1 for this routine only.
        Dim dpP0, dpP1, dpP2, dpP3 As modStructures.Point2d
        Dim dpP4, dpP5 As modStructures.Point2d

        gActiveCAD.SetLayer(-1, lSkirtFront)
        gActiveCAD.SetColor(-1, colLFront)

        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        ' Example: FSideHip.X -9, BSideHip.X -19 and gdBodyWidth 28 give FHip 9 and BHip 9.
        FHip = System.Math.Abs(FSideHip.X)
        BHip = gdBodyWidth - System.Math.Abs(BSideHip.X)

        ' The outline is 2 × FinLength + FHip + BHip wide and 2 × FinLength high; FinLength 20
        ' with hips 9 and 9 gives 58 by 40.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.FinLength * 2
        dpP2.X = (udtSetting.FinLength * 2) + (FHip + BHip)
        dpP2.Y = 0
        dpP3.X = (udtSetting.FinLength * 2) + (FHip + BHip)
        dpP3.Y = udtSetting.FinLength * 2

        'Draw gussets
        Call AddLineBP(dpP0, dpP1)
        Call AddLineBP(dpP1, dpP3)
        ' Only the edge from dpP1 to dpP3 is fetched as the last entity and flagged with
        ' SetDoNotCopyXData.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)
        Call AddLineBP(dpP3, dpP2)
        Call AddLineBP(dpP2, dpP0)

        ' The first marking runs at Y = FinLength from X = FinLength for FHip + BHip, which in the
        ' example is (20, 20) to (38, 20).
        dpP4.X = udtSetting.FinLength
        dpP4.Y = udtSetting.FinLength
        dpP5.X = udtSetting.FinLength + (FHip + BHip)
        dpP5.Y = udtSetting.FinLength

        'draw the gusset marking and pieces
        Call DrawMarkings(dpP4, dpP5)

        ' LegLength is the marking length, FHip + BHip. LINEPT gets half of it and 45 degrees from
        ' the marking's LOCATEMID point, and its results overwrite dpP4 and dpP5 before the second
        ' marking is drawn.
        LegLength = LINELENGTH(dpP4, dpP5)

        Call LOCATEMID(dpP4, dpP5, dpP0)

        Call LINEPT(dpP0, dpP4, LegLength / 2, DEG2RAD(45), dpP4)
        Call LINEPT(dpP0, dpP5, LegLength / 2, DEG2RAD(45), dpP5)

        Call DrawMarkings(dpP4, dpP5)

        ' AddSeams is called here with False as its last argument, where the other routines pass
        ' True.
        If udtSetting.SeamAll > 0 Then AddSeams(lSkirtFront, colLFront, False)

        '
        dpP0.X = udtSetting.FinLength
        dpP0.Y = udtSetting.FinLength / 2
        gsPieceName = "Slash Waist Skirt"
        DrawStyleText(dpP0, lSkirtFront)
        '
        dpP0.X = 5
        dpP0.Y = 0
        Call SeparatePieces(lSkirtFront, dpP0)

    End Sub

    ''' <summary>
    ''' Draws front and back as one piece. The mirrored half is turned about a chain of pivots by an
    ''' angle from INCHtoRAD, and a text note states the length the left side seam is gathered to.
    ''' </summary>
    Friend Sub ShirredSkirt()

        ' The FW and BW points lie on the left and mirrored waist-to-hip arcs; the FH and BH
        ' points lie on the left and mirrored hip-to-hem lines.
        Dim dpShirrFWPt, dpShirrBWPt, dpShirrFHPt, dpShirrBHPt As modStructures.Point2d

        Try
            giFBodySide = 0

            gActiveCAD.SetLayer(-1, lSkirtFront)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            RFSideHip.X = -FSideHip.X
            RFSideHip.Y = FSideHip.Y
            RFSideHem.X = -FSideHem.X
            RFSideHem.Y = FSideHem.Y
            RFMidHip.X = RFSideHip.X
            RFMidHip.Y = RFSideHip.Y + 0.25

            'Rotate the side hip and hem points at the hip to drape the back
            Call LocateMidArc(FSideWaist, FMidHip, FSideHip, dpShirrFWPt)
            Call LocateMidArc(RFSideWaist, RFMidHip, RFSideHip, dpShirrBWPt)
            Call LocateMid(FSideHip, FSideHem, dpShirrFHPt)
            Call LocateMid(RFSideHip, RFSideHem, dpShirrBHPt)
            ' dAngle comes from INCHtoRAD with the two side hip points and a third of FinLength.
            ' Each point is then turned by -dAngle through LINEPT at its measured distance
            ' LegLength from the pivot.
            dAngle = INCHtoRAD(FSideHip, RFSideHip, udtSetting.FinLength / 3)
            LegLength = LINELENGTH(dpShirrFWPt, dpShirrBWPt)
            Call LINEPT(dpShirrFWPt, dpShirrBWPt, LegLength, -dAngle, dpShirrBWPt)

            ' First pivot dpShirrFWPt: both hip points, both hip-to-hem shirr points and both hem
            ' corners turn about it, after dpShirrBWPt has turned above.
            LegLength = LINELENGTH(dpShirrFWPt, FSideHip)
            Call LINEPT(dpShirrFWPt, FSideHip, LegLength, -dAngle, FSideHip)
            LegLength = LINELENGTH(dpShirrFWPt, RFSideHip)
            Call LINEPT(dpShirrFWPt, RFSideHip, LegLength, -dAngle, RFSideHip)
            LegLength = LINELENGTH(dpShirrFWPt, dpShirrFHPt)
            Call LINEPT(dpShirrFWPt, dpShirrFHPt, LegLength, -dAngle, dpShirrFHPt)
            LegLength = LINELENGTH(dpShirrFWPt, dpShirrBHPt)
            Call LINEPT(dpShirrFWPt, dpShirrBHPt, LegLength, -dAngle, dpShirrBHPt)
            LegLength = LINELENGTH(dpShirrFWPt, FSideHem)
            Call LINEPT(dpShirrFWPt, FSideHem, LegLength, -dAngle, FSideHem)
            LegLength = LINELENGTH(dpShirrFWPt, RFSideHem)
            Call LINEPT(dpShirrFWPt, RFSideHem, LegLength, -dAngle, RFSideHem)

            ' Second pivot is the already turned FSideHip, so the remaining points turn again by
            ' the same angle. Each pivot must reach its final place before other points turn about
            ' it.
            LegLength = LINELENGTH(FSideHip, RFSideHip)
            Call LINEPT(FSideHip, RFSideHip, LegLength, -dAngle, RFSideHip)
            LegLength = LINELENGTH(FSideHip, dpShirrFHPt)
            Call LINEPT(FSideHip, dpShirrFHPt, LegLength, -dAngle, dpShirrFHPt)
            LegLength = LINELENGTH(FSideHip, dpShirrBHPt)
            Call LINEPT(FSideHip, dpShirrBHPt, LegLength, -dAngle, dpShirrBHPt)
            LegLength = LINELENGTH(FSideHip, FSideHem)
            Call LINEPT(FSideHip, FSideHem, LegLength, -dAngle, FSideHem)
            LegLength = LINELENGTH(FSideHip, RFSideHem)
            Call LINEPT(FSideHip, RFSideHem, LegLength, -dAngle, RFSideHem)

            ' Third pivot is dpShirrFHPt, already turned twice. FSideHem, RFSideHem and
            ' dpShirrBHPt are the only points that take all three turns.
            LegLength = LINELENGTH(dpShirrFHPt, dpShirrBHPt)
            Call LINEPT(dpShirrFHPt, dpShirrBHPt, LegLength, -dAngle, dpShirrBHPt)
            LegLength = LINELENGTH(dpShirrFHPt, FSideHem)
            Call LINEPT(dpShirrFHPt, FSideHem, LegLength, -dAngle, FSideHem)
            LegLength = LINELENGTH(dpShirrFHPt, RFSideHem)
            Call LINEPT(dpShirrFHPt, RFSideHem, LegLength, -dAngle, RFSideHem)

            'Draw the front pattern pieces draped
            Select Case udtStyle.LWaist
                Case 1, 3, 5, 7
                    ' For garment type 3 with ULength 3, both waist halves come from
                    ' EmpireFrontBothSides, so the right-half waist below is skipped in that case.
                    If giGarmentType = 3 Then
                        Select Case udtStyle.ULength
                            Case 3
                                Call EmpireFrontBothSides(CfWaistPt)

                            Case Else
                                AddLineBP(CfWaistPt, FSideWaist)
                        End Select
                    Else
                        Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                    End If
                Case 2, 4, 6
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            ' Only a centre-front line from waist to hem is drawn here; SkirtFrontSeams is not
            ' called.
            Call DrawCF(CfWaistPt, CfHem)
            ' The turned hip-to-hem point moves 0.5 in Y before ending the left arc. The left side
            ' becomes one arc from the waist through dpShirrFWPt, plus a line to the hem.
            dpShirrFHPt.Y = dpShirrFHPt.Y + 0.5
            Call AddArcBP(FSideWaist, dpShirrFWPt, dpShirrFHPt)
            Call AddLineBP(dpShirrFHPt, FSideHem)
            Select Case udtStyle.LWaist
                Case 1, 3, 5, 7
                    If giGarmentType = 3 Then
                        If udtStyle.ULength <> 3 Then
                            AddLineBP(CfWaistPt, RFSideWaist)
                        End If
                    Else
                        giFBodySide = 1
                        Call DrawSkirtFrontCasing(CfWaistPt, RFSideWaist, RFSideHip)
                        giFBodySide = 0
                    End If

                Case 2, 4, 6
                    AddLineBP(CfWaistPt, RFSideWaist)
            End Select
            ' The right side follows the same pattern: an arc through dpShirrBWPt, a line to the
            ' turned hem corner, and a straight line joining the two hem corners.
            Call AddArcBP(RFSideWaist, dpShirrBWPt, dpShirrBHPt)
            Call AddLineBP(RFSideHem, dpShirrBHPt)
            Call AddLineBP(FSideHem, RFSideHem)
            '
            If udtSetting.SeamAll > 0 Then AddSeams(lSkirtFront, colLFront, True)
            '
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Shirred Skirt Front and Back"
            DrawStyleText(dpP0, lSkirtFront)
            '
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 8
            ' FinLength is scaled by dUnits and rounded by CInt, then followed by the units text;
            ' FinLength 24 with dUnits 1 reads "Gather left sideseam to 24" plus the units.
            gsPieceName = "Gather left sideseam to " & CInt(udtSetting.FinLength * udtGlobal.dUnits) & " " & udtGlobal.sUnits
            AddTextBP(dpP0, gsPieceName)

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Front with a ruffle. An arc from the mirrored waist to the hem point P0 splits the front,
    ''' and its length is kept in gdRuffleLength. The split edge is drawn on both the front and
    ''' side-front layers before the chosen flounce routine runs.
    ''' </summary>
    Friend Sub CabanaSkirtFront()
        Try
            giFBodySide = 0

            gActiveCAD.SetLayer(-1, lSkirtFront)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            RFSideHip.X = -FSideHip.X
            RFSideHip.Y = FSideHip.Y
            RFMidHip.X = -FSideHip.X
            RFMidHip.Y = FSideHip.Y + 0.25
            RFSideHem.X = -FSideHem.X
            RFSideHem.Y = FSideHem.Y

            'Draw the front casing Hem piece
            Select Case udtStyle.LWaist
                Case 1, 3, 5, 7
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 2, 4, 6
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            ' A short centre-front line, 5 less in Y than the waist, is drawn and flagged with
            ' SetDoNotCopyXData when gActiveCAD.Last succeeds.
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - 5
            Call DrawCF(CfWaistPt, dpP0)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            FilledRectangleMarking(FSideHip)

            If udtStyleText.LStyle = "Side Placket" Then
                Call DrawMarkings(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            'Draw the front dart seam gathered to form the ruffle
            Call LocateMid(FSideHem, CfHem, P0)
            ' P0 is the LocateMid point of the hem. The arc's middle point sits 0.1 in X and 0.25
            ' in Y from it, and gdRuffleLength is measured along that same arc.
            dpP0.X = P0.X + 0.1
            dpP0.Y = P0.Y + 0.25
            Call AddArcBP(RFSideWaist, dpP0, P0)
            gdRuffleLength = LENGTHOFARC(RFSideWaist, dpP0, P0)
            ' The hem from the side to P0 is drawn as markings rather than a cut line.
            Call DrawMarkings(FSideHem, P0)

            ' Hem seam outline: uprights SeamAll beyond FSideHem and P0, each HemWidth long,
            ' joined at HemWidth less in Y.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHem.X - udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = P0.X + udtSetting.SeamAll
                dpP0.Y = P0.Y
                dpP1.X = P0.X + udtSetting.SeamAll
                dpP1.Y = P0.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                dpP1.X = P0.X + udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
            End If

            ' For garment type 3 the right waist is drawn only when ULength is not 3, and
            ' giFBodySide is not switched. Other garment types set the flag to 1 around the
            ' mirrored casing.
            Select Case giGarmentType
                Case 3
                    If udtStyle.ULength <> 3 Then
                        Select Case udtStyle.LWaist
                            Case 1, 3, 5, 7
                                Call DrawSkirtFrontCasing(CfWaistPt, RFSideWaist, RFSideHip)
                            Case 2, 4, 6
                                AddLineBP(CfWaistPt, RFSideWaist)
                                gdFWaistLength = LINELENGTH(CfWaistPt, RFSideWaist)
                        End Select
                    End If

                Case Else
                    Select Case udtStyle.LWaist
                        Case 1, 3, 5, 7
                            giFBodySide = 1
                            Call DrawSkirtFrontCasing(CfWaistPt, RFSideWaist, RFSideHip)
                            giFBodySide = 0
                        Case 2, 4, 6
                            AddLineBP(CfWaistPt, RFSideWaist)
                            gdFWaistLength = LINELENGTH(CfWaistPt, RFSideWaist)
                    End Select
            End Select

            gActiveCAD.SetLayer(-1, lSSSkirtFront)
            gActiveCAD.SetColor(-1, colLSFront)

            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(RFSideWaist, RFSideHip)
                Case Else
                    AddArcBP(RFSideWaist, RFMidHip, RFSideHip)
            End Select

            'Draw the ruffle dart
            dpP0.X = P0.X + 0.1
            dpP0.Y = P0.Y + 0.25
            ' The same arc as on the front layer, repeated as the side front's edge; this copy is
            ' the one flagged with SetDoNotCopyXData.
            Call AddArcBP(RFSideWaist, dpP0, P0)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

            FilledRectangleMarking(RFSideHip)
            AddLineBP(RFSideHip, RFSideHem)
            DrawMarkings(P0, RFSideHem)

            If udtSetting.SeamAll > 0 Then
                ' On the mirrored hem the uprights lie SeamAll beyond RFSideHem in +X and beyond
                ' P0 in -X.
                dpP0.X = RFSideHem.X + udtSetting.SeamAll
                dpP0.Y = RFSideHem.Y
                dpP1.X = RFSideHem.X + udtSetting.SeamAll
                dpP1.Y = RFSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = P0.X - udtSetting.SeamAll
                dpP0.Y = P0.Y
                dpP1.X = P0.X - udtSetting.SeamAll
                dpP1.Y = P0.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = RFSideHem.X + udtSetting.SeamAll
                dpP0.Y = RFSideHem.Y - udtSetting.HemWidth
                dpP1.X = P0.X - udtSetting.SeamAll
                dpP1.Y = RFSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
            End If
            'Add the seam allowances
            If udtSetting.SeamAll > 0 Then AddSeams(lSkirtFront, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lSSSkirtFront, colLSFront, True)
            'Place the text items
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, lSkirtFront)
            dpP0.X = RFSideHip.X - 4
            dpP0.Y = CfWaistPt.Y - 8
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, lSSSkirtFront)
            'Separate the pieces
            '
            dpP0.X = 6
            dpP0.Y = 0
            Call SeparatePieces(lSSSkirtFront, dpP0)

            ' Only "Circular", "Gathered" and "Handkerchief" draw a flounce, each sized by
            ' RuffleWidth; any other text draws none.
            Select Case udtStyleText.SkirtFlounce
                Case "Circular"
                    Call CircularRuffles(udtSetting.RuffleWidth)

                Case "Gathered"
                    Call StraightRuffles(udtSetting.RuffleWidth)
                Case "Handkerchief"
                    Call HandkerchiefFlounce(udtSetting.RuffleWidth)
            End Select

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Splits the front into a centre piece and a side piece. The split curves from a point a
    ''' quarter along the waist-to-hip arc to hip level at the hem midpoint's X, then runs straight
    ''' to the hem. That curve and line are drawn on both layers.
    ''' </summary>
    Friend Sub ContouredSkirtFront()
        Try
            'Get the skirt dimensions and design info
            gActiveCAD.SetLayer(-1, lSkirtFront)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            ' LegLength is the whole waist-to-hip arc. P2 is the LOCATEPTARC point a quarter of it
            ' from the side waist, so a 10-unit arc gives 2.5.
            LegLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHip)
            Call LOCATEPTARC(FSideWaist, FMidHip, FSideHip, LegLength / 4, P2)

            Call LocateMid(FSideHem, CfHem, P0)

            ' P1 shares P0's X at the hip's Y, so the line from P1 to P0 keeps a constant X.
            P1.X = P0.X
            P1.Y = FSideHip.Y

            'Draw the front casing and waist to waist yoke line
            Select Case udtStyle.LWaist
                Case 1, 3, 5, 7
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 2, 4, 6
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            Call SkirtFrontSeams(CfWaistPt, CfHem)

            ' The centre piece's side edge runs from the waist to P2, along the curve to P1
            ' through a point 0.25 in Y from P1, then on to P0.
            AddLineBP(FSideWaist, P2)
            dpP0.X = P1.X
            dpP0.Y = P1.Y + 0.25
            Call AddArcBP(P2, dpP0, P1)
            AddLineBP(P0, P1)
            Call FilledCircleMarking(P1)
            ' On this layer the hem runs only from CfHem to P0; the side layer draws the hem from
            ' FSideHem to P0.
            Call DrawHemline(CfHem, P0)

            ' Only two hem seam lines are drawn here: an upright SeamAll beyond P0, and the line
            ' at HemWidth less in Y starting at CfHem.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = P0.X - udtSetting.SeamAll
                dpP0.Y = P0.Y
                dpP1.X = P0.X - udtSetting.SeamAll
                dpP1.Y = P0.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = CfHem.X
                dpP0.Y = CfHem.Y - udtSetting.HemWidth
                dpP1.X = P0.X - udtSetting.SeamAll
                dpP1.Y = CfHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
            End If

            gActiveCAD.SetLayer(-1, lSSSkirtFront)
            gActiveCAD.SetColor(-1, colLSFront)

            ' WaistFit 3 draws the full straight side seam from the waist. Otherwise the side
            ' piece's curve starts at P2, so only the part below P2 belongs to it.
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(P2, FMidHip, FSideHip)
            End Select

            dpP0.X = P1.X
            dpP0.Y = P1.Y + 0.25
            Call AddArcBP(P2, dpP0, P1)
            AddLineBP(P0, P1)
            Call FilledCircleMarking(P1)
            FilledRectangleMarking(FSideHip)
            AddLineBP(FSideHip, FSideHem)
            Call DrawHemline(FSideHem, P0)

            If udtSetting.SeamAll > 0 Then
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHem.X - udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = P0.X + udtSetting.SeamAll
                dpP0.Y = P0.Y
                dpP1.X = P0.X + udtSetting.SeamAll
                dpP1.Y = P0.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                dpP1.X = P0.X + udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(lSkirtFront, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lSSSkirtFront, colLSFront, True)
            '
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, lSkirtFront)
            dpP0.X = FSideHip.X + 1
            dpP0.Y = FSideHip.Y
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, lSSSkirtFront)
            '
            dpP0.X = FSideHip.X + 4
            dpP0.Y = 0
            Call SeparatePieces(lSSSkirtFront, dpP0)

            If udtStyle.FKickPleat Then
                Call DrawFrontKickPleat(0)
            End If

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of ContouredSkirtFront. The hem seam uprights are on the opposite sides of
    ''' P0, a straight side seam can become closure-15 markings, and both back layers are moved with
    ''' offsets from FSideHip.X.
    ''' </summary>
    Friend Sub ContouredSkirtBack()

        'Get the skirt dimensions and design info
        gActiveCAD.SetLayer(-1, lSkirtBack)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        ' The same quarter-arc point P2 and hem-midpoint split as the front, taken on the back
        ' side seam.
        LegLength = LENGTHOFARC(BSideWaist, BMidHip, BSideHip)
        Call LOCATEPTARC(BSideWaist, BMidHip, BSideHip, LegLength / 4, P2)

        Call LocateMid(BSideHem, CbHem, P0)

        P1.X = P0.X
        P1.Y = BSideHip.Y

        Select Case udtStyle.LWaist
            Case 1, 3, 5, 7
                Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 2, 4, 6
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        Call SkirtBackSeams(CbWaistPt, CbHem)
        AddLineBP(BSideWaist, P2)
        dpP0.X = P1.X
        dpP0.Y = P1.Y + 0.25
        Call AddArcBP(P2, dpP0, P1)
        AddLineBP(P0, P1)
        Call FilledCircleMarking(P1)
        Call DrawHemline(CbHem, P0)

        If udtSetting.SeamAll > 0 Then
            dpP0.X = P0.X + udtSetting.SeamAll
            dpP0.Y = P0.Y
            dpP1.X = P0.X + udtSetting.SeamAll
            dpP1.Y = P0.Y - udtSetting.HemWidth
            Call DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = CbHem.X
            dpP0.Y = CbHem.Y - udtSetting.HemWidth
            dpP1.X = P0.X + udtSetting.SeamAll
            dpP1.Y = CbHem.Y - udtSetting.HemWidth
            Call DrawHemlineSeam(dpP0, dpP1)
        End If
        '
        'Draw the side seam
        gActiveCAD.SetLayer(-1, lSSSkirtBack)
        gActiveCAD.SetColor(-1, colLSBack)

        ' For WaistFit 3 the side layer gets the whole straight back side seam, or markings for
        ' closure 15; otherwise its curve starts at P2.
        Select Case udtStyle.WaistFit
            Case 3
                Select Case udtStyle.Lclosure
                    Case 15
                        DrawMarkings(BSideWaist, BSideHip)
                    Case Else
                        AddLineBP(BSideWaist, BSideHip)
                End Select

            Case Else
                AddArcBP(P2, BMidHip, BSideHip)
        End Select

        dpP0.X = P1.X
        dpP0.Y = P1.Y + 0.25
        Call AddArcBP(P2, dpP0, P1)
        AddLineBP(P0, P1)
        Call FilledCircleMarking(P1)
        AddLineBP(BSideHip, BSideHem)

        FilledRectangleMarking(BSideHip)

        Call DrawHemline(BSideHem, P0)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = BSideHem.X + udtSetting.SeamAll
            dpP0.Y = BSideHem.Y
            dpP1.X = BSideHem.X + udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - udtSetting.HemWidth
            Call DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = P0.X - udtSetting.SeamAll
            dpP0.Y = P0.Y
            dpP1.X = P0.X - udtSetting.SeamAll
            dpP1.Y = P0.Y - udtSetting.HemWidth
            Call DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BSideHem.X + udtSetting.SeamAll
            dpP0.Y = BSideHem.Y - udtSetting.HemWidth
            dpP1.X = P0.X - udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - udtSetting.hemwidth
            Call DrawHemlineSeam(dpP0, dpP1)
        End If
        '
        If udtSetting.SeamAll > 0 Then AddSeams(lSkirtBack, colLBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(lSSSkirtBack, colLSBack, True)

        If udtStyle.BKickPleat Then
            Call DrawBackKickPleat(0)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, lSkirtBack)
        dpP0.X = BSideHip.X - 3
        dpP0.Y = BSideHip.Y
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, lSSSkirtBack)
        '
        dpP0.X = FSideHip.X - 4
        dpP0.Y = 0
        Call SeparatePieces(lSkirtBack, dpP0)
        '
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        Call SeparatePieces(lSSSkirtBack, dpP0)

    End Sub

    ''' <summary>
    ''' Front whose side seam is redirected toward an aim point built from the waist width and
    ''' finished length, and the hem corner takes that point's X. With FlareDepth above 0 the side
    ''' bends at that point and the hem is shaped; at 0 a single straight side and straight hem are
    ''' drawn.
    ''' </summary>
    Friend Sub ScarfHemSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, lSkirtFront)
            gActiveCAD.SetColor(-1, colLFront)

            'Get the skirt dimensions and design info
            Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' FMidHip is reused as an aim point at X -(2 × FWaist) and Y 0.33 × FinLength. It is
            ' then replaced by the point LOCATE finds FinLength - 3 along the line from the side
            ' waist. Example: FWaist 8 and FinLength 30 aim at (-16, 9.9) with distance 27.
            FMidHip.X = -(FWaist * 2)
            FMidHip.Y = udtSetting.FinLength * 0.33
            Call LOCATE(FSideWaist, FMidHip, udtSetting.FinLength - 3, FMidHip)

            ' Only X of the side hem changes, so the hem corner shares the new point's X and keeps
            ' the hemline's Y.
            FSideHem.X = FMidHip.X

            'Draw the front casing and waist to waist yoke line
            Select Case udtStyle.LWaist
                Case 1, 3, 5, 7
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 2, 6
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case 4
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    Select Case udtStyle.WaistFit
                        Case 3
                            FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth
                        Case Else
                            ' In the curved-yoke case LOCATEPTARC is given the relocated FMidHip
                            ' as the arc's middle point.
                            Call LOCATEPTARC(FSideWaist, FMidHip, FSideHip, udtSetting.LYokeDepth, FSideWaist)
                    End Select
                    CfWaistPt.Y = FSideWaist.Y
                    AddLineBP(CfWaistPt, FSideWaist)
            End Select

            Call SkirtFrontSeams(CfWaistPt, CfHem)

            If udtSetting.FlareDepth = 0 Then
                AddLineBP(FSideWaist, FSideHem)
            Else
                AddLineBP(FSideWaist, FMidHip)
            End If

            If udtSetting.FlareDepth > 0 Then
                AddLineBP(FMidHip, FSideHem)
                RectangleMarking(FMidHip)
            End If

            If udtSetting.FlareDepth > 0 Then
                Call SkirtFrontHemShapes(CfHem, FSideHem)
            Else
                AddLineBP(CfHem, FSideHem)
            End If
            '
            If udtSetting.SeamAll > 0 Then AddSeams(lSkirtFront, colLFront, True)
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, lSkirtFront)

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the scarf hem. The aim point is at X -(gdBodyWidth - 2 × BWaist), and
    ''' the finished back is offset by -(3 × FWaist) in X.
    ''' </summary>
    Friend Sub ScarfHemSkirtBack()

        gActiveCAD.SetLayer(-1, lSkirtBack)
        gActiveCAD.SetColor(-1, colLBack)

        'Get the skirt dimensions and design info
        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' Example: gdBodyWidth 20, BWaist 4 and FinLength 30 aim at (-12, 9.9) and take the point
        ' 27 along the line from the back side waist.
        BMidHip.X = -(gdBodyWidth - (BWaist * 2))
        BMidHip.Y = udtSetting.FinLength * 0.33
        Call LOCATE(BSideWaist, BMidHip, udtSetting.FinLength - 3, BMidHip)

        BSideHem.X = BMidHip.X

        Select Case udtStyle.LWaist
            Case 1, 3, 5, 7
                Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 2, 6
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case 4
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                Select Case udtStyle.WaistFit
                    Case 3
                        BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth
                    Case Else
                        Call LOCATEPTARC(BSideWaist, BMidHip, BSideHip, udtSetting.LYokeDepth, BSideWaist)
                End Select
                CbWaistPt.Y = BSideWaist.Y
                AddLineBP(CbWaistPt, BSideWaist)
        End Select

        Call SkirtBackSeams(CbWaistPt, CbHem)

        If udtSetting.FlareDepth = 0 Then
            AddLineBP(BSideWaist, BSideHem)
        Else
            AddLineBP(BSideWaist, BMidHip)
        End If

        If udtSetting.FlareDepth > 0 Then
            AddLineBP(BMidHip, BSideHem)
            RectangleMarking(BMidHip)
        End If

        If udtSetting.FlareDepth > 0 Then
            Call SkirtBackHemShapes(CbHem, BSideHem)
        Else
            AddLineBP(CbHem, BSideHem)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(lSkirtBack, colLBack, True)

        If udtStyle.BKickPleat Then
            Call DrawBackKickPleat(0)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, lSkirtBack)

        dpP0.X = -(FWaist * 3)
        dpP0.Y = 0
        Call SeparatePieces(lSkirtBack, dpP0)

    End Sub

End Module
