Option Strict Off
Option Explicit On

Partial Module modSkirtStyles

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
    ''' <summary>
    ''' Order matters here. The hemline needs FSideHip from the dimension call, and AddSeams runs
    ''' only after every outline line on layer 108 is drawn. Any exception goes to GeneralError with
    ''' this method's name, leaving whatever was already drawn.
    ''' </summary>
    Friend Sub StraightDartedSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Select Case giGarmentType
                Case 3
                    ' GetDressSkirtDimensions takes its points in a different order from
                    ' GetSkirtDimensions. Keep each argument list matched to its own routine.
                    Call GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
                Case Else
                    Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            End Select

            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)

            Select Case udtStyle.LWaist
                Case 8
                    DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else
                    ' Any dart count other than 1 to 3, including 0, gives a straight waist line.
                    ' That length is recorded in gdFWaistLength.
                    If udtStyle.NumFWaistDarts = 1 Then
                        DrawOneFrontSkirtDart()
                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        DrawTwoFrontSkirtDarts()
                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        DrawThreeFrontSkirtDarts()
                    Else
                        AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If

            End Select

            ' WaistFit 3 keeps the hip straight. Otherwise a three-point arc passes through a
            ' point 0.25 toward the waist from the hip point, on the same X, which rounds the hip.
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    FMidHip.X = FSideHip.X
                    FMidHip.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            If giGarmentType = 1 Then
                dpP0.X = 0.0#
                dpP0.Y = FSideHip.Y
                gsPieceName = "Hip Line"
                DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2.0#)
            End If

            FilledRectangleMarking(FSideHip)

            ' A side box pleat replaces the side seam below the hip.
            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            SkirtFrontHemShapes(CfHem, FSideHem)

            ' A seated figure adds a crotch tuck and a hip dart before the seam allowances are
            ' generated.
            If udtMeas.SeatedFigure Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            If udtStyle.LClosure = 15 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)
            If udtSetting.SeamAll > 0.0# Then AddSeams(108, colLFront, True)

            dpP0.X = -2.0#
            dpP0.Y = CfWaistPt.Y - 2.0#
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            If udtStyle.FKickPleat Then
                DrawFrontKickPleat(0.0#)
            End If

        Catch ex As Exception
            Dim st As String
            st = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' There is no Try here, so any exception reaches the caller, unlike the front.
    ''' </summary>
    Friend Sub StraightDartedSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case giGarmentType
            Case 3
                Call GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case Else
                Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.LWaist
            Case 8
                DrawElasticBackSkirtDarts(BSideWaist)
            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        DrawOneBackSkirtDart()
                    Case 2
                        DrawTwoBackSkirtDarts()
                    Case 3
                        DrawThreeBackSkirtDarts()
                    Case Else
                        AddLineBP(CbWaistPt, BSideWaist)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                End Select
        End Select

        Select Case udtStyle.WaistFit
            Case 3
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                BMidHip.X = BSideHip.X
                BMidHip.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select

        If giGarmentType = 1 Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideHip.Y
            gsPieceName = "Hip Line"
            DrawSloperMarkings(dpP0, BSideHip, dpP0.X + 2.0#)
        End If


        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If

        FilledRectangleMarking(BSideHip)

        SkirtBackHemShapes(CbHem, BSideHem)

        If udtStyle.LClosure = 15 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)
        If udtSetting.SeamAll > 0.0# Then AddSeams(112, colLBack, True)

        ' The back kick pleat needs closure 4, no hemline treatment and BKickPleat together. The
        ' casing back checks only BKickPleat.
        If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
            DrawBackKickPleat(0.0#)
        End If

        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' LStyle 2 shifts the pieces by -(6 + PleatWidth), which is -8 for a 2 pleat. Otherwise
        ' the shift is the front hip X set by the dimension call above.
        If udtStyle.LStyle = 2 Then
            dpP0.X = -(6.0# + udtSetting.PleatWidth)
            dpP0.Y = 0.0#
        Else
            dpP0.X = FSideHip.X
            dpP0.Y = 0.0#
        End If

        SeparatePieces(112, dpP0)


    End Sub
    ''' <summary>
    ''' The casing front has no waist darts. The casing is drawn from the waist and hip points
    ''' before the center seams.
    ''' </summary>
    Friend Sub StraightCasingSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Closure 15 is a side button opening, so the side above the hip becomes markings
            ' instead of a cut line.
            Select Case udtStyle.LClosure
                Case 15
                    DrawMarkings(FSideWaist, FSideHip)
                Case Else
                    AddLineBP(FSideWaist, FSideHip)
            End Select
            FilledRectangleMarking(FSideHip)

            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                ' For a side placket, the side below the hip is drawn as markings.
                If udtStyleText.LStyle = "Side Placket" Then
                    DrawMarkings(FSideHip, FSideHem)
                Else
                    AddLineBP(FSideHip, FSideHem)
                End If
            End If

            SkirtFrontHemShapes(CfHem, FSideHem)

            If udtMeas.SeatedFigure Then
                LegLength = LINELENGTH(dpP0, FSideHip)
                ' A seated figure gets a dart center at hip level from the CF. Two arc markings
                ' are placed 0.5 above and below it, reaching 0.25 past the CF.
                dpP0.X = CfWaistPt.X
                dpP0.Y = FSideHip.Y
                DrawDartCenter(dpP0, FSideHip)

                dpP0.X = CfWaistPt.X
                dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = CfWaistPt.X - 0.25
                dpP1.Y = FSideHip.Y - 0.5
                DrawArcMarkings(dpP0, dpP1, FSideHip)

                dpP0.X = CfWaistPt.X
                dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = CfWaistPt.X - 0.25
                dpP1.Y = FSideHip.Y + 0.5
                DrawArcMarkings(dpP0, dpP1, FSideHip)
            End If

            If udtMeas.SeatedFigure Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            If udtStyle.LClosure = 15 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)
            If udtSetting.SeamAll > 0.0# Then AddSeams(108, colLFront, True)

            ' The label is centered at half the hip X.
            dpP0.X = FSideHip.X / 2.0#
            dpP0.Y = CfWaistPt.Y - 2.0#
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            If udtStyle.FKickPleat Then DrawFrontKickPleat(0.0#)

        Catch ex As Exception
            Dim st As String
            st = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Like the darted back, this has no Try, so exceptions reach the caller.
    ''' </summary>
    Friend Sub StraightCasingSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

        SkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.LClosure
            Case 15
                DrawMarkings(BSideWaist, BSideHip)
            Case Else
                AddLineBP(BSideWaist, BSideHip)
        End Select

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

        If udtStyle.LClosure = 15 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)
        If udtSetting.SeamAll > 0.0# Then AddSeams(112, colLBack, True)
        If udtStyle.BKickPleat Then DrawBackKickPleat(0.0#)

        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbWaistPt.Y - 2.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        dpP0.X = FSideHip.X
        dpP0.Y = 0.0#

        SeparatePieces(112, dpP0)

    End Sub

End Module
