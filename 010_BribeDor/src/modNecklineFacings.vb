''' <summary>
''' Draws the front and back neckline facing pieces of a garment pattern into the active CAD
''' drawing, with front parts on layer 129 and back parts on layer 139. ShirtNecklineFacings and
''' BackNecklineFacings are the entry points: they fetch the neck points, work out fin lengths and
''' closure extensions, then call the routines that draw the neckline, the centre-front and
''' centre-back edges, the shoulder lines and the outside edges. The routines share module-level
''' scratch points (dpP0 to dpP2) and results such as FShoulderPt, so DrawFacingFrontShoulderLine
''' has to run before any routine that reads FShoulderPt. Shape choices are driven by numeric codes
''' in udtStyle and by style text in udtStyleText. The back routines here set the layer and colour
''' back to the front values before returning, except when DrawBackUpperOutsideEdge takes its
''' combo-facing exit.
''' </summary>
Module modNecklineFacings
    ''' <summary>
    ''' Scratch points that every drawing step overwrites, so each branch sets all the coordinates
    ''' it uses before passing them on; their values are not meant to carry over from one routine to
    ''' the next.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As modStructures.Point2d
    ''' <summary>
    ''' FShoulderPt is filled by DrawFacingFrontShoulderLine and read later by DrawUpperOutsideEdge
    ''' and TunicNecklineFrontFacing, while BNeckPt and BShoulderPt are rebuilt from the global back
    ''' neck and shoulder points on each call.
    ''' </summary>
    Private BNeckPt, FShoulderPt, BShoulderPt As modStructures.Point2d
    ''' <summary>
    ''' Filled by GetHip inside DrawLowerOutsideEdge.
    ''' </summary>
    Private FHip, BHip As Double
    ''' <summary>
    ''' Closure extensions beyond centre front and centre back, filled ByRef by GetFacingExtensions
    ''' in the shirt path and by GetExtensions in the back-only path.
    ''' </summary>
    Private FExtension As Double, BExtension As Double
    ''' <summary>
    ''' Reset to the seam allowance by both centre-facing routines before they pass it on; the back
    ''' routine raises it to the hem width for closure 3.
    ''' </summary>
    Private HemAllowance As Double
    ''' <summary>
    ''' CfHem is the lower centre-front corner of the front facing, reassigned by
    ''' DrawCenterFrontFacing and by the neck-finish branch of DrawLowerOutsideEdge.
    ''' </summary>
    Private CfHem, CfNeckPt As modStructures.Point2d
    ''' <summary>
    ''' Fin lengths are Y coordinates, so negative values lie below the zero line; for garment type
    ''' 5 and a hip depth of 8 both become -4.
    ''' </summary>
    Private FrontFinLength, BackFinLength As Double
    ''' <summary>
    ''' Shared centre-back neck point; BackNecklineFacings declares a local of the same name, which
    ''' hides this field inside that routine.
    ''' </summary>
    Private CbNeckPt As modStructures.Point2d

    ''' <summary>
    ''' Order matters: the neck points come first because every later step measures from them, and
    ''' extensions and the neckline are computed before any drawing call reads them.
    ''' </summary>
    Friend Sub ShirtNecklineFacings()
        GetCfNeckPoint(CfNeckPt)
        GetCbNeckPoint(CbNeckPt)

        ' Garment type 5 hangs both fins half the hip depth below zero; the other types take the
        ' front fin from GetShirtFinLength, which also receives HemAllowance.
        Select Case giGarmentType
            Case 5
                FrontFinLength = -(udtSetting.HipDepth / 2)
                BackFinLength = -(udtSetting.HipDepth / 2)
            Case Else
                ' The back facing takes the same fin length as the front on this path.
                GetShirtFinLength(FrontFinLength, HemAllowance)
                BackFinLength = FrontFinLength
        End Select

        ' The module fields FExtension and BExtension are passed ByRef, so they hold the closure
        ' extensions for the rest of this routine.
        Call GetFacingExtensions(FExtension, BExtension)
        Call CalcNeckline()

        ' Style text overrides the fin length for garment types 2 and 4: cropped styles bring both
        ' fins up to zero, and peplum styles either keep the value already computed or lift only
        ' the front fin to RaiseWaist, leaving the back fin as it was.
        Select Case giGarmentType
            Case 2
                Select Case udtStyleText.UStyle
                    Case "Crop Top"
                        FrontFinLength = 0
                        BackFinLength = 0
                    Case "Peplum"
                        Select Case udtStyleText.PeplumStyle
                            Case "Straight", "Gathered", "Graduated", "Pleated"
                                FrontFinLength = FrontFinLength
                            Case "Petal", "Circle", "Split", "Handkerchief", "Waistband"
                                FrontFinLength = udtSetting.RaiseWaist
                        End Select
                    Case Else
                End Select
            Case 4
                Select Case udtStyleText.UStyle
                    Case "Cropped"
                        FrontFinLength = 0
                        BackFinLength = 0
                    Case "Peplum"
                        Select Case udtStyleText.PeplumStyle
                            Case "Straight", "Gathered", "Graduated", "Pleated"
                                FrontFinLength = FrontFinLength
                            Case "Petal", "Circle", "Split", "Handkerchief", "Waistband"
                                FrontFinLength = udtSetting.RaiseWaist
                        End Select
                    Case Else
                End Select
            Case Else
        End Select

        ' The front neckline code decides the drawing path: 100 draws a complete tunic facing and
        ' returns early, 15 hands the whole job to ShelleyNecklineFacing, and 12 skips the front
        ' neckline but still draws the remaining edges in the block below.
        Select Case udtStyle.FNeckline
            Case 12
            ' The tunic path draws both pieces itself and returns, so the back hem shapes and the
            ' combo separation further down never run for it.
            Case 100    ' Tunic
                ' Every edge is offset by the centre-front extension; with a fin length of -4 and
                ' a CfExtension of 1 the facing edge lands at Y -5.
                DrawFrontNeckline(FrontFinLength - udtSetting.CfExtension, 129, colFacingFront)
                DrawCenterFrontFacing(FrontFinLength - udtSetting.CfExtension, FExtension)
                ' Has to run before TunicNecklineFrontFacing, because that routine starts its arc
                ' at the FShoulderPt set here.
                DrawFacingFrontShoulderLine(CfNeckPt, CbNeckPt)
                TunicNecklineFrontFacing()
                If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)
                DrawBackNeckline(139, colFacingBack)
                DrawCenterBackFacing(BackFinLength - udtSetting.CbExtension, BExtension)
                DrawFacingBackShoulderLine()
                DrawBackUpperOutsideEdge(CbNeckPt)
                DrawBackLowerOutsideEdge(CbNeckPt, BackFinLength - udtSetting.CbExtension)
                If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
                Exit Sub
            Case 15
                Call ShelleyNecklineFacing()
            Case Else
                DrawFrontNeckline(FrontFinLength - udtSetting.CfExtension, 129, colFacingFront)
        End Select

        ' Every neckline other than 15 (including 12) gets the standard set of edges here, and
        ' seam allowances are added to each layer only when SeamAll is positive.
        If udtStyle.FNeckline <> 15 Then
            DrawCenterFrontFacing(FrontFinLength - udtSetting.CfExtension, FExtension)
            DrawBackNeckline(139, colFacingBack)
            DrawCenterBackFacing(BackFinLength - udtSetting.CbExtension, BExtension)
            DrawFacingFrontShoulderLine(CfNeckPt, CbNeckPt)
            DrawLowerOutsideEdge(CfNeckPt, FrontFinLength - udtSetting.CfExtension)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(129, colFacingFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(139, colFacingBack, True)
            End If
        End If

        ' Back hem
        If udtStyle.HemShape = 5 Then DrawRoundSideHemShapeBack(BackFinLength)

        If udtStyle.HemShape = 3 Then DrawStraightBackHemShape(BackFinLength)

        ' Seperate pieces if required
        If gbComboFacing Then
            dpP0.X = -3
            dpP0.Y = 0.0#
            Call SeparatePieces(139, dpP0)
        End If

    End Sub

    ''' <summary>
    ''' Draws only the back facing, using GetExtensions rather than GetFacingExtensions, and fills
    ''' the local CbNeckPt instead of the module field.
    ''' </summary>
    Friend Sub BackNecklineFacings()
        Dim CbNeckPt As modStructures.Point2d
        Dim FinLength As Double

        Call GetCbNeckPoint(CbNeckPt)
        Call GetExtensions(FExtension, BExtension)
        Call CalcNeckline()

        ' Back closures 3 and 4 extend the facing down by the set fin length; any other closure
        ' keeps the lower edge at zero.
        Select Case udtStyle.BClosure
            Case 3, 4
                FinLength = -udtSetting.FinLength
            Case Else
                FinLength = 0.0#
        End Select

        ' HemAllowance is set here before the drawing calls run; DrawCenterBackFacing assigns it
        ' again on its own.
        HemAllowance = udtSetting.SeamAll
        DrawBackNeckline(139, colFacingBack)
        DrawCenterBackFacing(FinLength - udtSetting.CbExtension, BExtension)
        DrawFacingBackShoulderLine()
        DrawBackUpperOutsideEdge(CbNeckPt)
        ' Only closures 3 and 4 get a lower outside edge, matching the non-zero fin length chosen
        ' above.
        Select Case udtStyle.BClosure
            Case 3, 4
                DrawBackLowerOutsideEdge(CbNeckPt, FinLength - udtSetting.CbExtension)
            Case Else
                ' Do nothing
        End Select

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(139, colFacingBack, True)
        End If
    End Sub

    Friend Sub NoDartNecklineFacings()

    End Sub

    ''' <summary>
    ''' Finds the front facing's shoulder point from the front neck and shoulder points, draws the
    ''' shoulder line on the front layer, then draws the back shoulder line and the upper outside
    ''' edges, which read the FShoulderPt set here.
    ''' </summary>
    Friend Sub DrawFacingFrontShoulderLine(ByVal CfNeckPt As modStructures.Point2d, ByVal CbNeckPt As modStructures.Point2d)
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' A separate facing uses the facing width along the shoulder, while a combined neck and
        ' armhole facing uses gdFShLth.
        If gbComboFacing = False Then
            Call Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, FShoulderPt)
        Else
            Call Locate(gdpFNeckPt, gdpFShldPt, gdFShLth, FShoulderPt)
        End If
        Call AddLineBP(gdpFNeckPt, FShoulderPt)
        DrawFacingBackShoulderLine()
        DrawUpperOutsideEdge(CfNeckPt, CbNeckPt)
    End Sub

    ''' <summary>
    ''' Copies the global back neck and shoulder points into module fields, derives the facing's
    ''' back shoulder point from them and draws that shoulder line on layer 139.
    ''' </summary>
    Friend Sub DrawFacingBackShoulderLine()
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
        BShoulderPt.X = gdpBShldPt.X : BShoulderPt.Y = gdpBShldPt.Y
        Select Case udtStyle.BDarts
            Case 2
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) : dpP0.Y = 0.0#
            Case 4
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) : dpP0.Y = 0.0#
            Case Else
                ' Do nothing
        End Select

        If gbComboFacing = False Then
            ' BShoulderPt is both input and output here, so the copied shoulder point is replaced
            ' by the derived facing point.
            Call Locate(BNeckPt, BShoulderPt, udtSetting.FacingWidth, BShoulderPt)
        Else
            Call Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
        End If
        Call AddLineBP(BShoulderPt, BNeckPt)
        ' Sets the layer and colour back to the front facing so that callers drawing front parts
        ' next land on layer 129.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

    End Sub

    ''' <summary>
    ''' Draws the outer edge of the front facing from the shoulder point down towards centre front,
    ''' choosing the shape from the front neckline and closure codes, then draws the back upper
    ''' edge.
    ''' </summary>
    Friend Sub DrawUpperOutsideEdge(ByVal CfNeckPt As modStructures.Point2d, ByVal CbNeckPt As modStructures.Point2d)
        Dim RdPt As modStructures.Point2d

        ' Combined facings take their upper edges from the sheath armhole routines instead of the
        ' neckline shapes below.
        If gbComboFacing Then
            Call ComboSheathArmholeFacingFront(129, colFacingFront)
            Call ComboSheathArmholeFacingBack(139, colFacingBack)
        Else
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            ' Jeans with zipper type 3 get a curved edge and return early; with a facing width of
            ' 2 and a neck Y of 10, dpP0 is (-2, 8) and dpP1 sits 0.25 further left at (-2.25, 8).
            If (udtStyleText.UStyle = "Jeans" And udtSetting.ZipperType = 3) Then
                dpP0.X = -udtSetting.FacingWidth : dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                dpP1.X = -(udtSetting.FacingWidth + 0.25) : dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                Call AddArcBP(FShoulderPt, dpP1, dpP0)
                Call DrawBackUpperOutsideEdge(CbNeckPt)
                Exit Sub
            End If

            ' Each front neckline code picks a straight line or an arc ending at the facing depth
            ' below the centre-front neck point.
            Select Case udtStyle.FNeckline
                Case 10, 11
                    dpP0.X = -udtSetting.FacingWidth : dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    Call AddLineBP(dpP0, FShoulderPt)
                ' Buttoned closures 1 and 2, and garment type 4, end the arc at minus the facing
                ' width, while the other closures end it at FExtension.
                Case 1, 3
                    Select Case udtStyle.UClosure
                        Case 1, 2
                            dpP0.X = -udtSetting.FacingWidth : dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = -(udtSetting.FacingWidth + 0.25) : dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            Call AddArcBP(FShoulderPt, dpP1, dpP0)
                        Case Else
                            Select Case giGarmentType
                                Case 4
                                    dpP0.X = -udtSetting.FacingWidth : dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                    dpP1.X = -(udtSetting.FacingWidth + 0.25) : dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                    Call AddArcBP(FShoulderPt, dpP1, dpP0)
                                Case Else
                                    dpP0.X = FExtension : dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                    dpP1.X = dpP0.X - 0.25 : dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                    Call AddArcBP(FShoulderPt, dpP1, dpP0)
                            End Select
                    End Select
                Case 12
                    ' Neckline 12 runs straight from the shoulder point to the origin.
                    dpP1.X = 0.0# : dpP1.Y = 0.0#
                    Call AddLineBP(FShoulderPt, dpP1)
                Case 2, 5, 6
                    dpP1.X = -udtSetting.FacingWidth : dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    Call AddLineBP(FShoulderPt, dpP1)
                Case 4
                    Select Case udtStyle.UClosure
                        Case 1, 2                                                                                                                                       'This is a Petersham Ribbon for a Collared Blouse
                            ' The edge starts from a point near the front neck point; LocatePtArc
                            ' is tried with 0.25, and if the point it finds lies above dpP2 it is
                            ' tried again with -0.25 so the result sits on the lower side.
                            dpP0.X = 0.0# : dpP0.Y = CfNeckPt.Y
                            dpP1.X = -0.25 : dpP1.Y = CfNeckPt.Y : dpP2.X = gdpFNeckPt.X + 0.6875 : dpP2.Y = CfNeckPt.Y + 1.8125
                            Call LocatePtArc(dpP2, dpP1, dpP0, 0.25, RdPt)
                            If RdPt.Y > dpP2.Y Then Call LocatePtArc(dpP2, dpP1, dpP0, -0.25, RdPt)
                            ' The found point is turned by -gdRAngle over 0.25, then moved the
                            ' facing width from dpP2, which gives the corner where the shoulder
                            ' line meets the arc to the facing bottom.
                            Call LinePt(dpP2, RdPt, 0.25, -gdRAngle, RdPt)
                            Call Locate(dpP2, RdPt, udtSetting.FacingWidth, RdPt)
                            Call AddLineBP(RdPt, FShoulderPt)
                            dpP0.X = -udtSetting.FacingWidth : dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = RdPt.X + 0.05 : dpP1.Y = RdPt.Y - 0.25
                            Call AddArcBP(RdPt, dpP1, dpP0)

                        ' Closures 3 and 14 repeat the same construction, but only garment type 4
                        ' ends the arc at minus the facing width; the others end it at FExtension.
                        Case 3, 14
                            Select Case giGarmentType
                                Case 4
                                    dpP0.X = 0.0# : dpP0.Y = CfNeckPt.Y
                                    dpP1.X = -0.25 : dpP1.Y = CfNeckPt.Y : dpP2.X = gdpFNeckPt.X + 0.6875 : dpP2.Y = CfNeckPt.Y + 1.8125
                                    Call LocatePtArc(dpP2, dpP1, dpP0, 0.25, RdPt)
                                    If RdPt.Y > dpP2.Y Then Call LocatePtArc(dpP2, dpP1, dpP0, -0.25, RdPt)
                                    Call LinePt(dpP2, RdPt, 0.25, -gdRAngle, RdPt)
                                    Call Locate(dpP2, RdPt, udtSetting.FacingWidth, RdPt)
                                    Call AddLineBP(RdPt, FShoulderPt)
                                    dpP0.X = -udtSetting.FacingWidth : dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                    dpP1.X = RdPt.X + 0.05 : dpP1.Y = RdPt.Y - 0.25
                                    Call AddArcBP(RdPt, dpP1, dpP0)
                                Case Else
                                    dpP0.X = 0.0# : dpP0.Y = CfNeckPt.Y
                                    dpP1.X = -0.25 : dpP1.Y = CfNeckPt.Y : dpP2.X = gdpFNeckPt.X + 0.6875 : dpP2.Y = CfNeckPt.Y + 1.8125
                                    Call LocatePtArc(dpP2, dpP1, dpP0, 0.25, RdPt)
                                    If RdPt.Y > dpP2.Y Then Call LocatePtArc(dpP2, dpP1, dpP0, -0.25, RdPt)
                                    Call LinePt(dpP2, RdPt, 0.25, -gdRAngle, RdPt)
                                    Call Locate(dpP2, RdPt, udtSetting.FacingWidth, RdPt)
                                    Call AddLineBP(RdPt, FShoulderPt)
                                    dpP0.X = FExtension : dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                    dpP1.X = dpP0.X - 0.25 : dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                    Call AddArcBP(RdPt, dpP1, dpP0)
                            End Select
                        Case 5                                                                                                                                       'This is used for Shawl Styles
                        ' Nothing required
                        Case 0, 7
                            ' Closures 0 and 7 use the same construction and end the arc at
                            ' FExtension.
                            dpP0.X = 0.0# : dpP0.Y = CfNeckPt.Y
                            dpP1.X = -0.25 : dpP1.Y = CfNeckPt.Y : dpP2.X = gdpFNeckPt.X + 0.6875 : dpP2.Y = CfNeckPt.Y + 1.8125
                            Call LocatePtArc(dpP2, dpP1, dpP0, 0.25, RdPt)
                            If RdPt.Y > dpP2.Y Then Call LocatePtArc(dpP2, dpP1, dpP0, -0.25, RdPt)
                            Call LinePt(dpP2, RdPt, 0.25, -gdRAngle, RdPt)
                            Call Locate(dpP2, RdPt, udtSetting.FacingWidth, RdPt)
                            Call AddLineBP(RdPt, FShoulderPt)
                            dpP0.X = FExtension : dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = dpP0.X - 0.25 : dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            Call AddArcBP(RdPt, dpP1, dpP0)
                        Case 4, 6                                                                                                                                       ' Do nothing
                        Case Else
                    End Select

                Case 9
                    ' Neckline 9 draws a square corner: a horizontal line at facing depth from the
                    ' shoulder X to minus the facing width, then a vertical line up to the
                    ' shoulder point.
                    dpP0.X = FShoulderPt.X : dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    dpP1.X = -udtSetting.FacingWidth : dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = FShoulderPt.X : dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    dpP1.X = FShoulderPt.X : dpP1.Y = FShoulderPt.Y
                    Call AddLineBP(dpP0, dpP1)
                Case 7, 8
                    dpP0.X = -udtSetting.FacingWidth : dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    Call AddLineBP(dpP0, FShoulderPt)
                Case 14
                    ' Neckline 14 arcs from the shoulder point, with the middle point 0.25 below
                    ' it, down to the facing-depth corner.
                    dpP0.X = -udtSetting.FacingWidth : dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    dpP1.X = FShoulderPt.X : dpP1.Y = FShoulderPt.Y - 0.25
                    Call AddArcBP(FShoulderPt, dpP1, dpP0)
                Case Else
            End Select

            ' Only the non-combined path reaches this; the combined path has already drawn the
            ' back edge through ComboSheathArmholeFacingBack.
            DrawBackUpperOutsideEdge(CbNeckPt)
        End If
    End Sub

    ''' <summary>
    ''' Draws the back facing's outer edge from near centre back up to the back shoulder point,
    ''' which is derived from the back neck and shoulder points and the facing width.
    ''' </summary>
    Friend Sub DrawBackUpperOutsideEdge(ByVal CbNeckPt As modStructures.Point2d)

        ' The combined facing exits without switching back to the front layer, so the back layer
        ' stays active for the caller.
        If gbComboFacing Then
            Call ComboSheathArmholeFacingBack(139, colFacingBack)
            Exit Sub

        End If

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y
        Call Locate(gdpBNeckPt, BShoulderPt, udtSetting.FacingWidth, BShoulderPt)

        ' Back neckline codes pick the shape; with a body width of 8 and a facing width of 2.5,
        ' necklines 2 to 5 start their line at X -4.5, one unit further in than the arc of
        ' neckline 6.
        Select Case udtStyle.BNeckline
            Case 6
                dpP0.X = -gdBodyWidth + udtSetting.FacingWidth
                dpP0.Y = gdpBNeckPt.Y - 0.5 - udtSetting.FacingWidth
                dpP1.X = dpP0.X + 0.25
                dpP1.Y = dpP0.Y
                Call AddArcBP(dpP0, dpP1, BShoulderPt)
            Case 2, 3, 4, 5
                dpP0.X = -gdBodyWidth + udtSetting.FacingWidth + 1
                dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                Call AddLineBP(dpP0, BShoulderPt)
            Case 1, 100
                Select Case udtStyle.BDarts
                    Case 4
                        ' With back dart code 4 the arc starts one facing width from the
                        ' centre-back neck towards the right back dart point.
                        Call Locate(gdpCbNeck, gdpRightBackDt, udtSetting.FacingWidth, dpP0)
                        dpP1.X = dpP0.X + 0.5
                        dpP1.Y = dpP0.Y - 0.1
                        Call AddArcBP(dpP0, dpP1, BShoulderPt)
                    Case Else
                        ' Back closures 3 and 4 pull the arc start in by the facing width; the
                        ' other closures start it right at -gdBodyWidth.
                        Select Case udtStyle.BClosure
                            Case 3, 4
                                dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth) : dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                                dpP1.X = dpP0.X + 0.25 : dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                                Call AddArcBP(dpP0, dpP1, BShoulderPt)
                            Case Else
                                dpP0.X = -gdBodyWidth : dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                                dpP1.X = dpP0.X + 0.25 : dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                                Call AddArcBP(dpP0, dpP1, BShoulderPt)
                        End Select
                End Select
            Case Else
                ' Do nothing
        End Select

        ' Restores the front layer and colour for the next front drawing step.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
    End Sub

    ''' <summary>
    ''' Draws the lower and inner edges of the front facing down to the fin length passed in, which
    ''' hides the module field of the same name, then adds zipper hem shapes.
    ''' </summary>
    Friend Sub DrawLowerOutsideEdge(ByVal CfNeckPt As modStructures.Point2d, ByVal FrontFinLength As Double)
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        Dim FaceWidth As Double = udtSetting.FacingWidth

        ' Jeans with zipper type 3 get a vertical inner edge down to the fin and a hem line out to
        ' FExtension, then return before the closure cases.
        If udtStyleText.UStyle = "Jeans" And udtSetting.ZipperType = 3 Then
            dpP0.X = -FaceWidth : dpP0.Y = CfNeckPt.Y - FaceWidth
            dpP1.X = -FaceWidth : dpP1.Y = FrontFinLength
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = FExtension : dpP0.Y = FrontFinLength
            dpP1.X = -FaceWidth : dpP1.Y = FrontFinLength
            Call AddLineBP(dpP0, dpP1)
            Exit Sub
        End If

        Call GetHip(FHip, BHip)

        ' Neck finish 2 sets a hem six units below the facing depth: with a neck Y of 10 and a
        ' facing width of 2, CfHem is (0, 2), and the markings run from (0, 3) up to just past the
        ' neck by the seam allowance.
        Select Case udtStyle.NeckFinish
            Case 2
                CfHem.X = 0.0# : CfHem.Y = CfNeckPt.Y - FaceWidth - 6.0#
                dpP0.X = -FaceWidth : dpP0.Y = CfHem.Y
                Call AddLineBP(CfHem, dpP0)
                dpP0.X = -FaceWidth : dpP0.Y = CfHem.Y : dpP1.X = -FaceWidth : dpP1.Y = CfNeckPt.Y - FaceWidth
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = CfHem.X : dpP0.Y = CfHem.Y + 1.0#
                dpP1.X = -0.25 : dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                Call DrawMarkings(dpP0, dpP1)

                If udtSetting.SeamAll > 0 Then
                    ' The extra hem marking is added only for closure 0 and only when a seam
                    ' allowance exists.
                    If udtStyle.UClosure = 0 Then
                        dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - udtSetting.SeamAll
                        Call DrawMarkings(CfHem, dpP0)
                    End If
                End If
            Case Else
                Select Case udtStyle.UClosure
                    Case 3
                        ' For zipper closure 3, garment type 4 draws the facing down to the fin as
                        ' a hem line plus an inner edge, while other types close it off with one
                        ' horizontal line at facing depth.
                        Select Case udtStyle.FNeckline
                            Case 2, 5, 6, 8, 9
                                Select Case giGarmentType
                                    Case 4
                                        dpP0.X = FExtension : dpP0.Y = FrontFinLength
                                        dpP1.X = -FaceWidth : dpP1.Y = FrontFinLength
                                        Call AddLineBP(dpP0, dpP1)
                                        dpP0.X = -FaceWidth : dpP0.Y = CfNeckPt.Y - FaceWidth
                                        dpP1.X = -FaceWidth : dpP1.Y = FrontFinLength
                                        Call AddLineBP(dpP0, dpP1)
                                    Case Else
                                        dpP0.X = FExtension : dpP0.Y = CfNeckPt.Y - FaceWidth
                                        dpP1.X = -FaceWidth : dpP1.Y = CfNeckPt.Y - FaceWidth
                                        Call AddLineBP(dpP0, dpP1)
                                End Select
                            Case 7
                                Select Case giGarmentType
                                    Case 4
                                        dpP0.X = FExtension : dpP0.Y = FrontFinLength
                                        dpP1.X = -FaceWidth : dpP1.Y = FrontFinLength
                                        Call AddLineBP(dpP0, dpP1)
                                        dpP0.X = -FaceWidth : dpP0.Y = CfNeckPt.Y - FaceWidth
                                        dpP1.X = -FaceWidth : dpP1.Y = FrontFinLength
                                        Call AddLineBP(dpP0, dpP1)
                                    Case Else
                                        dpP0.X = FExtension : dpP0.Y = CfNeckPt.Y - FaceWidth
                                        dpP1.X = -FaceWidth : dpP1.Y = CfNeckPt.Y - FaceWidth
                                        Call AddLineBP(dpP0, dpP1)
                                End Select
                            Case Else
                                ' Do nothing
                        End Select
                    Case 0, 7
                        Select Case udtStyle.FNeckline
                            Case 2, 5, 6, 8, 9
                                dpP0.X = FExtension : dpP0.Y = CfNeckPt.Y - FaceWidth
                                dpP1.X = -FaceWidth : dpP1.Y = CfNeckPt.Y - FaceWidth
                                Call AddLineBP(dpP0, dpP1)
                            Case 7
                                ' Neckline 7 with no closure places the bottom line from the
                                ' centre-front measurement plus 0.5, not from the neck point.
                                dpP0.X = FExtension : dpP0.Y = udtMeas.Cf + 0.5 - FaceWidth
                                dpP1.X = -FaceWidth : dpP1.Y = udtMeas.Cf + 0.5 - FaceWidth
                                Call AddLineBP(dpP0, dpP1)
                            Case Else
                                ' Do nothing
                        End Select

                    Case 12
                        ' Diagonal closure 12 draws its inner edge as markings and only the hem
                        ' line as geometry; when a seam allowance exists, further markings are
                        ' offset outward and downward by it.
                        dpP0.X = -FaceWidth : dpP0.Y = CfNeckPt.Y - FaceWidth
                        dpP1.X = -FaceWidth : dpP1.Y = FrontFinLength
                        Call DrawMarkings(dpP0, dpP1)

                        dpP0.X = -FaceWidth : dpP0.Y = FrontFinLength
                        dpP1.X = 0.0# : dpP1.Y = FrontFinLength
                        Call AddLineBP(dpP0, dpP1)

                        If udtSetting.SeamAll > 0.0# Then
                            dpP0.X = -FaceWidth - udtSetting.SeamAll : dpP0.Y = CfNeckPt.Y - FaceWidth + udtSetting.SeamAll
                            dpP1.X = -FaceWidth - udtSetting.SeamAll : dpP1.Y = FrontFinLength - udtSetting.SeamAll
                            Call DrawMarkings(dpP0, dpP1)

                            dpP0.X = -FaceWidth : dpP0.Y = FrontFinLength - udtSetting.SeamAll
                            dpP1.X = -FaceWidth - udtSetting.SeamAll : dpP1.Y = FrontFinLength - udtSetting.SeamAll
                            Call DrawMarkings(dpP0, dpP1)
                        End If

                    Case 1, 2, 14
                        Select Case udtStyle.FNeckline
                            Case 7
                                dpP0.X = -FaceWidth : dpP0.Y = CfNeckPt.Y - FaceWidth
                                dpP1.X = -FaceWidth : dpP1.Y = FrontFinLength
                                Call AddLineBP(dpP0, dpP1)
                                dpP0.X = FExtension : dpP0.Y = FrontFinLength
                                dpP1.X = -FaceWidth : dpP1.Y = FrontFinLength
                                Call AddLineBP(dpP0, dpP1)
                            Case Else
                                ' Buttoned closures hand the hem to the shaped-hem routines for
                                ' hem codes 3, 4 and 5; otherwise a tie front stops the inner edge
                                ' at Y 0 and runs its hem only to centre front, while other styles
                                ' run the inner edge down to the fin and the hem out to
                                ' FExtension.
                                Select Case udtStyle.HemShape
                                    Case 3
                                        Call DrawWeskitHemShape(FrontFinLength)
                                    Case 5
                                        Call DrawRoundSideHemShapeFront(FrontFinLength)
                                    Case 4
                                        Call DrawRoundFrontHemShape(FrontFinLength)
                                    Case Else
                                        If udtStyleText.UStyle = "Tie Front" Then
                                            dpP0.X = -FaceWidth : dpP0.Y = CfNeckPt.Y - FaceWidth
                                            dpP1.X = -FaceWidth : dpP1.Y = 0.0#
                                            Call AddLineBP(dpP0, dpP1)
                                            dpP0.X = FExtension : dpP0.Y = FrontFinLength
                                            dpP1.X = 0.0# : dpP1.Y = FrontFinLength
                                            Call AddLineBP(dpP0, dpP1)
                                        Else
                                            dpP0.X = -FaceWidth : dpP0.Y = CfNeckPt.Y - FaceWidth
                                            dpP1.X = -FaceWidth : dpP1.Y = FrontFinLength
                                            Call AddLineBP(dpP0, dpP1)
                                            dpP0.X = FExtension : dpP0.Y = FrontFinLength
                                            dpP1.X = -FaceWidth : dpP1.Y = FrontFinLength
                                            Call AddLineBP(dpP0, dpP1)
                                        End If
                                End Select
                        End Select
                    Case 4, 5, 6
                    Case Else
                        ' Do nothing
                End Select
        End Select

        ' Closures 0, 3 and 7 get the zipper versions of the waistcoat and round-front hem shapes
        ' in addition to any edge drawn above.
        Select Case udtStyle.UClosure
            Case 0, 3, 7
                Select Case udtStyle.HemShape
                    Case 3
                        Call DrawWeskitHemShapeForZipper(FrontFinLength)
                    Case 4
                        Call DrawRoundFrontHemShapeForZipper(FrontFinLength)
                End Select
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Draws the lower edge of the back facing; the horizontal offsets here match the ones used for
    ''' the same necklines in DrawBackUpperOutsideEdge.
    ''' </summary>
    Friend Sub DrawBackLowerOutsideEdge(ByVal CbNeckPt As modStructures.Point2d, ByVal BackFinLength As Double)
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        ' Closures 0 to 2 close the facing with a single horizontal line at facing depth, out one
        ' facing width, plus one more unit for necklines 2 to 5.
        Select Case udtStyle.BClosure
            Case 0, 1, 2
                Select Case udtStyle.BNeckline
                    Case 2, 3, 4, 5
                        dpP0.X = CbNeckPt.X : dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth + 1 : dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        Call AddLineBP(dpP0, dpP1)
                    Case 6
                        dpP0.X = CbNeckPt.X : dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth : dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        Call AddLineBP(dpP0, dpP1)
                End Select
            Case Else

                ' Other closures run a vertical edge down to the fin length, then a hem line back
                ' past centre back by BExtension.
                Select Case udtStyle.BNeckline
                    Case 1, 6, 100
                        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth : dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth : dpP1.Y = BackFinLength
                        Call AddLineBP(dpP0, dpP1)
                        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth : dpP0.Y = BackFinLength
                        dpP1.X = CbNeckPt.X - BExtension : dpP1.Y = BackFinLength
                        Call AddLineBP(dpP0, dpP1)
                    Case Else
                        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth + 1 : dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth + 1 : dpP1.Y = BackFinLength
                        Call AddLineBP(dpP0, dpP1)
                        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth + 1 : dpP0.Y = BackFinLength
                        dpP1.X = CbNeckPt.X - BExtension : dpP1.Y = BackFinLength
                        Call AddLineBP(dpP0, dpP1)
                End Select
        End Select

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
    End Sub

    ''' <summary>
    ''' Sets up the lower centre-front corner and the hem allowance, hands the centre-front edge to
    ''' the routine for the front closure code, then labels the piece.
    ''' </summary>
    Friend Sub DrawCenterFrontFacing(ByVal FrontFinLength As Double, ByVal FExtension As Double)

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        Dim CfPt As modStructures.Point2d
        Call GetCfNeckPoint(CfPt)
        Dim FTorsoDartPt As modStructures.Point2d
        FTorsoDartPt.X = gdpFNeckPt.X : FTorsoDartPt.Y = gdpFNeckPt.Y
        ' By default the corner sits on centre front at the fin length, and the hem allowance is
        ' the general seam allowance; cases below move the corner up where the facing stops at
        ' facing depth.
        CfHem.X = 0.0# : CfHem.Y = FrontFinLength : HemAllowance = udtSetting.SeamAll

        Select Case udtStyle.UClosure
            Case 0, 7, 16 ' No closure
                ' No closure means the facing ends at facing depth, one facing width below the
                ' neck point.
                CfHem.X = 0 : CfHem.Y = CfPt.Y - udtSetting.FacingWidth
                Call DrawFrontNoClosure(CfPt, CfHem, HemAllowance, 129, colFacingFront)
            Case 1, 2 ' Single breasted
                Call DrawSingleBreastedClosure(FExtension, CfPt, CfHem, HemAllowance, 129, colFacingFront)
            Case 3
                ' Jeans with zipper type 3 use the single-breasted drawing with the corner kept at
                ' the fin length.
                If (udtStyleText.UStyle = "Jeans" And udtSetting.ZipperType = 3) Then
                    CfHem.X = 0.0#
                    CfHem.Y = FrontFinLength
                    Call DrawSingleBreastedClosure(FExtension, CfPt, CfHem, HemAllowance, 129, colFacingFront)
                    Exit Select
                End If
                ' Only garment type 4 keeps a zipper facing running down to the fin; other types
                ' stop it at facing depth.
                If giGarmentType <> 4 Then
                    CfHem.X = 0
                    CfHem.Y = CfPt.Y - udtSetting.FacingWidth
                End If
                Call DrawFrontZipperClosure(FExtension, CfPt, CfHem, HemAllowance, 129, colFacingFront)
            Case 14
                Call DrawFrontZipperClosure(FExtension, CfPt, CfHem, HemAllowance, 129, colFacingFront)
            Case 10
                Call DrawSurpliceClosure(FExtension, FTorsoDartPt, CfHem, HemAllowance, 129, colFacingFront)
            Case 4
                Call DrawButtonPlacketClosure(FExtension, CfPt, CfHem, HemAllowance, 129, colFacingFront)
            Case 5
                Call DrawHiddenPlacketClosure(FExtension, CfPt, CfHem, HemAllowance, 129, colFacingFront)
            Case 12
                Call DrawDiagonalClosure(FExtension, CfPt, CfHem, HemAllowance, 129, colFacingFront)
        End Select

        ' The label sits a quarter unit in from the facing's outer edge and half a unit below the
        ' neck; with a facing width of 2 that is X -1.75, and gsPieceName is assigned just before
        ' DrawText.
        dpP0.X = -(udtSetting.FacingWidth - 0.25) : dpP0.Y = CfPt.Y - 0.5
        gsPieceName = "Neck Facing Front"
        Call DrawText(dpP0, 129)

    End Sub

    ''' <summary>
    ''' Sets the hem allowance, hands the centre-back edge to the routine for the back closure code,
    ''' labels the piece, then restores the front layer.
    ''' </summary>
    Friend Sub DrawCenterBackFacing(ByVal BackFinLength As Double, ByVal BExtension As Double)
        Dim CbPt As modStructures.Point2d
        Dim PlacketPt As modStructures.Point2d
        Dim BTorsoDartPt As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        HemAllowance = udtSetting.SeamAll
        If udtStyle.BClosure = 3 Then HemAllowance = udtSetting.HemWidth ' For zippered facings two seam allowances are required as the facing will be folded back on itself 
        Call GetCbNeckPoint(CbPt)
        BTorsoDartPt.X = gdpBNeckPt.X : BTorsoDartPt.Y = gdpBNeckPt.Y

        ' Closures 0 to 2 end the placket point at facing depth, while the button closures 3 and 4
        ' run it down to the fin length passed in.
        Select Case udtStyle.BClosure
            Case 0 ' No closure
                PlacketPt.X = -gdBodyWidth : PlacketPt.Y = CbPt.Y - udtSetting.FacingWidth
                Call DrawBackNoClosure(CbPt, PlacketPt, HemAllowance)
            Case 1, 2 ' Zipper
                PlacketPt.X = -gdBodyWidth : PlacketPt.Y = CbPt.Y - udtSetting.FacingWidth
                Call DrawBackZipperClosure(CbPt, PlacketPt, HemAllowance)
            Case 4 ' Buttons
                PlacketPt.X = -gdBodyWidth : PlacketPt.Y = BackFinLength
                Call DrawBackOverlapClosure(BExtension, CbPt, PlacketPt, HemAllowance)
            Case 3 ' Button
                PlacketPt.X = -gdBodyWidth : PlacketPt.Y = BackFinLength
                Call DrawBackPlacketClosure(BExtension, CbPt, PlacketPt, HemAllowance)
        End Select

        ' The label is placed one unit in from the body width and a third of the facing width
        ' below the centre-back neck point.
        dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = CbPt.Y - udtSetting.FacingWidth / 3
        gsPieceName = "Neck Facing Back"
        Call DrawText(dpP0, 139)

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
    End Sub

    ''' <summary>
    ''' Draws the tunic facing's outer edge from the front shoulder point, so FShoulderPt must
    ''' already be set by DrawFacingFrontShoulderLine.
    ''' </summary>
    Friend Sub TunicNecklineFrontFacing()
        Dim NDepth As Double
        Dim FacingPt1 As modStructures.Point2d, FacingPt2 As modStructures.Point2d

        ' Half the front neck depth sets how far the edge drops; with a depth of 6, the inner line
        ' ends three units below the neck point and the outer edge stops one unit higher.
        NDepth = udtSetting.FNeckDepth / 2
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        ' This overwrites the module CfNeckPt with a fresh centre-front neck point.
        Call GetCfNeckPoint(CfNeckPt)
        FacingPt1.X = CfNeckPt.X - 0.5 + udtSetting.FNeckWidth
        FacingPt1.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
        FacingPt2.X = -udtSetting.FacingWidth
        FacingPt2.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight - udtSetting.FacingWidth
        dpP1.X = FShoulderPt.X : dpP1.Y = FShoulderPt.Y - 0.25
        ' The arc runs from the shoulder point, through a point a quarter unit below it, to a
        ' corner one facing width in from centre front and one facing width below the neck height.
        Call AddArcBP(FShoulderPt, dpP1, FacingPt2)
        dpP1.X = FacingPt2.X : dpP1.Y = CfNeckPt.Y - (NDepth - 1.0#)
        Call AddLineBP(FacingPt2, dpP1)
        dpP0.X = CfNeckPt.X : dpP0.Y = CfNeckPt.Y - NDepth

        ' Joins the centre-front neck-depth point to the bottom of the outer edge, closing the
        ' facing.
        Call AddLineBP(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' Works out how far the front and back facings extend past centre for each closure and writes
    ''' the same or related values to the global hemline extensions.
    ''' </summary>
    Friend Sub GetFacingExtensions(ByRef FExtension As Double, ByRef BExtension As Double)
        Dim Buttons As Double

        ' Button margin is 0.25 below a button width of 0.75 and 0.5 from there up, plus 0.25 for
        ' V necklines; a 0.75 button on a V neck gives 0.75, so a single-breasted extension is
        ' 0.375 + 0.75 = 1.125.
        If udtSetting.ButtonWidth < 0.75 Then Buttons = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then Buttons = 0.5
        If udtStyle.FNeckline = 2 Then Buttons = Buttons + 0.25 ' add an extra 1/4in for a V Neckline

        Select Case udtStyle.UClosure
            Case 1      ' Single breasted
                FExtension = udtSetting.ButtonWidth / 2 + Buttons
                gdFHemlineExt = udtSetting.ButtonWidth / 2 + Buttons
            Case 10     ' Surplice
                FExtension = udtSetting.FTorsoDartPosition + 1.0#
                gdFHemlineExt = udtSetting.FTorsoDartPosition - 0.25

            Case 2      'Double breasted
                FExtension = udtSetting.FTorsoDartPosition - 1 + (udtSetting.ButtonWidth / 2 + Buttons)
                gdFHemlineExt = udtSetting.FTorsoDartPosition - 1 + (udtSetting.ButtonWidth / 2 + Buttons)

            Case 3, 14   ' Zipper
                FExtension = 0.0#
                gdFHemlineExt = 0.0#
            Case 5
                ' Closure 5 multiplies the button extension by 7 and takes off 0.5 for the facing
                ' (1.125 gives 7.375), while its hemline extension keeps the plain button value.
                FExtension = (udtSetting.ButtonWidth / 2 + Buttons) * 7 - 0.5
                gdFHemlineExt = udtSetting.ButtonWidth / 2 + Buttons
            Case 12
                ' Closure 12 takes its facing extension from the front torso dart position but
                ' sets no hemline extension.
                FExtension = udtSetting.FTorsoDartPosition + 1.0#
                gdFHemlineExt = 0.0#
            Case Else
                FExtension = 0.0#
                gdFHemlineExt = 0.0#
        End Select

        Select Case udtStyle.BClosure
            Case 3
                BExtension = udtSetting.ButtonWidth / 2 + Buttons
                gdBHemlineExt = udtSetting.ButtonWidth / 2 + Buttons ' BCX
            Case 4
                ' Back closure 4 overlaps by three quarters of half the back width; a back width
                ' of 16 gives 6.
                BExtension = udtMeas.BWidth / 2 * 0.75
                gdBHemlineExt = 0.0#     'BCX
            Case Else
                BExtension = 0.0#
                gdBHemlineExt = 0.0#     'BCX
        End Select

    End Sub

End Module
