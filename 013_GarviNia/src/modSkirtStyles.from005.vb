' Members of 005's modSkirtStyles that the code compiled into 013 calls and no module compiled into 013
' holds: copied from 005_BriroRia/src/modSkirtStyles.4.vb as they stand.
Partial Module modSkirtStyles
    Dim dFSideseamLength As Double
    Dim dBSideseamLength As Double


    ''' <summary>
    ''' Draws the CF on the given layer and colour. Both points are ByVal. The module's dpP0 and
    ''' dpP1 are overwritten as scratch points.
    ''' </summary>
    Friend Sub DrawAlternateSkirtCenterFront(ByVal CfWaistPt As Point2d, ByVal CfHem As Point2d, ByVal LayerNum As Long, ByVal LayerColor As Drawing.Color)
        Dim dFExtension As Double
        Dim dBExtension As Double
        Dim ButtonLoc As Double

        ' A button width below 0.75 uses 0.25, otherwise 0.5. The button line sits at
        ' ButtonWidth/2 + ButtonLoc, so 0.5 gives 0.5 and 1.0 gives 1.0.
        If udtSetting.ButtonWidth < 0.75 Then
            ButtonLoc = 0.25
        End If
        If udtSetting.ButtonWidth >= 0.75 Then
            ButtonLoc = 0.5
        End If

        Call GetExtensions(dFExtension, dBExtension)

        gActiveCAD.SetLayer(-1, LayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.LClosure
            ' The CF is a fold here, and short CF marks run SeamAll past both the waist and the
            ' hem.
            Case 0, 4, 5
                DrawCF(CfWaistPt, CfHem)
                If udtSetting.SeamAll > 0.0# Then
                    dpP1.X = CfWaistPt.X
                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                    DrawCF(CfWaistPt, dpP1)

                    dpP1.X = CfHem.X
                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                    DrawCF(CfHem, dpP1)
                End If
            Case 9
                ' Closure 9 ignores GetExtensions and always uses 1.5. The outer edge is at
                ' absolute X = dFExtension, so the extension equals that width only when the CF
                ' lies at X 0.
                dFExtension = 1.5
                DrawCF(CfWaistPt, CfHem)

                dpP1.X = dFExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(CfWaistPt, dpP1)

                dpP1.X = dFExtension
                dpP1.Y = CfHem.Y
                AddLineBP(CfHem, dpP1)

                dpP0.X = dFExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = dFExtension
                dpP1.Y = CfHem.Y
                AddLineBP(dpP0, dpP1)
            Case 1
                DrawCF(CfWaistPt, CfHem)

                dpP1.X = dFExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(CfWaistPt, dpP1)
                dpP1.X = dFExtension
                dpP1.Y = CfHem.Y
                AddLineBP(CfHem, dpP1)

                dpP0.X = dFExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = dFExtension
                dpP1.Y = CfHem.Y
                AddLineBP(dpP0, dpP1)

                ' The button placement line is drawn in CF style, parallel to the CF.
                dpP0.X = udtSetting.ButtonWidth / 2.0# + ButtonLoc
                dpP0.Y = CfHem.Y
                dpP1.X = udtSetting.ButtonWidth / 2.0# + ButtonLoc
                dpP1.Y = CfWaistPt.Y
                DrawCF(dpP0, dpP1)

            Case Else
                AddLineBP(CfWaistPt, CfHem)
        End Select

    End Sub


    Friend Sub SidePanelSkirtBack()

        'set layer and color
        Call gActiveCAD.SetLayer(-1, 112)
        Call gActiveCAD.SetColor(-1, colLBack)

        'get the dimensions
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        'calculate the back hemline shapes
        Call modSkirtHemlineShapes.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        BSideWaist.X = BSideWaist.X - (udtSetting.PantPanelWidth / 2)
        BSideHip.X = BSideHip.X - (udtSetting.PantPanelWidth / 2)
        BSideHem.X = BSideHem.X - (udtSetting.PantPanelWidth / 2)

        'set side hip midpoint
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        'draw center back waistline
        Select Case udtStyle.LWaist
            Case 3, 10
                Call modWaistCasings.DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case Else
                Call AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        'draw seams
        Call SkirtBackSeams(CbWaistPt, CbHem)
        ' Half the panel is added back, as on the front, so the back waist length includes the
        ' panel's share.
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist) + (udtSetting.PantPanelWidth / 2)

        'draw side waist
        Select Case udtStyle.WaistFit
            Case 3
                Call AddLineBP(BSideWaist, BSideHip)
                dBSideseamLength = LINELENGTH(BSideWaist, BSideHip)
            Case Else
                Call AddArcBP(BSideWaist, BMidHip, BSideHip)
                dBSideseamLength = LENGTHOFARC(BSideWaist, BMidHip, BSideHip)
        End Select

        'draw side hip
        If udtStyle.SsBoxPleat = True Then
            Call DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            Call AddLineBP(BSideHip, BSideHem)
            dBSideseamLength = dBSideseamLength + LINELENGTH(BSideHip, BSideHem)
        End If
        Call FilledRectangleMarking(BSideHip)

        'draws hemline
        Call SkirtBackHemShapes(CbHem, BSideHem)

        'add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)

        'add box/kick pleat
        If udtStyle.BKickPleat = True Then Call DrawBackKickPleat(0)

        'add text
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        ' The offset is measured from the unshifted front side hip, less the full panel width.
        dpP0.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP0.Y = 0
        Call modMarkings.SeparatePieces(112, dpP0)


        ' FSideHip was reloaded by GetSkirtDimensions above, so it is not shifted by half the
        ' panel width here. FSideHem still holds the value left from the last front hemline
        ' calculation. The panel only reads its Y.
        Call SkirtSidePanel(FSideHip, FSideHem)

    End Sub


    Friend Sub SidePanelSkirtFront()

        Try

            'set layer and color
            Call gActiveCAD.SetLayer(-1, 108)
            Call gActiveCAD.SetColor(-1, colLFront)

            'get the dimensions
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            'calculate the front hemline shapes
            Call modSkirtHemlineShapes.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' The front side moves by half the panel width and the back moves the other half the
            ' opposite way. For example, a panel width of 4 gives 2 + 2, and the full 4 comes back
            ' as the separate side panel.
            FSideWaist.X = FSideWaist.X + (udtSetting.PantPanelWidth / 2)
            FSideHip.X = FSideHip.X + (udtSetting.PantPanelWidth / 2)
            FSideHem.X = FSideHem.X + (udtSetting.PantPanelWidth / 2)

            'set side hip midpoint
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            'draw center front waistline
            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case Else
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            'draw seams
            Call SkirtFrontSeams(CfWaistPt, CfHem)
            ' Half the panel is added back so the recorded front waist still includes the panel's
            ' share. For example, a 6 waist line plus 4 / 2 gives 8.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist) + (udtSetting.PantPanelWidth / 2)

            'draw side waist
            Select Case udtStyle.WaistFit
                Case 3
                    Call AddLineBP(FSideWaist, FSideHip)
                    dFSideseamLength = LINELENGTH(FSideWaist, FSideHip)
                Case Else
                    Call AddArcBP(FSideWaist, FMidHip, FSideHip)
                    dFSideseamLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHip)
            End Select

            'draws side hip
            Call FilledRectangleMarking(FSideHip)

            'draw side seams
            If udtStyle.SsBoxPleat = True Then
                Call DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                Call AddLineBP(FSideHip, FSideHem)
                ' The side seam length is accumulated from waist to hip plus hip to hem. The side
                ' panel's height is built from this total.
                dFSideseamLength = dFSideseamLength + LINELENGTH(FSideHip, FSideHem)
            End If

            'draws hemline
            Call SkirtFrontHemShapes(CfHem, FSideHem)

            'add seams
            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)

            'add text
            dpP0.X = -2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call modText.DrawStyleText(dpP0, 108)

            'add front leg slit/box pleat
            If udtStyle.FKickPleat = True Then Call DrawFrontKickPleat(0)

        Catch ex As Exception
            Call GeneralError(MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub


    ''' <summary>
    ''' Draws the centre-back seam, seam and hem allowances, seated-figure darts and pleat lines on
    ''' layer 112 in the back colour. Both points are ByRef, so the waist drop below is passed back
    ''' to the caller.
    ''' </summary>
    Friend Sub SkirtBackSeams(ByRef CbWaistPt As modStructures.Point2d, ByRef CbHem As modStructures.Point2d)

        ' Dresses use their own routine and return here, before the layer, colour or hem allowance
        ' is set.
        If giGarmentType = 3 Then
            SkirtBackSeamsDresses(CbWaistPt, CbHem)
            Exit Sub
        End If
        'look at the style variables and then draw the appropriate back seams

        BExtension = 0

        ' The lowered waist point is written back through ByRef, so later callers and all lines
        ' below use the dropped position.
        If udtStyle.LWaist = 5 Then     'contour waist so drop center for sewing
            CbWaistPt.Y = CbWaistPt.Y + 2.5
        ElseIf udtStyle.LWaist = 11 Then
            CbWaistPt.Y = CbWaistPt.Y + udtSetting.WaistbandWidth
        End If

        Select Case udtStyleText.LStyle

            ' Without flare depth there is no pleated depth, so only the seam allowance is used.
            Case "Scarf Hem" 'back always has pleated depth so add it to the height of the hem
                If udtSetting.FlareDepth = 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If

            Case "Petticoat" ' go back to fabric edge
                HemAllowance = udtSetting.SeamAll

            Case Else
                Select Case udtStyle.HemShape
                    'hemline sweep is always on inside
                    Case 1            'normal hemline
                        ' A hemline treatment other than godets gets the seam allowance instead of
                        ' the full hem width.
                        If udtStyle.HemlineTreatment > 0 And udtStyleText.HemShape <> "Godets" Then
                            HemAllowance = udtSetting.SeamAll
                        Else
                            HemAllowance = udtSetting.HemWidth
                        End If
                    Case Else
                        HemAllowance = udtSetting.SeamAll

                End Select
        End Select

        'rare case
        Select Case giGarmentType
            ' This runs after the main selection so it can override the hem allowance chosen
            ' above.
            Case 14
                Select Case udtStyleText.LStyle
                    Case "Gored"
                        If udtStyle.HemlineSweep = 2 Then HemAllowance = udtSetting.SeamAll
                    Case Else

                End Select

            Case Else

        End Select

        'change layer and color
        gActiveCAD.SetLayer(-1, 112)
        ' Layer and colour are applied again at the end, so code after this sub also continues on
        ' the back layer.
        gActiveCAD.SetColor(-1, colLBack)

        ' For garment type 8 on a seated figure, three horizontal dart markings are drawn at the
        ' centre back. Styles in the first case get no markings.
        If (udtMeas.SeatedFigure) And giGarmentType = 8 Then
            Select Case udtStyleText.LStyle

                Case "Box Pleats", "Gathered", "Paper Bag", "Asymmetrical", "Petticoat"

                Case Else

                    Dim dCstDart As Double
                    Select Case udtStyleText.LStyle
                        Case "Gored"
                            dCstDart = udtSetting.BDartPosition
                        Case Else
                            ' A quarter hip divided by two. For example, a 96 hip gives a dart
                            ' length of 12.
                            dCstDart = udtMeas.HipCir / 4 / 2
                    End Select


                    ' X is set only once. The second and third darts change only Y, so they keep
                    ' this length.
                    DartPoint.X = CbWaistPt.X + dCstDart
                    ' Dart heights are fractions of the waist Y, so they scale with its distance
                    ' from Y = 0. A waist at Y = 20 puts the darts at 19, 17 and 15. At Y = 0 all
                    ' three fall on the same line.
                    DartPoint.Y = CbWaistPt.Y * 0.95
                    dpP2.X = CbWaistPt.X
                    dpP2.Y = DartPoint.Y
                    dpP0.X = CbWaistPt.X
                    ' Each dart opens 0.5 above and 0.5 below its centre line, a total width of 1.
                    dpP0.Y = DartPoint.Y + 0.5
                    dpP1.X = dpP0.X
                    dpP1.Y = DartPoint.Y - 0.5
                    DrawDartLeg(dpP0, DartPoint)
                    DrawDartLeg(dpP1, DartPoint)
                    DrawDartCenter(dpP2, DartPoint)


                    DartPoint.Y = CbWaistPt.Y * 0.85
                    dpP2.X = CbWaistPt.X
                    dpP2.Y = DartPoint.Y
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = DartPoint.Y + 0.5
                    dpP1.X = dpP0.X
                    dpP1.Y = DartPoint.Y - 0.5
                    DrawDartLeg(dpP0, DartPoint)
                    DrawDartLeg(dpP1, DartPoint)
                    DrawDartCenter(dpP2, DartPoint)

                    DartPoint.Y = CbWaistPt.Y * 0.75
                    dpP2.X = CbWaistPt.X
                    dpP2.Y = DartPoint.Y
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = DartPoint.Y + 0.5
                    dpP1.X = dpP0.X
                    dpP1.Y = DartPoint.Y - 0.5
                    DrawDartLeg(dpP0, DartPoint)
                    DrawDartLeg(dpP1, DartPoint)
                    DrawDartCenter(dpP2, DartPoint)

            End Select
        End If

        Select Case udtStyle.LClosure
            Case 0, 1, 2, 3, 5, 7, 8 To 10, 13 To 16 'no opening, no buttons
                ' The box pleat is drawn as an extension PleatWidth beyond gdBodyWidth on the
                ' negative X side. It has an outer edge, a top across from the waist point, and a
                ' bottom back to the hem.
                If (udtStyle.CbBoxPleat = True) Then
                    dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
                    dpP0.Y = CbWaistPt.Y
                    '
                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                    dpP1.Y = CbHem.Y
                    AddLineBP(dpP0, dpP1)
                    '
                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                    dpP1.Y = CbWaistPt.Y
                    AddLineBP(CbWaistPt, dpP1)
                    '
                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                    ' The pleat's bottom ends at Y = -CbExtension, not at CbHem.Y.
                    dpP1.Y = -udtSetting.CbExtension
                    If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                        AddLineBP(CbHem, dpP1)
                    Else
                        ' A contour hemline gets a plain line instead of the hemline style.
                        If udtStyle.HemShape = 5 Then ' contour hemline
                            AddLineBP(CbHem, dpP1)
                        Else
                            DrawHemline(CbHem, dpP1)
                        End If
                    End If
                End If

                'normal cb seam 
                If udtStyleText.LStyle = "Gored" Then  'gored
                    ' With one or two gores the centre back is drawn with DrawCB and tagged as a
                    ' mirror line. With more gores it is a plain line.
                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                        DrawCB(CbWaistPt, CbHem)
                        'should only be set for acute sweep
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        ' The mirror data is only attached when the handle of the last entity was
                        ' retrieved.
                        If bReturnVal = True Then
                            SetMirrorLineXData(glEHandle0)
                        End If
                    Else
                        AddLineBP(CbWaistPt, CbHem)
                    End If
                Else
                    DrawCB(CbWaistPt, CbHem)
                    'should only be set for acute sweep
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then
                        SetMirrorLineXData(glEHandle0)
                    End If
                End If

                ' A zero seam allowance skips every allowance line in this closure.
                If udtSetting.SeamAll > 0 Then 'seams
                    If (udtStyle.CbBoxPleat <> True) Then
                        'do not draw inside seamline if boxpleat
                        If udtStyleText.LStyle = "Gored" Then
                            If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                dpP1.X = CbHem.X
                                dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                DrawCB(CbWaistPt, dpP1)
                            End If
                        Else
                            dpP1.X = CbHem.X
                            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                            DrawCB(CbWaistPt, dpP1)
                            dpP1.X = CbHem.X
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawCB(CbHem, dpP1)
                        End If
                    End If

                    'unstitched seams on pleats
                    If (udtStyle.CbBoxPleat = True) Then
                        'bottom seamline on pleats
                        If udtStyleText.HemlineTreatment = "None" Then
                            ' A contour hemline gets no pleat hem allowance lines.
                            If udtStyle.HemShape <> 5 Then    'no contour hemline
                                dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                dpP0.Y = CbHem.Y
                                '
                                dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                ' The pleat hem allowance is measured from -CbExtension, so it
                                ' matches the pleat bottom drawn above.
                                dpP1.Y = -(udtSetting.CbExtension + HemAllowance)
                                DrawHemlineSeam(dpP0, dpP1)
                                '
                                dpP0.X = CbHem.X
                                dpP0.Y = -(udtSetting.CbExtension + HemAllowance)
                                dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                dpP1.Y = -(udtSetting.CbExtension + HemAllowance)
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                    Else
                        If udtStyleText.LStyle = "Gored" Then
                            If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                DrawCB(CbWaistPt, dpP1)

                                ' With a hemline treatment, the hem allowance is the seam
                                ' allowance, not HemAllowance.
                                If udtStyle.HemlineTreatment > 0 Then
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                    DrawCB(CbHem, dpP1)
                                Else
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    DrawCB(CbHem, dpP1)
                                End If
                            Else
                                If udtStyle.HemlineTreatment > 0 Then
                                    ' With more than two gores, the allowance lines are offset by
                                    ' SeamAll to the negative X side of the centre back.
                                    dpP0.X = CbHem.X - udtSetting.SeamAll
                                    dpP0.Y = CbHem.Y
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                    DrawCB(dpP0, dpP1)
                                Else
                                    dpP0.X = CbHem.X - udtSetting.SeamAll
                                    dpP0.Y = CbHem.Y
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    DrawCB(dpP0, dpP1)

                                    dpP0.X = CbHem.X
                                    dpP0.Y = CbHem.Y - HemAllowance
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    DrawCB(dpP0, dpP1)
                                End If
                            End If


                        Else
                            dpP1.X = CbWaistPt.X
                            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                            DrawCB(CbWaistPt, dpP1)
                            If udtStyle.HemlineTreatment > 0 Then
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                DrawCB(CbHem, dpP1)
                            Else
                                If udtStyle.HemShape = 5 Then
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                    DrawCB(CbHem, dpP1)
                                Else
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    DrawCB(CbHem, dpP1)
                                End If
                            End If
                        End If
                    End If

                End If

            ' A centre-back opening: a kick pleat gets DrawMarkings, otherwise a plain line.
            Case 4 'center back opening
                Select Case giGarmentType
                    Case 3, 8, 14
                        Select Case udtStyleText.LStyle
                            Case "Gored"
                                ' For Gored with sweep 2, only one or two gores draw a centre-back
                                ' line.
                                If udtStyle.HemlineSweep = 2 Then
                                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CfHem.Y
                                        AddLineBP(CbWaistPt, dpP1)
                                    End If
                                Else
                                    If udtStyle.TrainStyle = 1 Then 'kick pleat
                                        DrawMarkings(CbWaistPt, CbHem)
                                    Else
                                        AddLineBP(CbWaistPt, CbHem)
                                    End If
                                End If
                            Case Else
                                If udtStyle.TrainStyle = 1 Then 'kick pleat
                                    DrawMarkings(CbWaistPt, CbHem)
                                Else
                                    AddLineBP(CbWaistPt, CbHem)
                                End If
                        End Select

                    Case Else
                        AddLineBP(CbWaistPt, CbHem)

                End Select

                If udtSetting.SeamAll > 0 Then
                    ' Garment type 1 gets no hem allowance lines at the opening.
                    If giGarmentType <> 1 Then 'no hemline
                        If udtStyleText.HemlineTreatment = "None" Then
                            'this section is for a back slit only
                            If udtStyleText.LStyle = "Gored" Then
                                If udtStyle.HemlineSweep = 2 Then
                                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                        dpP0.X = CbWaistPt.X
                                        ' The slit hem is drawn as an L: a horizontal line at hem
                                        ' allowance depth out to SeamAll, then a vertical line up
                                        ' to the hem.
                                        dpP0.Y = CbHem.Y - HemAllowance
                                        dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                        '
                                        dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                Else
                                    dpP0.X = CbWaistPt.X
                                    dpP0.Y = CbHem.Y - HemAllowance
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                    If giGarmentType <> 1 Then 'no hemline
                                        dpP0.X = CbHem.X - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbHem.X - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                End If
                            Else

                                Select Case udtStyle.HemShape
                                    ' These hem shapes get no slit hem allowance.
                                    Case 3, 5, 7, 9
                                    Case Else
                                        ' A cut-on train also gets no slit hem allowance.
                                        If udtStyleText.TrainStyle <> "Cut On" Then

                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbHem.Y - HemAllowance
                                            dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(dpP0, dpP1)
                                            '
                                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = dpP0.X
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(dpP0, dpP1)
                                        End If
                                End Select

                            End If
                        Else
                            '
                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                            ' With a hemline treatment, a single line joins the hem at the
                            ' seam-allowance offset to one SeamAll below it.
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - udtSetting.SeamAll
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    End If
                End If

            Case 6 'centre back open skirt flare
                ' BExtension is set to 0 at the start of this sub, so these kick pleat lines are
                ' placed from gdBodyWidth plus that value.
                DrawCB(CbWaistPt, CbHem)

                'closed back kick pleat
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbWaistPt.Y
                '
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y
                AddLineBP(dpP0, dpP1)
                '
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbWaistPt.Y
                AddLineBP(dpP0, CbWaistPt)
                '
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                ' With a hemline treatment the pleat bottom is a plain line, and no hem allowance
                ' lines are drawn below.
                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(dpP0, CbHem)
                Else
                    DrawHemline(dpP0, CbHem)
                End If

                If udtSetting.SeamAll > 0 Then
                    If udtStyle.HemlineTreatment > 0 Then
                        'do nothing
                    Else
                        ' The hem allowance spans the whole pleat width, from the centre back out
                        ' to BExtension plus SeamAll.
                        dpP0.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y
                        dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = CbWaistPt.X
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If

                End If
        End Select

        Select Case giGarmentType
            Case 3
                If giComponentFlag = 5 And udtStyle.BKickPleat Then
                    ' The kick pleat is placed from BSideHem.Y, a module field not assigned in
                    ' this sub, so it must already hold the side hem before this call.
                    DrawBackKickPleat(BSideHem.Y)
                End If
            Case Else
                If udtStyle.BKickPleat = True Then
                    DrawBackKickPleat(BSideHem.Y)
                End If
        End Select

        ' Restores the back layer and colour after the draw routines above.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

    End Sub


    ''' <summary>
    ''' Draws the centre-front edge of the front skirt piece, its extension or facing, and the
    ''' hem and seam-allowance corners. Both points are ByRef. The waist point may be raised for
    ''' the waistband and the hem point moved for a straight hem, and the caller gets them back
    ''' changed.
    ''' </summary>
    Friend Sub SkirtFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d)
        Dim dButtonWidth As Double

        ' This is the lap added beyond half the button width: 0.25 below a width of 0.75, and
        ' 0.5 from 0.75 up. Example: ButtonWidth 1.0 gives 0.5 + 0.5 = 1.0, and ButtonWidth
        ' 0.5 gives 0.25 + 0.25 = 0.5.
        If udtSetting.ButtonWidth < 0.75 Then dButtonWidth = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then dButtonWidth = 0.5

        ' The waist point is raised before any drawing, so every later waist-level line, the
        ' top of the CF line and the waist seam allowance all move up with it. LWaist 5 adds a
        ' fixed 2.5 and LWaist 11 adds WaistbandWidth. Any other value leaves the point as
        ' passed.
        If udtStyle.LWaist = 5 Then
            CfWaistPt.Y += 2.5  ' Shift up for 2.5" High Hip-Hugging Waistband
        ElseIf udtStyle.LWaist = 11 Then
            CfWaistPt.Y += udtSetting.WaistbandWidth  ' Shift up for Decorative Waistband
        End If

        ' Garment types not listed here leave FExtension, BExtension and both hemline
        ' extensions at whatever they held before this call.
        Select Case giGarmentType
            Case GarmentEnum.gtBodice
                ' This overwrites udtStyle.LClosure from UClosure on every call, so a bodice's
                ' lower closure always follows its upper one. Strap options A and B become 4,
                ' which falls in the centre-front-on-fold group of the closure Select further
                ' down.
                Select Case udtStyle.UClosure
                    Case ClosureEnum.ucStrapOptionA, ClosureEnum.ucStrapOptionB
                        udtStyle.LClosure = 4
                    Case Else
                        udtStyle.LClosure = udtStyle.UClosure
                End Select

                ' For bodice styles other than lsSkirt, FExtension and BExtension stay as
                ' GetExtensions leaves them, and the hemline extensions are not touched.
                GetExtensions(FExtension, BExtension)

                Select Case udtStyle.LStyle
                    Case StyleEnum.lsSkirt                      'Wrap
                        Select Case udtStyle.SkirtWrapShape
                            Case LineEnum.Curved
                                FExtension = FCwd * 2 + 2.0#
                            Case LineEnum.Straight, LineEnum.Rounded, LineEnum.Scalloped, LineEnum.Diagonal
                                FExtension = FCwd
                            Case LineEnum.Petal
                                FExtension = FCwd * 2
                        End Select
                        BExtension = 0.0#
                        gdFHemlineExt = 0.0#
                        gdBHemlineExt = 0.0#
                End Select

            Case GarmentEnum.gtWrapSkirt
                Select Case udtStyle.UClosure
                    Case ClosureEnum.ucStrap
                        ' The strap extension is twice the overlap plus 2. Example:
                        ' ButtonWidth 0.5 gives (0.25 + 0.25) * 2 + 2 = 3.0, and ButtonWidth
                        ' 1.0 gives 4.0. The front hemline extension gets the same value.
                        FExtension = (udtSetting.ButtonWidth / 2 + dButtonWidth) * 2 + 2
                        BExtension = 0
                        gdFHemlineExt = (udtSetting.ButtonWidth / 2 + dButtonWidth) * 2 + 2
                        gdBHemlineExt = 0
                    Case Else
                        FExtension = 0
                        BExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                End Select

            Case GarmentEnum.gtSkirt, GarmentEnum.gtCoatDress
                Select Case udtStyle.LClosure
                    Case ClosureEnum.lcStrap                    'Strap
                        FExtension = (udtSetting.ButtonWidth / 2 + dButtonWidth) * 2 + 2
                        BExtension = 0
                        gdFHemlineExt = (udtSetting.ButtonWidth / 2 + dButtonWidth) * 2 + 2
                        gdBHemlineExt = 0
                    Case ClosureEnum.lcSkirt
                        ' The match is on the displayed shape name. A name outside these cases
                        ' leaves FExtension unchanged, while the other three values are still
                        ' zeroed.
                        Select Case udtStyleText.SkirtWrapShape
                            Case "Straight"
                                FExtension = FCwd * 2 + 2.0#
                            Case "Diagonal", "Rounded", "Scalloped", "Curved"
                                FExtension = FCwd
                            Case "Petal"
                                FExtension = FCwd * 2
                        End Select
                        BExtension = 0.0#
                        gdFHemlineExt = 0.0#
                        gdBHemlineExt = 0.0#
                    Case ClosureEnum.lcXXXtra                   'Exposed Zipper
                        ' The exposed-zipper extension is one overlap, not doubled, so
                        ' ButtonWidth 1.0 gives 1.0. The closure 7 and lcXXXtra drawing below
                        ' uses this as the fold position and puts the outer edge at three
                        ' times it.
                        FExtension = udtSetting.ButtonWidth / 2 + dButtonWidth
                        BExtension = 0.0#
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + dButtonWidth
                        gdBHemlineExt = 0.0#
                    Case ClosureEnum.lcReinforcement0, ClosureEnum.lcEncasedZipper, ClosureEnum.lcFauxPlacket          'Reinforcement or no closure at all
                        FExtension = 0.0#
                        BExtension = 0.0#
                        gdFHemlineExt = 0.0#
                        gdBHemlineExt = 0.0#
                    Case Else
                        FExtension = 0.0#
                        BExtension = 0.0#
                        gdFHemlineExt = 0.0#
                        gdBHemlineExt = 0.0#
                End Select
        End Select

        '    ::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
        '    ::: Garment Front Lengthwise Seam Allowance                  :::
        '    ::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

        Select Case udtStyleText.LStyle
            ' Scarf Hem and Petticoat are matched before the hem shape, so their allowance
            ' ignores HemShape. With no flare depth the fan hem takes the seam allowance;
            ' otherwise it takes the full hem width.
            Case "Scarf Hem"
                If udtSetting.FlareDepth = 0 Then   'Fan Hem
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth  'Flare Hem
                End If

            Case "Petticoat"
                HemAllowance = udtSetting.SeamAll

            Case Else
                Select Case udtStyle.HemShape
                    Case ShapeEnum.shpCurved
                        ' Within this case HemShape is always shpCurved, so HemlineTreatment
                        ' alone decides: a treated curved hem takes SeamAll and an untreated
                        ' one takes HemWidth. Every other hem shape takes SeamAll.
                        If udtStyle.HemlineTreatment > 0 And Not udtStyle.HemShape = ShapeEnum.shpSteps Then
                            HemAllowance = udtSetting.SeamAll
                        Else
                            HemAllowance = udtSetting.HemWidth
                        End If
                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
        End Select

        ' All entities drawn from here on go to layer 108 in the front colour. HemAllowance is
        ' settled above because the seam corners below read it.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' ::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
        ' ::: Skirt Front Lengthwise Seam Allowance                    :::
        ' ::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

        Select Case udtStyle.HemShape  'Straight Hem
            ' Only a straight hem moves the hem point. It is put on X 0 and lowered by
            ' FrontHemDepth, and the caller sees the new position because CfHem is ByRef.
            Case ShapeEnum.shpStraight
                CfHem.X = 0.0#
                CfHem.Y -= udtSetting.FrontHemDepth
        End Select

        ' Wrap is matched on the style name and recomputes all four extension values,
        ' replacing whatever the garment-type Select set above.
        Select Case udtStyleText.LStyle
            Case "Wrap"
                Select Case udtStyle.SkirtWrapShape
                    'Curved
                    Case LineEnum.Curved
                        ' The extensions start at BustPoint - 1 and add the button overlap.
                        ' Example: BustPoint 4 and ButtonWidth 1.0 give an overlap of 1.0.
                        ' Curved is 3 + 1.0 * 2 + 2 = 7, the Straight group is 3 + 1.0 = 4 and
                        ' Petal is 3 + 2 = 5. The hemline extension is 4 for every shape.
                        FExtension = (udtMeas.BustPoint - 1) + (udtSetting.ButtonWidth / 2 + dButtonWidth) * 2 + 2
                    'Straight
                    Case LineEnum.Straight, LineEnum.Rounded, LineEnum.Scalloped, LineEnum.Diagonal
                        FExtension = (udtMeas.BustPoint - 1) + (udtSetting.ButtonWidth / 2 + dButtonWidth)
                    Case LineEnum.Petal
                        FExtension = (udtMeas.BustPoint - 1) + (udtSetting.ButtonWidth / 2 + dButtonWidth) * 2
                End Select

                BExtension = 0.0#
                gdFHemlineExt = (udtMeas.BustPoint - 1) + (udtSetting.ButtonWidth / 2 + dButtonWidth)
                gdBHemlineExt = 0.0#

                'Get Waistline
                dpP0.X = CfHem.X
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                ' The waistline runs from the CF hem X to the extension edge, at waist height.
                AddLineBP(dpP0, dpP1)

                'NOTE: Careful! Don't let a Petal skirt draw over the CF
                If udtStyleText.SkirtWrapShape <> "Petal" Then
                    dpP0.X = CfHem.X
                    dpP0.Y = CfWaistPt.Y
                    DrawCF(dpP0, CfHem)
                End If

                Select Case udtStyleText.SkirtWrapShape
                    Case "Straight"
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        ' Hem shapes 3 and 5 get a plain line across the bottom. All other
                        ' shapes are drawn through DrawHemline.
                        If udtStyle.HemShape = 3 Or udtStyle.HemShape = 5 Then
                            AddLineBP(CfHem, dpP1)
                        Else
                            DrawHemline(CfHem, dpP1)
                        End If
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)

                    Case "Diagonal"
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = 0
                        dpP1.Y = CfHem.Y
                        AddLineBP(dpP0, dpP1)

                    Case "Rounded"
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        ' The extension edge runs straight down to 3 above the hem, and the
                        ' corner is rounded over that last 3 down to the CF at X 0.
                        dpP1.Y = CfHem.Y + 3
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y + 3
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y + 2.75
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        AddArcBP(dpP0, dpP1, dpP2)

                    Case "Curved"
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        AddArcBP(dpP0, dpP1, dpP2)

                    Case "Petal"
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        ' The petal arc ends at FSideHem, so that point has to be set before
                        ' this routine runs.
                        AddArcBP(dpP0, dpP1, FSideHem)

                    Case "Scalloped"
                        ' The edge from waist to hem is split into ten scallops, each bulging
                        ' 0.5 past FExtension. Example: a leg length of 25 gives ten steps of
                        ' 2.5, with the bulge point 1.25 below each start. The last step lands
                        ' on CfHem.Y only when the waist and hem points share an X, because
                        ' LINELENGTH measures the straight distance between them.
                        LegLength = LINELENGTH(CfWaistPt, CfHem)
                        Dim ScallopRadius As Double = LegLength / 10
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        For Index As Integer = 1 To 10
                            dpP1.X = FExtension + 0.5
                            dpP1.Y = dpP0.Y - ScallopRadius / 2
                            dpP2.X = FExtension
                            dpP2.Y = dpP0.Y - ScallopRadius
                            AddArcBP(dpP0, dpP1, dpP2)
                            dpP0.Y -= ScallopRadius
                        Next Index
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        AddLineBP(CfHem, dpP0)
                End Select

                ' The hem seam corner is drawn only for a straight, untreated hem with a
                ' positive seam allowance on a straight wrap shape. Example: FExtension 4,
                ' SeamAll 0.625 and HemAllowance 2 put the corner at X 4.625, 2 below the hem.
                If udtStyleText.HemShape = "Straight" Then
                    If udtStyle.HemlineTreatment = 0 Then
                        If udtSetting.SeamAll > 0 Then
                            If udtStyleText.SkirtWrapShape = "Straight" Then
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)

                                dpP0.X = CfHem.X
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                    End If
                End If

            Case Else
                Select Case udtStyle.LClosure
                    ' These closures put the centre front on the fold. Bodice strap options A
                    ' and B arrive here as 4.
                    Case 0, 4, 5, 6, 15, 16
                        ' The pleat extends the piece PleatWidth beyond the CF, and its hem
                        ' drops CfExtension below the hem at the pleat edge.
                        If udtStyle.CFBoxPleat Then  'Add Inverted Pleat
                            dpP1.X = udtSetting.PleatWidth
                            dpP1.Y = CfWaistPt.Y
                            AddLineBP(CfWaistPt, dpP1)
                            dpP0.X = udtSetting.PleatWidth
                            dpP0.Y = CfWaistPt.Y
                            dpP1.X = udtSetting.PleatWidth
                            dpP1.Y = CfHem.Y
                            AddLineBP(dpP0, dpP1)
                            dpP1.X = udtSetting.PleatWidth
                            dpP1.Y = CfHem.Y - udtSetting.CfExtension
                            ' Treated hems other than godets get a plain line, so DrawHemline
                            ' is not applied under the treatment.
                            If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                AddLineBP(CfHem, dpP1)
                            Else
                                DrawHemline(CfHem, dpP1)
                            End If
                        End If
                        If udtStyleText.LStyle = "Gored" Then
                            dpP0.X = 0
                            dpP0.Y = CfWaistPt.Y
                            DrawCF(dpP0, CfHem)

                            ' Keep this directly after DrawCF, so the handle read back is the
                            ' CF line that gets the mirror XData. SetMirrorLineXData runs only
                            ' when Last reports success.
                            bReturnVal = gActiveCAD.Last(glEHandle0)
                            If bReturnVal Then SetMirrorLineXData(glEHandle0)   'Center Front line(need when mirror line)
                            dpP0.X = 0
                            dpP0.Y = 2
                            ' The place-on-fold text sits at a fixed Y of 2, not relative to
                            ' the waist point.
                            DrawPlaceOnFoldText(dpP0, gdRAngle)
                        Else
                            dpP0.X = 0.0#
                            dpP0.Y = CfWaistPt.Y
                            DrawCF(dpP0, CfHem)

                            bReturnVal = gActiveCAD.Last(glEHandle0)
                            If bReturnVal Then SetMirrorLineXData(glEHandle0)   'Center Front line(need when mirror line)
                            dpP0.X = 0
                            dpP0.Y = 2
                            DrawPlaceOnFoldText(dpP0, gdRAngle)
                        End If
                        ' The CF gets a SeamAll extension above the waist. With any hemline
                        ' treatment it is always added. Untreated gored skirts get it only
                        ' with 1 or 2 gores, and untreated pieces never get it with a box
                        ' pleat.
                        If udtSetting.SeamAll > 0 Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                If udtStyleText.LStyle = "Gored" Then
                                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                        If udtStyle.CFBoxPleat Then 'NO SEAM ALLOWANCE ADDED!
                                        Else
                                            dpP1.X = 0.0#
                                            dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                            DrawCF(CfWaistPt, dpP1)
                                        End If
                                    End If
                                Else
                                    If udtStyle.CFBoxPleat Then 'NO SEAM ALLOWANCE ADDED!
                                    Else
                                        dpP1.X = CfWaistPt.X
                                        dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                        DrawCF(CfWaistPt, dpP1)
                                    End If
                                End If
                            Else
                                dpP1.X = CfWaistPt.X
                                dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                DrawCF(CfWaistPt, dpP1)
                            End If
                            ' With a box pleat, the hem seam corner sits SeamAll past the
                            ' pleat edge, and it is drawn only when there is no hemline
                            ' treatment.
                            If udtStyle.CFBoxPleat Then
                                If udtStyleText.HemlineTreatment = "None" Then
                                    dpP0.X = udtSetting.PleatWidth + udtSetting.SeamAll
                                    dpP0.Y = CfHem.Y
                                    dpP1.X = udtSetting.PleatWidth + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                    dpP0.X = CfHem.X
                                    dpP0.Y = CfHem.Y - HemAllowance
                                    dpP1.X = udtSetting.PleatWidth + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                End If
                            Else
                                ' Below the hem, a treated hem extends the CF by SeamAll.
                                ' Untreated gored pieces extend it by HemAllowance, as do
                                ' untreated pieces of any hem shape except 3, 5, 7 and 9,
                                ' which use SeamAll. Untreated pants get no extension here.
                                If udtStyle.HemlineTreatment > 0 Then
                                    dpP1.X = CfHem.X
                                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                    DrawCF(CfHem, dpP1)
                                Else
                                    If giGarmentType <> gtPants Then
                                        If udtStyleText.LStyle = "Gored" Then
                                            dpP1.X = CfHem.X
                                            dpP1.Y = CfHem.Y - HemAllowance

                                            DrawCF(CfHem, dpP1)
                                        Else
                                            Select Case udtStyle.HemShape
                                                Case 3, 5, 7, 9
                                                    dpP1.X = CfHem.X
                                                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                                    DrawCF(CfHem, dpP1)
                                                Case Else
                                                    dpP1.X = CfHem.X
                                                    dpP1.Y = CfHem.Y - HemAllowance
                                                    DrawCF(CfHem, dpP1)
                                            End Select
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    ' A petal wrap stops the CF line half the knee depth below the waist
                    ' instead of running it to the hem. Example: KneeDepth 22 ends it 11 below
                    ' the waist.
                    Case ClosureEnum.lcSkirt
                        dpP0.X = 0.0#
                        dpP0.Y = CfWaistPt.Y
                        If udtStyleText.SkirtWrapShape = "Petal" Then
                            dpP1.X = CfHem.X
                            dpP1.Y = CfWaistPt.Y - (udtSetting.KneeDepth / 2)
                            DrawCF(dpP0, dpP1)
                        Else
                            DrawCF(dpP0, CfHem)
                        End If

                        dpP0.X = 0.0#
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y

                        ' LWaist 3 draws the front waistline with the CF line routine. Every
                        ' other waist style uses a plain line.
                        Select Case udtStyle.LWaist
                            Case 3  '        Draw Front Waistline
                                DrawCF(dpP0, dpP1)
                            Case Else
                                AddLineBP(dpP0, dpP1)
                        End Select

                        '    :::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
                        '    ::: Side Seam Hemline Corner Shape "Diagonal or Rounded"     :::
                        '    :::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

                        Select Case udtStyleText.SkirtWrapShape
                            Case "Straight"
                                dpP1.X = FExtension
                                dpP1.Y = CfHem.Y
                                Select Case udtStyle.HemShape
                                    Case 3, 5
                                        AddLineBP(CfHem, dpP1)
                                    Case Else
                                        DrawHemline(CfHem, dpP1)
                                End Select
                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension
                                dpP1.Y = CfWaistPt.Y
                                AddLineBP(dpP0, dpP1)

                            Case "Curved"
                                ' Draw the Curved Hemline
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                dpP1.X = FExtension
                                dpP1.Y = CfWaistPt.Y - 0.25
                                dpP2.X = 0.0#
                                dpP2.Y = CfHem.Y
                                AddArcBP(dpP0, dpP1, dpP2)

                            Case "Petal"
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                dpP1.X = FExtension
                                dpP1.Y = CfWaistPt.Y - 0.25
                                AddArcBP(dpP0, dpP1, FSideHem)

                            Case "Scalloped"
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                ' Here the step is a tenth of the waist point's Y, so the ten
                                ' scallops run from the waist down to Y 0. Example: a waist Y
                                ' of 30 gives ten steps of 3.
                                Dim ScallopRadius As Double = CfWaistPt.Y / 10
                                For Index As Integer = 1 To 10
                                    dpP1.X = FExtension + 0.5
                                    dpP1.Y = dpP0.Y - ScallopRadius / 2
                                    dpP2.X = FExtension
                                    dpP2.Y = dpP0.Y - ScallopRadius
                                    AddArcBP(dpP0, dpP1, dpP2)
                                    dpP0.Y -= ScallopRadius
                                Next Index
                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y
                                AddLineBP(CfHem, dpP0)

                            Case "Diagonal"
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                dpP1.X = 0
                                dpP1.Y = CfHem.Y
                                AddLineBP(dpP0, dpP1)

                            Case "Rounded"
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                dpP1.X = FExtension
                                dpP1.Y = CfHem.Y + 3
                                AddLineBP(dpP0, dpP1)

                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y + 3
                                dpP1.X = FExtension
                                dpP1.Y = CfHem.Y + 2.75
                                ' Unlike the wrap style above, this rounded corner ends at
                                ' half the extension, and a straight hem line closes the gap
                                ' back to the CF. Example: FExtension 4 ends the arc at X 2.
                                dpP2.X = FExtension / 2
                                dpP2.Y = CfHem.Y
                                AddArcBP(dpP0, dpP1, dpP2)
                                AddLineBP(CfHem, dpP2)
                        End Select

                        ' Coat dresses with a straight wrap get an extra marked line at twice
                        ' FCwd, running from hem to waist. Example: FCwd 1.5 puts it at X 3.
                        If giGarmentType = GarmentEnum.gtCoatDress Then
                            If udtStyleText.SkirtWrapShape = "Straight" Then
                                dpP0.X = FCwd * 2
                                dpP0.Y = CfHem.Y
                                dpP1.X = FCwd * 2
                                dpP1.Y = CfWaistPt.Y
                                DrawCF(dpP0, dpP1)
                            End If
                        End If

                        '    :::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
                        '    ::: Draw the Seam Allowance Outsides of Side Seams           :::
                        '    :::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

                        If udtSetting.SeamAll > 0 Then
                            If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.X
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = -udtSetting.SeamAll
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = CfHem.X
                                dpP0.Y = -udtSetting.SeamAll
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = -udtSetting.SeamAll
                                AddLineBP(dpP0, dpP1)
                            Else
                                If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyleText.SkirtWrapShape = "Straight" Then
                                    ' TrainStyle 1 skips the hem seam corner.
                                    If udtStyle.TrainStyle <> 1 Then
                                        dpP0.X = FExtension + udtSetting.SeamAll
                                        dpP0.Y = CfHem.X
                                        dpP1.X = FExtension + udtSetting.SeamAll
                                        dpP1.Y = CfHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                        dpP0.X = CfHem.X
                                        dpP0.Y = CfHem.Y - HemAllowance
                                        dpP1.X = FExtension + udtSetting.SeamAll
                                        dpP1.Y = CfHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                End If
                            End If
                        End If

                    ' This is a self-faced front. The CF is at X 0, the fold marking at
                    ' FExtension and the outer edge at three times FExtension, so the facing
                    ' is twice the extension wide. Example: FExtension 1.0 puts the fold at
                    ' 1.0 and the edge at 3.0. Both labels sit 2 below the waist.
                    Case 7, ClosureEnum.lcXXXtra
                        dpP0.X = 0
                        dpP0.Y = CfWaistPt.Y - 2
                        DrawCFText(dpP0)
                        DrawCF(CfWaistPt, CfHem)
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        DrawMarkings(dpP0, dpP1)
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y - 2
                        DrawFoldlineText(dpP0)
                        dpP0.X = FExtension * 3
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension * 3
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)
                        dpP1.X = FExtension * 3
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(CfWaistPt, dpP1)
                        dpP0.X = FExtension * 3
                        dpP0.Y = CfHem.Y
                        AddLineBP(dpP0, CfHem)

                    Case ClosureEnum.lcStrap, 13, 14, 17
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        ' A cut-on train always gets a plain line across the bottom, whatever
                        ' the hem shape.
                        If udtStyleText.TrainStyle = "Cut On" Then
                            AddLineBP(CfHem, dpP1)
                        Else
                            If udtStyle.HemShape = 3 Or udtStyle.HemShape = 5 Or udtStyle.HemShape = 9 Then
                                AddLineBP(CfHem, dpP1)
                            Else
                                DrawHemline(CfHem, dpP1)
                            End If
                        End If
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = 0.0#
                        dpP0.Y = CfWaistPt.Y
                        DrawCF(dpP0, CfHem)

                        dpP0.X = 0.0#
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y

                        Select Case udtStyle.LWaist
                            Case 3  '        Draw Front Waistline
                                DrawCF(dpP0, dpP1)
                            Case Else
                                AddLineBP(dpP0, dpP1)
                        End Select

                        ' Coat-dress straps also get a marked line one overlap from the CF.
                        ' Example: ButtonWidth 1.0 puts it at X 1.0, inside a 4.0 extension.
                        If giGarmentType = GarmentEnum.gtCoatDress Then
                            If udtStyle.LClosure = ClosureEnum.lcStrap Then
                                dpP0.X = udtSetting.ButtonWidth / 2 + dButtonWidth
                                dpP0.Y = CfHem.Y
                                dpP1.X = udtSetting.ButtonWidth / 2 + dButtonWidth
                                dpP1.Y = CfWaistPt.Y
                                DrawCF(dpP0, dpP1)
                            End If
                        End If

                        ' Hem shape 6 gets no seam corner at all.
                        If udtSetting.SeamAll > 0 And udtStyle.HemShape <> 6 Then
                            If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 6 Then
                                If udtStyle.TrainStyle <> 1 Then
                                    dpP0.X = FExtension + udtSetting.SeamAll
                                    dpP0.Y = CfHem.X
                                    dpP1.X = FExtension + udtSetting.SeamAll
                                    dpP1.Y = -udtSetting.SeamAll
                                    DrawHemlineSeam(dpP0, dpP1)
                                    dpP0.X = CfHem.X
                                    dpP0.Y = -udtSetting.SeamAll
                                    dpP1.X = FExtension + udtSetting.SeamAll
                                    dpP1.Y = -udtSetting.SeamAll
                                    AddLineBP(dpP0, dpP1)
                                End If
                            Else
                                If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyle.HemShape <> 9 Then
                                    If udtStyle.TrainStyle <> 1 Then
                                        dpP0.X = FExtension + udtSetting.SeamAll
                                        dpP0.Y = CfHem.X
                                        dpP1.X = FExtension + udtSetting.SeamAll
                                        dpP1.Y = CfHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                        dpP0.X = CfHem.X
                                        dpP0.Y = CfHem.Y - HemAllowance
                                        dpP1.X = FExtension + udtSetting.SeamAll
                                        dpP1.Y = CfHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                End If
                            End If
                        End If

                    ' These closures draw the CF as a plain line, with no place-on-fold text
                    ' and no mirror data.
                    Case ClosureEnum.lcReinforcement0, ClosureEnum.lcEncasedZipper, ClosureEnum.lcFauxPlacket
                        Select Case giGarmentType
                            Case GarmentEnum.gtBodice, GarmentEnum.gtCoatDress
                                Select Case udtStyleText.LStyle
                                    Case "Gored"
                                        ' Gored pieces with HemlineSweep 2 get a CF only when
                                        ' there are 1 or 2 gores. Any other gore count leaves
                                        ' it undrawn.
                                        If udtStyle.HemlineSweep = 2 Then
                                            If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                                ' Closure 9 splits the CF 7 below the waist. The
                                                ' upper 7 is drawn as a CF line and the fly front is
                                                ' added from the waist, while the part below is a
                                                ' plain line.
                                                If udtStyle.LClosure = 9 Then
                                                    dpP1.X = 0
                                                    dpP1.Y = CfWaistPt.Y - 7
                                                    AddLineBP(dpP1, CfHem)
                                                    DrawCF(CfWaistPt, dpP1)
                                                    SkirtCutOnFlyFront(CfWaistPt)
                                                Else
                                                    dpP0.X = 0
                                                    dpP0.Y = CfWaistPt.Y
                                                    AddLineBP(dpP0, CfHem)
                                                End If
                                            End If
                                        Else
                                            If udtStyle.LClosure = 9 Then
                                                dpP1.X = 0
                                                dpP1.Y = CfWaistPt.Y - 7
                                                AddLineBP(dpP1, CfHem)
                                                DrawCF(CfWaistPt, dpP1)
                                                SkirtCutOnFlyFront(CfWaistPt)
                                            Else
                                                dpP0.X = 0
                                                dpP0.Y = CfWaistPt.Y
                                                AddLineBP(dpP0, CfHem)
                                            End If
                                        End If
                                    Case Else
                                        If udtStyle.LClosure = 9 Then
                                            dpP1.X = 0
                                            dpP1.Y = CfWaistPt.Y - 7
                                            AddLineBP(dpP1, CfHem)
                                            DrawCF(CfWaistPt, dpP1)
                                            SkirtCutOnFlyFront(CfWaistPt)
                                        Else
                                            dpP0.X = 0
                                            dpP0.Y = CfWaistPt.Y
                                            AddLineBP(dpP0, CfHem)
                                        End If
                                End Select
                            ' Other garment types draw the CF as one plain line with no fly
                            ' front, even for closure 9.
                            Case Else
                                dpP0.X = 0
                                dpP0.Y = CfWaistPt.Y
                                AddLineBP(dpP0, CfHem)
                        End Select

                        ' The hem corner here sits SeamAll beyond the CF. An untreated hem
                        ' drops it by HemAllowance and any treatment drops it by SeamAll.
                        ' Example: SeamAll 0.625 and HemAllowance 2 put the corner at X 0.625,
                        ' 2 below the hem.
                        If udtSetting.SeamAll > 0 Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                Select Case giGarmentType
                                    Case GarmentEnum.gtBodice, GarmentEnum.gtCoatDress
                                        Select Case udtStyleText.LStyle
                                            Case "Gored"
                                                ' With HemlineSweep 2 and 1 or 2 gores, the corner
                                                ' is drawn without the hem-shape and train checks
                                                ' used in the other branches.
                                                If udtStyle.HemlineSweep = 2 Then
                                                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                                        dpP0.X = CfHem.X + udtSetting.SeamAll
                                                        dpP0.Y = CfHem.Y
                                                        dpP1.X = CfHem.X + udtSetting.SeamAll
                                                        dpP1.Y = CfHem.Y - HemAllowance
                                                        DrawHemlineSeam(dpP0, dpP1)
                                                        dpP0.X = CfHem.X
                                                        dpP0.Y = CfHem.Y - HemAllowance
                                                        dpP1.X = CfHem.X + udtSetting.SeamAll
                                                        dpP1.Y = CfHem.Y - HemAllowance
                                                        DrawHemlineSeam(dpP0, dpP1)
                                                    End If
                                                Else
                                                    If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyle.HemShape <> 9 Then
                                                        If udtStyle.TrainStyle <> 1 Then
                                                            dpP0.X = CfHem.X + udtSetting.SeamAll
                                                            dpP0.Y = CfHem.Y
                                                            dpP1.X = CfHem.X + udtSetting.SeamAll
                                                            dpP1.Y = CfHem.Y - HemAllowance
                                                            DrawHemlineSeam(dpP0, dpP1)
                                                            dpP0.X = CfHem.X
                                                            dpP0.Y = CfHem.Y - HemAllowance
                                                            dpP1.X = CfHem.X + udtSetting.SeamAll
                                                            dpP1.Y = CfHem.Y - HemAllowance
                                                            DrawHemlineSeam(dpP0, dpP1)
                                                        End If
                                                    End If
                                                End If
                                            Case Else
                                                If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyle.HemShape <> 9 Then
                                                    If udtStyle.TrainStyle <> 1 Then
                                                        dpP0.X = CfHem.X + udtSetting.SeamAll
                                                        dpP0.Y = CfHem.Y
                                                        dpP1.X = CfHem.X + udtSetting.SeamAll
                                                        dpP1.Y = CfHem.Y - HemAllowance
                                                        DrawHemlineSeam(dpP0, dpP1)
                                                        dpP0.X = CfHem.X
                                                        dpP0.Y = CfHem.Y - HemAllowance
                                                        dpP1.X = CfHem.X + udtSetting.SeamAll
                                                        dpP1.Y = CfHem.Y - HemAllowance
                                                        DrawHemlineSeam(dpP0, dpP1)
                                                    End If
                                                End If
                                        End Select
                                    Case Else
                                        If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyle.HemShape <> 9 Then
                                            If udtStyle.TrainStyle <> 1 Then
                                                dpP0.X = CfHem.X + udtSetting.SeamAll
                                                dpP0.Y = CfHem.Y
                                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                                dpP1.Y = CfHem.Y - HemAllowance
                                                DrawHemlineSeam(dpP0, dpP1)
                                                dpP0.X = CfHem.X
                                                dpP0.Y = CfHem.Y - HemAllowance
                                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                                dpP1.Y = CfHem.Y - HemAllowance
                                                DrawHemlineSeam(dpP0, dpP1)
                                            End If
                                        End If
                                End Select
                            Else
                                dpP0.X = CfHem.X + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = CfHem.X
                                dpP0.Y = CfHem.Y - udtSetting.SeamAll
                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                End Select
        End Select

        '        if the wrap skirt has a peplum, don't draw the fold line 
        '        the sidehem is on the fold line.
        '        if straight, don't draw top horizontal because coat is on fold.

        Select Case giGarmentType
            Case GarmentEnum.gtBodice
                ' Facings are drawn only for non-straight wraps. Bodices are selected on the
                ' Wrap style and coat dresses on the lcSkirt closure.
                If udtStyleText.LStyle = "Wrap" And udtStyleText.SkirtWrapShape <> "Straight" Then SkirtFrontFacing(CfWaistPt, CfHem, FSideHem, FExtension)
            Case GarmentEnum.gtCoatDress 'Coat dress closure
                If udtStyle.LClosure = ClosureEnum.lcSkirt And udtStyleText.SkirtWrapShape <> "Straight" Then SkirtFrontFacing(CfWaistPt, CfHem, FSideHem, FExtension)
        End Select

        ' Layer and colour are set again after the facing call, so the routine ends on layer
        ' 108 in the front colour.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
    End Sub


    '**********************************************************************************
    'Elastic Straight
    '**********************************************************************************
    Friend Sub StraightElasticSkirtBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case giGarmentType
            Case 3 'Dress : Must use Dress Man Calcs
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case 8 'Skirt
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)
        Casing = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll + 0.125

        dpP0.X = BSideHip.X
        dpP0.Y = CbWaistPt.Y
        dpP1.X = BSideHip.X
        dpP1.Y = CbWaistPt.Y + Casing

        AddLineBP(dpP0, dpP1)

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + Casing
        dpP1.X = BSideHip.X
        dpP1.Y = CbWaistPt.Y + Casing

        AddLineBP(dpP0, dpP1)

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + Casing

        ' A cut-on train or closure 4 gives a plain edge, and otherwise the center back is marked.
        If udtStyleText.TrainStyle = "Cut On" Then
            AddLineBP(dpP0, CbWaistPt)
        Else
            Select Case udtStyle.LClosure
                Case 4
                    AddLineBP(dpP0, CbWaistPt)
                Case Else
                    DrawCB(dpP0, CbWaistPt)
            End Select
        End If


        dpP1.X = BSideHip.X
        dpP1.Y = CbWaistPt.Y
        DrawMarkings(CbWaistPt, dpP1)

        dpP0.X = BSideHip.X
        dpP0.Y = CbWaistPt.Y

        AddLineBP(dpP0, BSideHip)

        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            If udtStyleText.LStyle = "Side Placket" Then
                DrawMarkings(BSideHip, BSideHem)
            Else
                AddLineBP(BSideHip, BSideHem)
            End If
        End If

        FilledRectangleMarking(BSideHip)
        SkirtBackHemShapes(CbHem, BSideHem)

        BSideWaist.X = BSideHip.X

        If udtStyle.LClosure = 15 Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        If udtStyleText.LStyle = "Side Placket" Then
            BackSideseamPlacket(BSideWaist, BSideHem)
        End If
        If udtMeas.SeatedFigure Then
            DrawBackHipDart(BSideWaist, BSideHip)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        ' The back kick pleat is drawn only with no closure, after the seams are added.
        Select Case udtStyle.LClosure
            Case 4 'No Closure
                If udtStyle.BKickPleat Then DrawBackKickPleat(0)
        End Select


        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub


	'*********************************************************
    'Elastic Skirt
    'The following subroutines draw the outline shape of the 
    'skirt pieces.  Styles include: Elastic, Kick Pleat
	'********************************************************
    Friend Sub StraightElasticSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Select Case giGarmentType
                Case 3 'Dress : Must use Dress Man Calcs
                    GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
                Case 8 'Skirt
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            End Select
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' Example: WaistbandWidth 1 and SeamAll 0.625 give 1*2 + 0.625 + 0.125 = 2.75 above
            ' the waist line.
            Casing = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll + 0.125

            dpP0.X = FExtension
            dpP0.Y = CfWaistPt.Y + Casing
            dpP1.X = FSideHip.X
            dpP1.Y = CfWaistPt.Y + Casing

            AddLineBP(dpP0, dpP1)

            dpP0.X = FExtension
            dpP0.Y = CfWaistPt.Y
            dpP1.X = FExtension
            dpP1.Y = CfWaistPt.Y + Casing

            ' Closures 0, 4 and 5 mark this edge as center front, plus a SeamAll extension above
            ' the casing. Other closures leave a plain line.
            Select Case udtStyle.LClosure
                Case 0, 4, 5
                    DrawCF(dpP0, dpP1)

                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y + Casing
                    dpP1.X = FExtension
                    dpP1.Y = CfWaistPt.Y + Casing + udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
                Case Else
                    AddLineBP(dpP0, dpP1)
            End Select

            dpP0.X = FSideHip.X
            dpP0.Y = CfWaistPt.Y
            dpP1.X = FSideHip.X
            dpP1.Y = CfWaistPt.Y + Casing

            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = FSideHip.X
            dpP1.Y = CfWaistPt.Y
            DrawMarkings(dpP0, dpP1)

            dpP0.X = FSideHip.X
            dpP0.Y = CfWaistPt.Y

            AddLineBP(dpP0, FSideHip)

            FilledRectangleMarking(FSideHip)

            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                If udtStyleText.LStyle = "Side Placket" Then
                    DrawMarkings(FSideHip, FSideHem)
                Else
                    AddLineBP(FSideHip, FSideHem)
                End If
            End If

            SkirtFrontHemShapes(CfHem, FSideHem)

            ' The side waist is set over the hip before the closure, placket and hip dart helpers,
            ' which all take FSideWaist.
            FSideWaist.X = FSideHip.X

            If udtMeas.SeatedFigure Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            If udtStyle.LClosure = 15 Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            If udtStyleText.LStyle = "Side Placket" Then
                FrontSideseamPlacket(FSideWaist, FSideHem)
            End If
            If udtMeas.SeatedFigure Then
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            If udtStyle.FKickPleat Then DrawFrontKickPleat(0)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            ' GeneralError receives this sub's name. Lines drawn before the failing step remain,
            ' and the back subs have no handler, so their exceptions reach the caller.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub


    ''' <summary>
    ''' These parameters hide the module fields of the same names. BSideHip further down is still
    ''' the module field, already shifted in SidePanelSkirtBack.
    ''' </summary>
    Friend Sub SkirtSidePanel(ByVal FSideHip As modStructures.Point2d, ByVal FSideHem As modStructures.Point2d)

        'draw front side panel extension
        Call gActiveCAD.SetLayer(-1, 113)
        Call gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = FSideHip.X
        ' The top edge sits at a Y equal to the front side seam length stored by
        ' SidePanelSkirtFront. If that sub has not run, the field is still 0. With a box-pleated
        ' side seam, the value covers only waist to hip.
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = dFSideseamLength
        Select Case udtStyle.LWaist
            Case 3, 10
                Select Case giGarmentType
                    Case 3
                        If (udtStyle.ULength = 3) Then
                            Call EmpireSidePanel(dpP0, dpP0, dpP1)
                        Else
                            Call DrawSkirtBackCasing(dpP0, dpP1, BSideHip)
                        End If
                    Case Else
                        Call DrawSkirtBackCasing(dpP0, dpP1, BSideHip)
                End Select
            Case Else
                Call AddLineBP(dpP1, dpP0)
        End Select


        Call gActiveCAD.SetLayer(-1, 113)
        Call gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = FSideHip.X
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHem.Y
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = FSideHem.Y
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHem.Y
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = FSideHem.Y
        ' Hem shape 1 draws a shaped hem; every other value gives a straight edge.
        If udtStyle.HemShape <> 1 Then
            Call AddLineBP(dpP0, dpP1)
        Else
            Call DrawHemline(dpP0, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(113, colLSBack, True)
            ' Hem allowance lines are drawn only for a straight hem. They run SeamAll beyond each
            ' panel side and rise HemWidth from the hem line, then a cross line closes them at
            ' that height.
            If (udtStyleText.HemShape = "Straight") Then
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

        'add text
        dpP0.X = FSideHip.X - (udtSetting.PantPanelWidth - 1)
        dpP0.Y = FSideWaist.Y - 5
        gsPieceName = "Side Panel"
        Call modText.DrawText(dpP0, 113)

        ' The side panel is offset by one panel width in X for the cutting layout.
        dpP0.X = -(udtSetting.PantPanelWidth)
        dpP0.Y = 0
        Call modMarkings.SeparatePieces(113, dpP0)

    End Sub


    ''' <summary>
    ''' Draws the back center seam of a dress skirt on layer 112 in colLBack. The parameters shadow
    ''' the module-level CbWaistPt and CbHem, so this routine reads the caller's points and never
    ''' touches those fields. HemAllowance is picked first because every hem corner below depends on
    ''' it.
    ''' </summary>
    Friend Sub SkirtBackSeamsDresses(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)
        Dim dExtra As Double

        GetExtensions(FExtension, BExtension)

        ' dExtra raises the top of the CB box pleat above the waist to cover a waistband. With a
        ' band width of 1.25, LWaist 3 gives 2.5 and LWaist 10 gives 1.75. Only the box pleat
        ' branch reads it.
        Select Case udtStyle.LWaist
            Case 3
                dExtra = udtSetting.WaistbandWidth * 2.0#
            Case 10
                dExtra = udtSetting.WaistbandWidth + 0.5
            Case Else
                dExtra = 0.0#
        End Select

        ' The cut-on train rule wins over LStyle, and LStyle wins over HemShape. HemWidth is used
        ' only for a scarf hem with a nonzero flare depth, or for HemShape 1 with no hemline
        ' treatment (or with godets). Every other case takes SeamAll.
        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Scarf Hem"
                        If udtSetting.FlareDepth = 0.0# Then
                            HemAllowance = udtSetting.SeamAll
                        Else
                            HemAllowance = udtSetting.HemWidth
                        End If
                    Case "Petticoat"
                        HemAllowance = udtSetting.SeamAll
                    Case Else
                        Select Case udtStyle.HemShape
                            Case 1
                                If udtStyle.HemlineTreatment > 0 And udtStyleText.HemShape <> "Godets" Then
                                    HemAllowance = udtSetting.SeamAll
                                Else
                                    HemAllowance = udtSetting.HemWidth
                                End If
                            Case Else
                                HemAllowance = udtSetting.SeamAll
                        End Select
                End Select
        End Select

        'back center seam
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' A cut-on train always takes the fold-style CB, whatever the back closure is.
        If udtStyleText.TrainStyle = "Cut On" Then
            DrawCB(CbWaistPt, CbHem)
        Else
            ' BClosure 1 and 2 give a plain seam. 3 and 4 add an extension rectangle. All others
            ' give a fold, with an optional box pleat.
            Select Case udtStyle.BClosure
                Case 1, 2
                    AddLineBP(CbWaistPt, CbHem)
                    If udtSetting.SeamAll > 0.0# Then
                        If Not giGarmentType = 1 Then
                            If udtStyleText.HemlineTreatment = "None" And udtSetting.CbExtension = 0.0# Then
                                ' These two lines draw the corner of the hem allowance outside the
                                ' CB. With CB at X -10, SeamAll 0.5 and HemAllowance 2, the
                                ' vertical runs at X -10.5 from the hem down 2, then turns back to
                                ' the CB.
                                dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                dpP0.Y = CbHem.Y
                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                dpP1.Y = CbHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)

                                dpP0.X = CbHem.X
                                dpP0.Y = CbHem.Y - HemAllowance
                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                dpP1.Y = CbHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                    End If
                Case 3, 4
                    DrawCB(CbWaistPt, CbHem)

                    ' The back piece lies on negative X, so the extension edge sits further left.
                    ' A body width of 12 with a 1.5 extension puts it at X = -13.5.
                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbWaistPt.Y
                    dpP1.X = -(gdBodyWidth + BExtension)
                    dpP1.Y = CbHem.Y
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbWaistPt.Y
                    AddLineBP(dpP0, CbWaistPt)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = CbHem.Y
                    ' With a hemline treatment, the hem across the extension is a plain line and
                    ' no hem-allowance corner is drawn below it.
                    If udtStyle.HemlineTreatment > 0 Then
                        AddLineBP(dpP0, CbHem)
                    Else
                        DrawHemline(dpP0, CbHem)
                    End If

                    If udtSetting.SeamAll > 0.0# Then
                        If udtStyle.HemlineTreatment > 0 Then
                        Else
                            ' Here the corner sits outside the extension edge, at BExtension plus
                            ' SeamAll beyond the CB.
                            dpP0.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = CbWaistPt.X
                            dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    End If
                Case Else
                    ' The pleat underlay is PleatWidth wide beyond gdBodyWidth. Its top is raised
                    ' by dExtra.
                    If udtStyle.CbBoxPleat Then
                        dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
                        dpP0.Y = CbWaistPt.Y + dExtra
                        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                        dpP1.Y = CbHem.Y
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -gdBodyWidth
                        dpP0.Y = CbWaistPt.Y + dExtra
                        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                        dpP1.Y = CbWaistPt.Y + dExtra
                        AddLineBP(dpP0, dpP1)

                        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
                        ' The pleat's hem edge ends at Y = -CbExtension, not at CbHem.Y.
                        dpP1.Y = -udtSetting.CbExtension
                        If udtStyle.HemlineTreatment > 0 Then
                            AddLineBP(CbHem, dpP1)
                        Else
                            ' HemShape 5 gets a plain line here instead of a hemline.
                            If udtStyle.HemShape = 5 Then
                                AddLineBP(CbHem, dpP1)
                            Else
                                DrawHemline(CbHem, dpP1)
                            End If
                        End If
                    End If

                    ' When CbDrop and SsDrop differ, the CB is an ordinary cut line. Only when
                    ' they are equal is it drawn as a fold, and it gets mirror-line data only if
                    ' there is no box pleat.
                    If Not udtSetting.CbDrop = udtSetting.SsDrop Then
                        AddLineBP(CbWaistPt, CbHem)
                    Else
                        DrawCB(CbWaistPt, CbHem)
                        If Not udtStyle.CbBoxPleat Then
                            ' Last fetches the handle of the entity just drawn into glEHandle0.
                            ' The mirror data is attached only when that lookup succeeds.
                            bReturnVal = gActiveCAD.Last(glEHandle0)
                            If bReturnVal Then SetMirrorLineXData(glEHandle0)
                        End If
                    End If

                    If udtSetting.SeamAll > 0.0# Then
                        If Not udtStyle.CbBoxPleat Then
                            If udtSetting.CbDrop = udtSetting.SsDrop Then
                                ' This short CB mark runs SeamAll above the waist so the fold
                                ' shows through the waist allowance.
                                dpP1.X = CbHem.X
                                dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                DrawHemlineSeam(CbWaistPt, dpP1)
                            End If
                        End If

                        If udtStyle.CbBoxPleat Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                If Not udtStyle.HemShape = 5 Then
                                    ' The pleat's hem allowance reaches SeamAll past the pleat
                                    ' edge, down to -(CbExtension + HemAllowance). With no
                                    ' extension and a 2 allowance, that is Y -2.
                                    dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                    dpP0.Y = CbHem.Y
                                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                    dpP1.Y = -(udtSetting.CbExtension + HemAllowance)
                                    DrawHemline(dpP0, dpP1)

                                    dpP0.X = CbHem.X
                                    dpP0.Y = -(udtSetting.CbExtension + HemAllowance)
                                    dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth + udtSetting.SeamAll)
                                    dpP1.Y = -(udtSetting.CbExtension + HemAllowance)
                                    DrawHemline(dpP0, dpP1)
                                End If
                            End If
                        Else
                            If udtStyle.HemlineTreatment > 0 Then
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = CbHem.Y - HemAllowance
                                DrawHemlineSeam(CbHem, dpP1)
                            Else
                                If udtStyle.HemShape = 5 Then
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    DrawHemlineSeam(CbHem, dpP1)
                                Else
                                    If Not udtSetting.CbDrop = udtSetting.SsDrop Then
                                        dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)

                                        dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y - HemAllowance
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    Else
                                        If udtSetting.CbDrop = udtSetting.SsDrop And Not udtStyle.HemShape = 4 Then
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(CbHem, dpP1)
                                        Else
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(CbHem, dpP1)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
            End Select
        End If

        ' Layer and colour are set again on exit so that the caller's later drawing lands on the
        ' back layer.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
    End Sub

End Module
