''' <summary>
''' Draws sheath-style skirt pieces (plain front and back, and princess front and back) into the
''' active CAD drawing, working in a frame where center front sits at X = 0, center back at X =
''' -gdBodyWidth, and positions below the waist have negative Y. Each DrawSheath* entry point checks
''' the style text first: Bodysuit draws nothing here, Leotard sets a start point and hands off to a
''' leg-style routine, and any other style goes on to a skirt routine. The skirt routines place the
''' side hip, let the hemline calculators fill the center and side hem points, and draw the side
''' seam as a line or a curve. They then pass the points on to the hem-shape routines. The
''' module-level points are shared scratch state, so DrawSheathFrontSkirt and DrawSheathBackSkirt
''' must set FSideHip or BSideHip before the plain skirt routines read it.
''' </summary>
Module modSheathSkirts
    ''' <summary>
    ''' Princess front only: the center-front hem corner of the side panel, at the dart's X and at
    ''' the center-front hem's Y.
    ''' </summary>
    Dim FCenterHem As Point2d
    Dim BCenterHem As Point2d
    Dim FSideWaist As Point2d
    ''' <summary>
    ''' Scratch point reused as the Leotard start point, the start of the hip markings and the
    ''' offset passed to SeparatePieces; each use overwrites it.
    ''' </summary>
    Dim dpP0 As Point2d
    ''' <summary>
    ''' Middle point for AddArcBP, always placed 0.25 above the seam's lower end so the side seam
    ''' bows through it.
    ''' </summary>
    Dim dpP1 As Point2d
    ''' <summary>
    ''' Lower end of the front princess dart, directly below the caller's dart point at the
    ''' dart-length depth.
    ''' </summary>
    Dim FLDartPoint As Point2d
    ''' <summary>
    ''' Set by DrawSheathFrontSkirt or SheathPrincessStraightSkirtFront and read by
    ''' SheathStraightSkirtFront, so the entry point has to run first.
    ''' </summary>
    Dim FSideHip As Point2d
    ''' <summary>
    ''' Center-front hem point used by the plain front skirt; the princess front routine uses a
    ''' local of the same name instead.
    ''' </summary>
    Dim CfHem As Point2d
    ''' <summary>
    ''' Filled together with the center hem by CalcFrontSkirtHemline and then used as the lower end
    ''' of the front side seam.
    ''' </summary>
    Dim FSideHem As Point2d
    Dim BSideHem As Point2d
    Dim BSideHip As Point2d

    '   SHEATH GARMENT STYLE
    ' ------------------------------------------------------------
    '   THIS SECTION CONTAINS THE SHEATH GARMENT STYLE AND ALL
    '   OF THE UNDERLYING STRUCTURES ARE ENCODED WITHIN THIS
    '   SECTION
    ' -----------------------------------------------------------

    '   Create front sheath skirt
    Friend Sub DrawSheathFrontSkirt(ByRef FSideWaist As Point2d, ByVal FHip As Double)
        ' The front hip width is measured leftward from center front, so FHip = 9 puts the side
        ' hip at X = -9, at the hip depth.
        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        Select Case udtStyleText.UStyle
            Case "Bodysuit"
                ' Leaves before anything is drawn, though FSideHip has already been updated.
                Exit Sub

            Case "Leotard"
                ' The front leg line starts at center front on the waist line, (0, 0).
                dpP0.X = 0.0#
                dpP0.Y = 0.0#
                If udtStyle.CrotchPanel Then
                    Call FrontPanelLeotardLegStyle(FSideWaist, dpP0)
                Else
                    Call FrontLeotardLegStyle(FSideWaist, dpP0)
                End If
                Exit Sub

            Case Else
                ' The parameter named FSideWaist hides the module field, so the caller's point is
                ' the one passed on and possibly moved.
                SheathStraightSkirtFront(FSideWaist)
        End Select
    End Sub

    '   Create back sheath skirt
    Friend Sub DrawSheathBackSkirt(ByRef BSideWaist As Point2d, ByVal BHip As Double)
        ' The back hip is measured rightward from center back at -gdBodyWidth, so with a body
        ' width of 20 and BHip = 9 the side hip lands at X = -11.
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        Select Case udtStyleText.UStyle
            Case "Bodysuit"
                Exit Sub

            Case "Leotard"
                ' Leotard back starts at center back moved right by gdCbIndent, so a width of 20
                ' and an indent of 1 give X = -19.
                dpP0.X = -(gdBodyWidth - gdCbIndent)
                dpP0.Y = 0.0#
                If udtStyle.CrotchPanel Then
                    Call BackPanelLeotardLegStyle(BSideWaist, dpP0)
                Else
                    Call BackLeotardLegStyle(BSideWaist, dpP0)
                End If
                Exit Sub

            Case Else
                SheathStraightSkirtBack(BSideWaist)
        End Select
    End Sub

    '   Create front princess sheath skirt
    Friend Sub DrawSheathPrincessFrontSkirt(ByRef FUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, _
                                          ByRef FSideWaist As Point2d, ByVal FHip As Double)
        ' Bodysuit and Leotard cases are left empty on purpose here, so only other styles draw a
        ' princess front.
        Select Case udtStyleText.UStyle
            Case "Bodysuit"
            Case "Leotard"
            Case Else
                ' The hip width is passed on because the princess routine places its own side hip
                ' instead of relying on FSideHip.
                SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
        End Select
    End Sub

    '   Create back princess sheath skirt
    Friend Sub DrawSheathPrincessBackSkirt(ByRef BUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, _
                                         ByRef BSideWaist As Point2d, ByVal BHip As Double)
        Select Case udtStyleText.UStyle
            Case "Bodysuit"
            Case "Leotard"
            Case Else
                ' BUDartPoint is passed by reference, so the princess back routine overwrites the
                ' Y of the caller's dart point.
                SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End Select

    End Sub

    '   This sub takes care of side seam shaping and rotation of the bias
    ' out onto the side seam line
    '   Create Front Skirt
    Friend Sub SheathStraightSkirtFront(ByRef FSideWaist As Point2d)
        ' Layers 0 to 3 with their colours separate plain front, plain back, princess front and
        ' princess back.
        gActiveCAD.SetLayer(-1, 0)
        gActiveCAD.SetColor(-1, colUFront)

        '   Get center and side hemline locations
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

        ' WaistFit 3 makes the side seam straight down: the hip takes the waist X, and with
        ' ULength 3 both move to the global gdpFSideWaist X, which also changes the caller's waist
        ' point.
        If udtStyle.WaistFit = 3 Then
            If udtStyle.ULength = 3 Then
                FSideWaist.X = gdpFSideWaist.X
                FSideHip.X = gdpFSideWaist.X
            Else
                FSideHip.X = FSideWaist.X
            End If
            FSideHip.Y = -udtSetting.HipDepth
        End If

        ' Hip markings are drawn only when the hem falls below the hip line (a more negative Y)
        ' and giGarmentType is 1, running from center front to the side hip.
        If FSideHem.Y < -udtSetting.HipDepth Then
            If giGarmentType = 1 Then
                dpP0.X = 0.0#
                dpP0.Y = FSideHip.Y
                Call DrawMarkings(dpP0, FSideHip)

            End If
        End If

        Dim sd As Double = udtSetting.HemWidth
        '   Draw the side seam, is the hemline deeper than the hipline?
        If FSideHem.Y = -udtSetting.HipDepth Then
            ' The hem sits exactly on the hip line, so the seam runs waist to hem in one piece,
            ' either straight or curved.
            FSideHem.Y = FSideHip.Y
            '   Draw the straight sideseam from waist to hemline
            Select Case giFBodySide
                ' giFBodySide mirrors the test: for side 0 a waist left of the hem gives a
                ' straight line. With waist X = -8 and hem X = -9 the gap is 1, which is at least
                ' 0.1, so the seam arcs through (-9, hemY + 0.25). Other side values draw no seam.
                Case 0
                    ' Only WaistFit 1 and 2 can curve the seam; any other value draws a straight
                    ' line.
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X < FSideHem.X Then
                            AddLineBP(FSideWaist, FSideHem)
                        ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHem)
                    End If
                ' Side 1 is the mirror case, where a waist to the right of the hem gives the
                ' straight line.
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X > FSideHem.X Then
                            AddLineBP(FSideWaist, FSideHem)
                        ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHem)
                    End If
            End Select
        ElseIf FSideHem.Y > -udtSetting.HipDepth Then
            '   Draw the straight sideseam from waist to hemline
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

            End If
            ' Hem above the hip line: one condition covers both body sides, with the same 0.1
            ' tolerance and the same arc 0.25 above the hem.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If (giFBodySide = 0 And FSideWaist.X < FSideHem.X) Or (giFBodySide = 1 And FSideWaist.X > FSideHem.X) Then
                    AddLineBP(FSideWaist, FSideHem)
                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                AddLineBP(FSideWaist, FSideHem)
            End If

        Else
            '   Draw the straight sideseam from waist to hemline
            dpP1.X = FSideHip.X
            ' Hem below the hip line: the seam is shaped only from waist to hip, bowing through a
            ' point 0.25 above the hip, and then runs straight down.
            dpP1.Y = FSideHip.Y + 0.25

            Select Case giFBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then


                        ' The comparison is against the hip point here, since the curve ends at
                        ' the hip and not at the hem.
                        If FSideWaist.X < FSideHip.X Then
                            AddLineBP(FSideWaist, FSideHip)
                        ElseIf Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHip)
                        Else
                            AddArcBP(FSideWaist, dpP1, FSideHip)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHip)
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

                        If FSideWaist.X > FSideHip.X Then
                            AddLineBP(FSideWaist, FSideHip)
                        ElseIf Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHip)
                        Else
                            AddArcBP(FSideWaist, dpP1, FSideHip)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHip)
                    End If
            End Select
            ' Straight segment from hip to hem completes the side seam.
            AddLineBP(FSideHip, FSideHem)
        End If

        '   Put the hemline shapes on the front center and side
        SkirtFrontHemShapes(CfHem, FSideHem)
    End Sub

    '   Create back sheath skirt
    Friend Sub SheathStraightSkirtBack(ByRef BSideWaist As Point2d)
        ' The back goes on layer 1 in the back colour.
        gActiveCAD.SetLayer(-1, 1)
        gActiveCAD.SetColor(-1, colUBack)

        '   Get center and side hemline locations
        Dim CbHem As Point2d
        ' CbHem is local, so the back center hem is not kept in module state.
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' Same vertical-seam rule as the front; BSideHip keeps the Y that DrawSheathBackSkirt gave
        ' it.
        If udtStyle.WaistFit = 3 Then
            If udtStyle.ULength = 3 Then
                BSideWaist.X = gdpBSideWaist.X
                BSideHip.X = gdpBSideWaist.X
            Else
                BSideHip.X = BSideWaist.X
            End If
        End If

        ' Back hip markings run from center back at -gdBodyWidth to the side hip, under the same
        ' conditions as the front.
        If BSideHem.Y < -udtSetting.HipDepth Then
            If giGarmentType = 1 Then
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                Call DrawMarkings(dpP0, BSideHip)
            End If
        End If

        Dim sd As Double = udtSetting.HemWidth
        ' The back lies mirrored to the front, so each X comparison is the reverse of the front's
        ' test for the same body side.
        If BSideHem.Y = -udtSetting.HipDepth Then
            BSideHem.Y = BSideHip.Y
            '   Draw the straight sideseam from waist to hemline
            Select Case giBBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X > BSideHem.X Then
                            AddLineBP(BSideWaist, BSideHem)
                        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHem)
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X < BSideHem.X Then
                            AddLineBP(BSideWaist, BSideHem)
                        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHem)
                    End If
            End Select
        ElseIf BSideHem.Y > -udtSetting.HipDepth Then
            '   Draw the straight sideseam from waist to hemline
            Select Case giBBodySide
                ' Hem above the hip line: same per-side tests as the hem-on-hip case, ending at
                ' the hem.
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X > BSideHem.X Then
                            AddLineBP(BSideWaist, BSideHem)
                        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHem)
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X < BSideHem.X Then
                            AddLineBP(BSideWaist, BSideHem)
                        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHem)
                    End If
            End Select
        Else
            '   Draw the straight sideseam from waist to hemline
            dpP1.X = BSideHip.X
            ' The arc's middle point sits 0.25 above the back hip point.
            dpP1.Y = BSideHip.Y + 0.25

            Select Case giBBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

                        ' Here the waist is compared with the middle point's X, which equals the
                        ' hip X, and no 0.1 tolerance applies, so an equal X takes the arc.
                        If BSideWaist.X > dpP1.X Then
                            AddLineBP(BSideWaist, BSideHip)
                        Else
                            AddArcBP(BSideWaist, dpP1, BSideHip)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHip)
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X < dpP1.X Then
                            AddLineBP(BSideWaist, BSideHip)
                        Else
                            AddArcBP(BSideWaist, dpP1, BSideHip)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHip)
                    End If
            End Select
            ' Straight segment from the back hip to the back hem.
            AddLineBP(BSideHip, BSideHem)
        End If

        '   Put the hemline shapes in the back center and side hemline
        SkirtBackHemShapes(CbHem, BSideHem)
    End Sub

    '   Create front princess sheath skirt
    Friend Sub SheathPrincessStraightSkirtFront(ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef DartPoint As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
        ' WaistFit 3 fixes the side hip and the side hem under the waist point, with the hem at
        ' the finished length, before the hemline is calculated.
        If udtStyle.WaistFit = 3 Then
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = FSideWaist.X
            FSideHem.Y = -udtSetting.FinLength
        Else
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
        End If

        '   Get center and side hemline locations
        Dim CfHem As Point2d
        ' The local CfHem hides the module field, so the plain front's center hem is left
        ' unchanged.
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
        ' The lower dart end goes straight below the caller's dart point, and the panel's center
        ' hem corner shares that X.
        FLDartPoint.X = DartPoint.X
        FLDartPoint.Y = -udtSetting.LFDartLength
        FCenterHem.X = FLDartPoint.X
        FCenterHem.Y = CfHem.Y

        ' A hem that is higher than the dart's end shortens the dart: with a dart length of 7 and
        ' CfHem.Y = -5, -5 > -7, so the dart ends at -4.5.
        If CfHem.Y > -udtSetting.LFDartLength Then
            FLDartPoint.Y = CfHem.Y + 0.5
        End If

        ' The princess front goes on layer 2 in its own colour.
        gActiveCAD.SetLayer(-1, 2)
        gActiveCAD.SetColor(-1, colUSFront)
        ' The same three cases by hem height as the plain front, but with no body-side switch.
        If FSideHem.Y = -udtSetting.HipDepth Then
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

                If FSideWaist.X < FSideHem.X Then
                    AddLineBP(FSideWaist, FSideHem)
                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                AddLineBP(FSideWaist, FSideHem)
            End If
        Else
            If FSideHem.Y > -udtSetting.HipDepth Then
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                    If FSideWaist.X < FSideHem.X Then
                        AddLineBP(FSideWaist, FSideHem)
                    ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        AddLineBP(FSideWaist, FSideHem)
                    Else
                        dpP1.X = FSideHem.X
                        dpP1.Y = FSideHem.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                Else
                    AddLineBP(FSideWaist, FSideHem)
                End If

            Else
                ' Hem below the hip line: curve or line from waist to hip, then a straight line
                ' down.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then


                    If FSideWaist.X < FSideHem.X Then
                        AddLineBP(FSideWaist, FSideHip)
                    ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        AddLineBP(FSideWaist, FSideHip)
                    Else
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                    End If
                Else
                    AddLineBP(FSideWaist, FSideHip)
                End If
                ' Straight segment from the side hip to the hem.
                AddLineBP(FSideHip, FSideHem)
            End If
        End If

        '   Put the hemline shapes center front and side
        SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHem)
        ' Only ULength 1 calls SeparatePieces for the front, with code 10 and an offset 4 below
        ' the waist at center front.
        If udtStyle.ULength = 1 Then
            dpP0.X = 0.0#
            dpP0.Y = -4.0#
            Call SeparatePieces(10, dpP0)
        End If

    End Sub

    '   Create back princess sheath skirt
    Friend Sub SheathPrincessStraightSkirtBack(ByRef BLDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)
        ' Mirrors the front princess: WaistFit 3 puts the hip and hem under the back waist point,
        ' at the hip depth and the finished length.
        If udtStyle.WaistFit = 3 Then
            BSideHip.X = BSideWaist.X
            BSideHip.Y = -udtSetting.HipDepth
            BSideHem.X = BSideWaist.X
            BSideHem.Y = -udtSetting.FinLength
        Else
            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = -udtSetting.HipDepth
        End If

        '   Get center and side hemline locations
        Dim CbHem As Point2d
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        BLDartPoint.X = BLDartPoint.X
        ' BLDartPoint is ByRef, so the caller's point gets the dart-length depth as its Y.
        BLDartPoint.Y = -udtSetting.LBDartLength
        BCenterHem.X = BLDartPoint.X
        BCenterHem.Y = CbHem.Y
        ' As on the front, a hem above the dart end moves the dart end to 0.5 above the hem.
        If CbHem.Y > -udtSetting.LBDartLength Then
            BLDartPoint.Y = CbHem.Y + 0.5
        End If

        ' The princess back goes on layer 3.
        gActiveCAD.SetLayer(-1, 3)
        gActiveCAD.SetColor(-1, colUSBack)
        '   Shape the side seam above the hip line
        If BSideHem.Y = -udtSetting.HipDepth Then

            ' Only WaistFit 1 and 2 can bow the seam when the hem lies on the hip line.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If BSideWaist.X > BSideHem.X Then
                    AddLineBP(BSideWaist, BSideHip)
                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            Else
                AddLineBP(BSideWaist, BSideHem)
            End If
        Else
            If BSideHem.Y > -udtSetting.HipDepth Then
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then

                    If BSideWaist.X > BSideHem.X Then
                        AddLineBP(BSideWaist, BSideHem)
                    ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                        AddLineBP(BSideWaist, BSideHem)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                Else
                    AddLineBP(BSideWaist, BSideHem)
                End If

            Else
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                ' When the hem is below the hip, the arc is used only if the waist is not right of
                ' the hip point and WaistFit is not 3, so WaistFit values other than 3 can also
                ' curve here.
                If BSideWaist.X > dpP1.X Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    If udtStyle.WaistFit = 3 Then
                        AddLineBP(BSideWaist, BSideHip)
                    Else
                        AddArcBP(BSideWaist, dpP1, BSideHip)
                    End If
                End If
                ' Straight segment from the back hip to the back hem.
                AddLineBP(BSideHip, BSideHem)
            End If
        End If

        '   Put the hemline shapes center back and side
        SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHem)
        ' The back pieces are separated for ULength 3 or 1 with code 11, at gdBackXOffset and 4
        ' below the waist.
        If udtStyle.ULength = 3 Or udtStyle.ULength = 1 Then
            dpP0.X = gdBackXOffset
            dpP0.Y = -4.0#
            Call SeparatePieces(11, dpP0)
        End If

    End Sub

End Module
