' Drafts the torso hem and the back of a sheath skirt with an action pleat or flared panel,
' choosing the routine from global style and setting values (udtStyle, udtSetting, giGarmentType).
' The torso routines only dispatch on HemShape and HemlineSweep to per-style hem routines. The
' side-waist routines store waist and side-seam lengths in globals. The skirt-back routines fill
' the module's shared point fields and BackFinLength and draw the seams and hem. They then hand
' the hem to SkirtBackActionPleatHemShapes or DrawFlaredActionPleatBackHemline. Each drawing pass
' sets a CAD layer and colour first, so the lines added after it go to that pair.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET

Module modGarmentLengths
    ''' <summary>
    ''' Scratch control point shared by the skirt routines for arcs, notches and curves; each use
    ''' overwrites it, so no value survives between calls.
    ''' </summary>
    Private dPP1 As modStructures.Point2d

    Private BSideHip As modStructures.Point2d
    Private BSideHem As modStructures.Point2d
    Private BCenterHem As modStructures.Point2d
    Private PleatSidePt As modStructures.Point2d
    Private CbHem As modStructures.Point2d

    ''' <summary>
    ''' Holds the side-seam length and is then reused for the hem-arc length in the flared back; it
    ''' is only meaningful within one call.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Back hem height, filled by GetShirtFinLength and later overwritten inside the flared
    ''' routine, so its value after a call depends on which skirt routine ran last.
    ''' </summary>
    Private BackFinLength As Double


    Friend Sub DrawTorsoFront(FArmDepth As modStructures.Point2d, ArmscyeTop As modStructures.Point2d)
        Dim dWaistPt As modStructures.Point2d
        ' Garment type 5 exits before any hem routine, and it adds the arm-depth-to-waist line
        ' only when WaistFit is 3. HemlineSweep values other than 1 or 2 (scalloped) draw nothing.
        Select Case giGarmentType
            Case Is = 5 'waist fitting
                dWaistPt.X = FArmDepth.X
                dWaistPt.Y = 0#
                If udtStyle.WaistFit = 3 Then AddLineBP(FArmDepth, dWaistPt)
                Exit Sub
        End Select

        ' HemShape 2 and 3 pick shirt-tail or pointed hems for sweep 1. Any other HemShape is
        ' treated as a straight contour, and sweep 2 always means a flared front.
        Select Case udtStyle.HemShape
            Case Is = 2
                Select Case udtStyle.HemlineSweep
                    Case Is = 1 'shirt and short tails
                        ShirtTailFront(FArmDepth, Math.Abs(FArmDepth.X), ArmscyeTop)
                    Case Is = 2 'flared
                        'fit waist flared Front
                        FlaredHemlineFront(FArmDepth)
                    Case Else
                        'fit waist scalloped

                End Select
            Case Is = 3
                Select Case udtStyle.HemlineSweep
                    Case Is = 1 'pointed
                        'fit waist pointed draw Front
                        WeskitHemlineFront(FArmDepth, ArmscyeTop)
                    Case Is = 2 ' flared
                        'fit waist suit Front
                        FlaredHemlineFront(FArmDepth)
                    Case Else
                        'fit waist scalloped

                End Select
            Case Else 'straight contour
                'fit waist hip straight Front
                Select Case udtStyle.HemlineSweep
                    Case Is = 1 ' straight
                        StraightHemlineFront(FArmDepth, ArmscyeTop)
                    Case Is = 2 ' flared
                        FlaredHemlineFront(FArmDepth)
                    Case Else
                        'fit waist scalloped

                End Select
        End Select
    End Sub

    Friend Sub DrawTorsoBack(BArmDepth As modStructures.Point2d)
        Dim dWaistPt As modStructures.Point2d
        ' Same gate as the front. The back has no HemShape 3 branch, so a pointed front falls into
        ' the straight or flared back here.
        Select Case giGarmentType
            Case Is = 5 'waist fitting
                dWaistPt.X = BArmDepth.X
                dWaistPt.Y = 0#
                If udtStyle.WaistFit = 3 Then AddLineBP(BArmDepth, dWaistPt)
                Exit Sub
        End Select

        Select Case udtStyle.HemShape
            Case Is = 2
                Select Case udtStyle.HemlineSweep
                    Case Is = 1 'shirt tails
                        ShirtTailBack(BArmDepth, Math.Abs(BArmDepth.X))
                    Case Is = 2 ' flared
                        'fit waist flared Back
                        FlaredHemlineBack(BArmDepth)
                End Select
            Case Else
                Select Case udtStyle.HemlineSweep
                    Case Is = 1
                        StraightHemlineBack(BArmDepth)
                    Case Is = 2
                        FlaredHemlineBack(BArmDepth)
                End Select
        End Select
    End Sub

    Friend Sub DrawGoredTorsoFront(FArmDepth As modStructures.Point2d, ArmscyeTop As modStructures.Point2d)
        Dim dWaistPt As modStructures.Point2d
        Select Case giGarmentType
            Case Is = 5 'waist fitting
                dWaistPt.X = FArmDepth.X
                dWaistPt.Y = 0#
                ' Unlike the ungored torso, the gored version draws the arm-depth-to-waist line
                ' for garment type 5 whatever the WaistFit value.
                AddLineBP(FArmDepth, dWaistPt)
                Exit Sub
        End Select

        ' The front waist point is offset half a unit outward; the back offsets by the same amount
        ' in the opposite X direction.
        dWaistPt.X = FArmDepth.X + (1 / 2)
        dWaistPt.Y = 0#
        Select Case udtStyle.HemShape
            Case Is = 2
                'fit waist shirt Front
                Select Case udtStyle.HemlineSweep
                    Case Is = 1 'shirt and short tails
                        GoredShirtTailFront(FArmDepth, ArmscyeTop)
                    Case Is = 2 'flared
                        'fit waist flared Front
                        GoredFlaredHemlineFront(FArmDepth)
                    Case Else
                        'fit waist scalloped

                End Select
            Case Is = 3
                Select Case udtStyle.HemlineSweep
                    Case Is = 1 'pointed
                        'fit waist pointed draw Front
                        WeskitGoredHemlineFront(FArmDepth, ArmscyeTop)
                    Case Is = 2
                        GoredFlaredHemlineFront(FArmDepth)
                    Case Else
                        'fit waist scalloped

                End Select
            Case Else 'straight contour
                'fit waist hip straight Front
                Select Case udtStyle.HemlineSweep
                    Case Is = 1
                        GoredStraightHemlineFront(FArmDepth, ArmscyeTop)
                    Case Is = 2
                        GoredFlaredHemlineFront(FArmDepth)
                    Case Else
                        'fit waist scalloped

                End Select
        End Select
    End Sub

    Friend Sub DrawGoredTorsoBack(BArmDepth As modStructures.Point2d)
        Dim dWaistPt As modStructures.Point2d
        Select Case giGarmentType
            Case Is = 5 'waist fitting
                dWaistPt.X = BArmDepth.X
                dWaistPt.Y = 0#
                AddLineBP(BArmDepth, dWaistPt)
                Exit Sub
        End Select
        dWaistPt.X = BArmDepth.X - (1 / 2)
        dWaistPt.Y = 0#
        Select Case udtStyle.HemShape
            Case Is = 2
                Select Case udtStyle.HemlineSweep
                    Case Is = 1 'shirt tails
                        GoredShirtTailBack(BArmDepth)
                    Case Is = 2 ' flared
                        'fit waist flared Back
                        GoredFlaredHemlineBack(BArmDepth)
                End Select
            Case Else
                'fit waist Back straight
                Select Case udtStyle.HemlineSweep
                    Case Is = 1
                        GoredStraightHemlineBack(BArmDepth)
                    Case Is = 2
                        GoredFlaredHemlineBack(BArmDepth)
                End Select
        End Select
    End Sub

    Friend Sub DrawLiningGoredTorsoFront(FArmDepth As modStructures.Point2d, ArmscyeTop As modStructures.Point2d)
        Dim dWaistPt As modStructures.Point2d
        dWaistPt.X = FArmDepth.X + (1 / 2)
        dWaistPt.Y = 0#
        ' Lining has no HemShape choice; only sweep 1 (straight) and 2 (flared) draw anything.
        Select Case udtStyle.HemlineSweep
            Case Is = 1 'straight bottom front
                LiningGoredStraightHemlineFront(FArmDepth, ArmscyeTop)
            Case Is = 2 'flared bottom front
                LiningGoredFlaredHemlineFront(FArmDepth)
        End Select
    End Sub

    ''' <summary>
    ''' FSideWaist is ByRef. With WaistFit 3 it is replaced by the arm-depth point, so callers then
    ''' see no waist suppression.
    ''' </summary>
    Friend Sub DrawFrontSideWaist(ByRef FSideWaist As modStructures.Point2d, FArmDepth As modStructures.Point2d, FrontFinLength As Double)
        Dim FrontFin As modStructures.Point2d
        If udtStyle.WaistFit = 3 Then 'no fitting
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y
        Else  ' apply waist to arm depth line
            AddLineBP(FArmDepth, FSideWaist)
            FrontFin.X = 0
            FrontFin.Y = FrontFinLength
            ' The front fin point sits at X = 0 and Y = FrontFinLength. The waist length is
            ' measured from there to the side waist, and the side-seam length from arm depth down
            ' to the side waist.
            gdFWaistLength = LINELENGTH(FrontFin, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
        End If
    End Sub
    ''' <summary>
    ''' The BackFinLength parameter hides the module field of the same name, so this routine never
    ''' reads or changes the shared value.
    ''' </summary>
    Friend Sub DrawBackSideWaist(ByRef BSideWaist As modStructures.Point2d, BArmDepth As modStructures.Point2d, BackFinLength As Double)
        Dim BackFin As modStructures.Point2d
        If udtStyle.WaistFit = 3 Then  'no fitting
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else  ' apply waist to arm depth line
            AddLineBP(BArmDepth, BSideWaist)
            ' The back's centre line lies at X = -gdBodyWidth, mirroring the front's X = 0.
            BackFin.X = -gdBodyWidth
            BackFin.Y = BackFinLength
            gdBWaistLength = LINELENGTH(BackFin, BSideWaist)
        End If
    End Sub

    ''' <summary>
    ''' With the waist on Y = 0 and the hip at Y = -HipDepth, the hem Y taken from BackFinLength
    ''' decides which side-seam shape is drawn.
    ''' </summary>
    Friend Sub SheathActionPleatStraightSkirtBack(MidBSideWaist As modStructures.Point2d, BSideWaist As modStructures.Point2d, BHip As Double)
        'This sub draws the back side of a straight skirt.
        Dim BsmHemShape As Double
        ' Called with the module's BackFinLength; every hem Y below is read from that field after
        ' this call.
        GetShirtFinLength(BackFinLength, BsmHemShape)
        If udtStyle.WaistFit = 3 Then 'no fitting
            BSideHip.X = BSideWaist.X
            BSideHip.Y = -udtSetting.HipDepth
            BSideHem.X = BSideWaist.X
            BSideHem.Y = BackFinLength
        Else ' waist measurement applied
            ' With waist fitting, the side hip moves in from the centre back by BHip. For example,
            ' gdBodyWidth 10 and BHip 9 give X = -1.
            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = -udtSetting.HipDepth
        End If
        ' The centre-back hem is raised or lowered by CbExtension. The centre hem inside the pleat
        ' shares that Y but takes the mid side-waist X.
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength - udtSetting.CbExtension
        ' Reassigned for every WaistFit value, so the side hem always hangs straight below the
        ' side hip at fin height.
        BSideHem.X = BSideHip.X
        BSideHem.Y = BackFinLength
        PleatSidePt.X = BSideHem.X
        ' The pleat point sits KickPleatHeight above the side hem. A box pleat ends the side seam
        ' there instead of at the hem.
        PleatSidePt.Y = BSideHem.Y + udtSetting.KickPleatHeight
        BCenterHem.X = MidBSideWaist.X
        BCenterHem.Y = CbHem.Y

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Only WaistFit 1, 2 and 3 draw a side seam. Any other value leaves the side open, but the
        ' hem is still drawn below.
        Select Case udtStyle.WaistFit
            Case 1, 2
                ' A hem at or above the lower dart end is first adjusted by CalcBackSideHemInt.
                ' The side then becomes a straight line when the waist lies right of the hem or
                ' within 0.1 of it, and otherwise a curve through a point 1/4 above the hem.
                If BSideHem.Y >= -udtSetting.LBDartLength Then
                    CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
                    If BSideWaist.X > BSideHem.X Then
                        AddLineBP(BSideWaist, BSideHip)
                    ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                        AddLineBP(BSideWaist, BSideHip)
                    Else
                        dPP1.X = BSideHem.X
                        dPP1.Y = BSideHem.Y + 1 / 4
                        AddArcBP(BSideWaist, dPP1, BSideHem)
                    End If
                Else
                    ' A hem exactly on the hip line skips the intersection step but uses the same
                    ' line-or-curve test.
                    If BSideHem.Y = -udtSetting.HipDepth Then
                        If BSideWaist.X > BSideHem.X Then
                            AddLineBP(BSideWaist, BSideHip)
                        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHip)
                        Else
                            dPP1.X = BSideHem.X
                            dPP1.Y = BSideHem.Y + 1 / 4
                            AddArcBP(BSideWaist, dPP1, BSideHem)
                        End If
                    Else
                        ' A hem between the hip line and the dart end takes the same
                        ' intersection-then-curve path as above.
                        If BSideHem.Y > -udtSetting.HipDepth Then
                            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
                            If BSideWaist.X > BSideHem.X Then
                                AddLineBP(BSideWaist, BSideHip)
                            ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                AddLineBP(BSideWaist, BSideHip)
                            Else
                                dPP1.X = BSideHem.X
                                dPP1.Y = BSideHem.Y + 1 / 4
                                AddArcBP(BSideWaist, dPP1, BSideHem)
                            End If
                        Else
                            ' A hem below the hip line gets two parts. First comes a curve from
                            ' waist to hip through a point 1/4 above the hip, or a straight line
                            ' if the waist lies right of that point. Then a straight drop from the
                            ' hip.
                            dPP1.X = BSideHip.X
                            dPP1.Y = BSideHip.Y + 1 / 4
                            If BSideWaist.X > dPP1.X Then
                                AddLineBP(BSideWaist, BSideHip)
                            Else
                                AddArcBP(BSideWaist, dPP1, BSideHip)
                            End If

                            ' The notch marks the hip, drawn toward a point 1/4 to the left of it.
                            dPP1.X = BSideHip.X - 1 / 4
                            dPP1.Y = BSideHip.Y
                            DrawNotch(BSideHip, dPP1)
                            If udtStyle.SsBoxPleat Then
                                AddLineBP(BSideHip, PleatSidePt)
                            Else
                                AddLineBP(BSideHip, BSideHem)
                            End If
                        End If
                    End If
                End If
            ' Without waist fitting, the side is one straight line from waist to the pleat point
            ' or the hem.
            Case 3
                If udtStyle.SsBoxPleat Then
                    AddLineBP(BSideWaist, PleatSidePt)
                Else
                    AddLineBP(BSideWaist, BSideHem)
                End If
        End Select

        ' Passes the points just computed; the hem routine's parameters hide the module fields of
        ' the same names.
        SkirtBackActionPleatHemShapes(CbHem, BCenterHem, MidBSideWaist, BSideHem)
    End Sub

    ''' <summary>
    ''' Swings the side seam outward by HemFlare and closes the panel with a curved hem. The error
    ''' handler reports failures under this method's name.
    ''' </summary>
    Friend Sub SheathActionPanelFlaredSkirtBack(MidBSideWaist As modStructures.Point2d, BSideWaist As modStructures.Point2d, BHip As Double)
        Dim dAngle As Double, BsmHemShape As Double
        Try
            GetShirtFinLength(BackFinLength, BsmHemShape)

            CbHem.X = -gdBodyWidth
            CbHem.Y = BackFinLength - udtSetting.CbExtension
            ' The side hem X matches the side hip X assigned further down.
            BSideHem.X = -(gdBodyWidth - BHip)
            BSideHem.Y = BackFinLength
            ' The hem Y values above were already taken from the fin length. BackFinLength is now
            ' reset to -FinLength and then shifted by CbExtension, so the curve's control point
            ' sits at the centre-back hem height.
            BackFinLength = -udtSetting.FinLength

            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = -udtSetting.HipDepth
            BCenterHem.X = MidBSideWaist.X
            BCenterHem.Y = CbHem.Y

            gActiveCAD.SetLayer(-1, 105)
            gActiveCAD.SetColor(-1, colUSBack)

            BackFinLength = BackFinLength - udtSetting.CbExtension
            dPP1.X = BSideWaist.X
            dPP1.Y = BCenterHem.Y
            ' The reference point lies straight below the side waist at centre-hem height.
            ' INCHtoRAD turns the HemFlare amount into an angle about the side waist.
            dAngle = INCHtoRAD(BSideWaist, dPP1, udtSetting.HemFlare)
            AddLineBP(MidBSideWaist, BCenterHem)
            LegLength = LINELENGTH(BSideHem, BSideWaist)
            ' LinePt keeps the original seam length and rotates the side hem by dAngle, so the
            ' flare does not shorten the side seam.
            LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSideWaist, BSideHem)
            ' The control point lies 3 units right of the centre hem, which bends the hem curve
            ' between the flared side hem and the centre hem.
            dPP1.X = BCenterHem.X + 3
            dPP1.Y = BackFinLength
            If udtStyle.HemlineTreatment > 0 Then
                AddArcBP(BSideHem, dPP1, BCenterHem)
            Else
                DrawHemlineCurve(BSideHem, dPP1, BCenterHem)
            End If
            ' LegLength now holds the hem-curve length rather than the seam length, and it feeds
            ' gdBHemline below.
            LegLength = LENGTHOFARC(BSideHem, dPP1, BCenterHem)
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            ' The pleat centre line is drawn again on the upper-back layer so the panel appears on
            ' both layers.
            AddLineBP(MidBSideWaist, BCenterHem)
            If udtStyle.HemlineTreatment > 0 Then
                AddLineBP(CbHem, BCenterHem)
            Else
                DrawHemline(CbHem, BCenterHem)
            End If

            ' The total back hem is the straight centre-back hem piece plus the curved panel hem
            ' plus gdBHemlineExt.
            gdBHemline = LINELENGTH(CbHem, BCenterHem) + LegLength + gdBHemlineExt
            If udtSetting.SeamAll > 0 And udtStyle.HemlineTreatment = 0 Then
                DrawFlaredActionPleatBackHemline(CbHem, BCenterHem, BSideWaist, BSideHem)
            End If
        Catch ex As Exception
            Dim strProcName As String
            strProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the pleat centre line and the hem on the pleat layer (105), then repeats the centre
    ''' line and adds the centre-back hem on layer 104.
    ''' </summary>
    Friend Sub SkirtBackActionPleatHemShapes(CbHem As modStructures.Point2d, BCenterHem As modStructures.Point2d, MidBSideWaist As modStructures.Point2d, BSideHem As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        AddLineBP(BCenterHem, MidBSideWaist)
        ' A nonzero CbExtension makes the panel hem an arc through a point 1/4 right of the centre
        ' hem. That arc length plus gdHemLength and gdBHemlineExt is stored as the back hem.
        If udtSetting.CbExtension <> 0 Then
            dPP1.X = BCenterHem.X + 1 / 4
            dPP1.Y = BCenterHem.Y
            AddArcBP(BCenterHem, dPP1, BSideHem)
            gdBHemline = LENGTHOFARC(BCenterHem, dPP1, BSideHem) + gdHemLength + gdBHemlineExt

        Else
            ' A positive HemlineTreatment draws a plain line; zero uses the hemline style.
            If udtStyle.HemlineTreatment > 0 Then
                AddLineBP(BSideHem, BCenterHem)
            Else
                DrawHemline(BSideHem, BCenterHem)
            End If
        End If

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        AddLineBP(BCenterHem, MidBSideWaist)

        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(CbHem, BCenterHem)
        Else
            DrawHemline(CbHem, BCenterHem)
        End If

        ' Here the hem treatment is tested by its text value "None", while the flared routine
        ' tests the numeric value for 0.
        If udtSetting.SeamAll > 0 And udtStyleText.HemlineTreatment = "None" Then
            DrawStraightActionPleatBackHemline(CbHem, BSideHem, BCenterHem)
        End If

        ' Without a centre back extension, the recorded value is the straight side-hem to
        ' centre-back distance plus gdBHemlineExt.
        If udtSetting.CbExtension = 0 Then gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt
    End Sub

    ''' <summary>
    ''' Draws the seam-allowance and hem-turn outlines for the flared panel. giComponentFlag 1 uses
    ''' the upper layers 104 and 105, and 5 uses the lining layers 112 and 113. Other values keep
    ''' the current layer.
    ''' </summary>
    Friend Sub DrawFlaredActionPleatBackHemline(CbHem As modStructures.Point2d, CenterHem As modStructures.Point2d,
        SideWaist As modStructures.Point2d, SideHem As modStructures.Point2d)

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
            Case 5
                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)
        End Select

        ' The hem turn drops each point by HemWidth, and the seam allowance shifts by SeamAll. For
        ' example, SeamAll 0.5, HemWidth 1.5 and centre hem (-4, -20) give CenterSeam (-3.5,
        ' -21.5) and CenterHem2 (-3.5, -20).
        Dim CbSide As modStructures.Point2d
        CbSide.X = CbHem.X
        CbSide.Y = CbHem.Y - udtSetting.HemWidth
        Dim CenterSeam As modStructures.Point2d
        CenterSeam.X = CenterHem.X + udtSetting.SeamAll
        CenterSeam.Y = CenterHem.Y - udtSetting.HemWidth
        Dim CenterHem2 As modStructures.Point2d
        CenterHem2.X = CenterHem.X + udtSetting.SeamAll
        CenterHem2.Y = CenterHem.Y
        DrawHemline(CbSide, CenterSeam)
        DrawHemline(CenterHem2, CenterSeam)

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
            Case 5
                gActiveCAD.SetLayer(-1, 113)
                gActiveCAD.SetColor(-1, colLSBack)
        End Select

        ' Mirrors the allowance to the other side of the centre hem; CenterHem2 is reused and now
        ' lies at (-4.5, -20) in the example above.
        Dim CenterSeam2 As modStructures.Point2d
        CenterSeam2.X = CenterHem.X - udtSetting.SeamAll
        CenterSeam2.Y = CenterHem.Y - udtSetting.HemWidth
        CenterHem2.X = CenterHem.X - udtSetting.SeamAll
        CenterHem2.Y = CenterHem.Y
        AddLineBP(CenterSeam2, CenterHem2)

        ' CbSide and CenterSeam are reused as outputs. Each is located SeamAll along the side seam
        ' from one end, then turned by plus or minus gdRAngle to sit off the flared side seam.
        Locate(SideHem, SideWaist, udtSetting.SeamAll, CbSide)
        LinePt(SideHem, CbSide, udtSetting.SeamAll, -gdRAngle, CbSide)
        Locate(SideWaist, SideHem, udtSetting.SeamAll, CenterSeam)
        LinePt(SideWaist, CenterSeam, udtSetting.SeamAll, gdRAngle, CenterSeam)
        Dim tempSeamBop As modStructures.Point2d
        ' A negative HemWidth makes Locate work in the opposite direction from CbSide toward
        ' CenterSeam, ending the hem-turn line on the offset side seam.
        Locate(CbSide, CenterSeam, -udtSetting.HemWidth, tempSeamBop)
        DrawHemline(CbSide, tempSeamBop)
        dPP1.X = CenterHem.X
        dPP1.Y = CenterHem.Y - udtSetting.HemWidth
        ' The curve joins the mirrored centre allowance to that point through the centre hem
        ' lowered by HemWidth.
        DrawHemlineCurve(CenterSeam2, dPP1, tempSeamBop)
    End Sub

End Module
