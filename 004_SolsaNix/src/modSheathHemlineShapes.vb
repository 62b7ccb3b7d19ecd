' Draws the hem ends of sheath dress, skirt and scarf-hem pattern pieces on the gActiveCAD layers,
' and works out how far below Y=0 each hem sits. GetDressWaistLength picks front and back hem
' depths and a hem allowance from the garment type, style text, upper length and casing setting;
' the drop-skirt routines call it and then place the centre and side hem corners. The shape
' routines set the module-level FrontFinLength or BackFinLength themselves, then reuse the shared
' scratch points dpP0–dpP2, P0–P5 and Int1, so those points carry nothing from one call to the
' next. Most front pieces run from centre front at X=0 toward negative X, and most back pieces
' from centre back at X=-gdBodyWidth toward X=0; the Right variants and body-side 1 casings go the
' other way. Negative depths place the hem below Y=0.
Option Strict Off
Option Explicit On
Friend Module modSheathHemlineShapes
    'Sheath Dress 
    Private SideFrontFinLength As Double, SideBackFinLength As Double
    ''' <summary>
    ''' Scratch points that each drawing routine fills in before it uses them.
    ''' </summary>
    Private dpP0 As modStructures.Point2d, dpP1 As modStructures.Point2d
    ''' <summary>
    ''' BackFinLength and HemAllowance are written by the back shape routines, and by
    ''' GetDressWaistLength when callers pass these fields; LDartPoint is the lowered dart tip for
    ''' the princess shapes; LegLength holds each length the princess shapes measure.
    ''' </summary>
    Private dpP2 As modStructures.Point2d, BackFinLength As Double, LDartPoint As modStructures.Point2d, LegLength As Double, HemAllowance As Double
    ''' <summary>
    ''' FSideHem and BSideHem are written only by the scarf hem routines, because the skirt panel
    ''' and drop-skirt routines take parameters of the same names that hide them; FrontFinLength is
    ''' the front hem depth that each front routine sets.
    ''' </summary>
    Private FSideHem As modStructures.Point2d, BSideHem As modStructures.Point2d, Int1 As modStructures.Point2d, P0 As modStructures.Point2d, P1 As modStructures.Point2d, P2 As modStructures.Point2d, P3 As modStructures.Point2d, P4 As modStructures.Point2d, P5 As modStructures.Point2d, FrontFinLength As Double
    ''' <summary>
    ''' The ByRef parameters hide the module fields of the same names, so the results reach the
    ''' module only when callers pass those fields, as the drop-skirt routines do. RaiseWaist cases
    ''' use the setting as it is, and the -FinLength cases drop the hem below Y=0. A branch that
    ''' assigns nothing leaves the caller's values: a bodysuit whose style is not Maillot, Bikini or
    ''' Tankini keeps its incoming depths.
    ''' </summary>
    Friend Sub GetDressWaistLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double, ByRef HemAllowance As Double)
        Select Case giGarmentType
            Case ProductConstants.gconBodysuit
                Select Case udtStyleText.UStyle
                    Case "Maillot"
                        Select Case udtStyle.ULength
                            Case UpperLengthConstants.gconWaistLength
                                FrontFinLength = udtSetting.RaiseWaist
                                BackFinLength = udtSetting.RaiseWaist
                            Case UpperLengthConstants.gconMidriff
                                FrontFinLength = 0.0#
                                SideFrontFinLength = 0.0#
                                BackFinLength = 0.0#
                                SideBackFinLength = 0.0#
                            Case Else
                                FrontFinLength = 0.0#
                                BackFinLength = 0.0#
                        End Select
                    Case "Bikini"
                        ' Bikini depends on the component being drawn: the all-designs view keeps
                        ' both depths at 0, and any single component uses RaiseWaist.
                        Select Case giComponentFlag
                            Case BikiniComponentConstants.gconAllDesigns
                                FrontFinLength = 0.0#
                                BackFinLength = 0.0#
                            Case Else
                                FrontFinLength = udtSetting.RaiseWaist
                                BackFinLength = udtSetting.RaiseWaist
                        End Select
                    Case "Tankini"
                        Select Case udtStyle.ULength
                            Case UpperLengthConstants.gconWaistLength
                                FrontFinLength = udtSetting.RaiseWaist
                                BackFinLength = udtSetting.RaiseWaist
                            Case UpperLengthConstants.gconMidriff
                                FrontFinLength = 0.0#
                                SideFrontFinLength = 0.0#
                                BackFinLength = 0.0#
                                SideBackFinLength = 0.0#
                            Case Else
                                ' Tankini at any other length puts the hem FinLength below Y=0.
                                FrontFinLength = -udtSetting.FinLength
                                BackFinLength = -udtSetting.FinLength
                        End Select
                End Select
                ' Every bodysuit style gets the seam allowance as its hem allowance, whichever
                ' length branch ran.
                HemAllowance = udtSetting.SeamAll
            Case ProductConstants.gconPants
                FrontFinLength = 0.0#
                BackFinLength = 0.0#
                HemAllowance = udtSetting.HemWidth
            ' The remaining garment types are sorted by style text; Fitting Leotard gets no depth
            ' and no hem allowance.
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Fitting Leotard"
                        FrontFinLength = 0.0#
                        BackFinLength = 0.0#
                        HemAllowance = 0.0#
                    Case "Leotard", "Bodysuit"
                        Select Case udtStyle.ULength
                            Case UpperLengthConstants.gconWaistLength
                                FrontFinLength = udtSetting.RaiseWaist
                                BackFinLength = udtSetting.RaiseWaist
                                HemAllowance = udtSetting.SeamAll
                            Case UpperLengthConstants.gconMidriff
                                FrontFinLength = 0.0#
                                BackFinLength = 0.0#
                                SideFrontFinLength = 0.0#
                                SideBackFinLength = 0.0#
                                HemAllowance = udtSetting.SeamAll
                            Case Else
                                FrontFinLength = 0.0#
                                BackFinLength = 0.0#
                                HemAllowance = 0.0#
                        End Select
                    Case "Sports Top", "Sport Bra"
                        FrontFinLength = udtSetting.RaiseWaist
                        BackFinLength = udtSetting.RaiseWaist
                        HemAllowance = udtSetting.SeamAll
                    Case Else
                        Select Case udtStyle.ULength
                            Case UpperLengthConstants.gconWaistLength
                                FrontFinLength = udtSetting.RaiseWaist
                                BackFinLength = udtSetting.RaiseWaist
                                HemAllowance = udtSetting.SeamAll
                            Case UpperLengthConstants.gconMidriff
                                FrontFinLength = 0.0#
                                BackFinLength = 0.0#
                                SideFrontFinLength = 0.0#
                                SideBackFinLength = 0.0#
                                HemAllowance = udtSetting.SeamAll
                            Case Else
                                FrontFinLength = -udtSetting.FinLength
                                BackFinLength = -udtSetting.FinLength
                                ' For dropped lengths the allowance follows the finish:
                                ' Sweatshirt, a hem shape above 1 or any hemline treatment take
                                ' SeamAll, and only a plain hem gets the full HemWidth turn-up.
                                Select Case udtStyleText.UStyle
                                    Case "Sweatshirt"
                                        HemAllowance = udtSetting.SeamAll
                                    Case Else
                                        If udtStyle.HemShape > 1 Then
                                            HemAllowance = udtSetting.SeamAll
                                        ElseIf udtStyle.HemlineTreatment > 0 Then
                                            HemAllowance = udtSetting.SeamAll
                                        Else
                                            HemAllowance = udtSetting.HemWidth
                                        End If
                                End Select
                        End Select
                End Select
        End Select
        ' A casing moves all four depths down by 2 plus the band width. The casing routines centre
        ' their markings on the same Y=-2. Example: a depth of -20 with WaistbandWidth 1 becomes
        ' -23.
        If udtStyle.Casing = True Then
            FrontFinLength = FrontFinLength - (2.0# + udtSetting.WaistbandWidth)
            BackFinLength = BackFinLength - (2.0# + udtSetting.WaistbandWidth)
            SideFrontFinLength = SideFrontFinLength - (2.0# + udtSetting.WaistbandWidth)
            SideBackFinLength = SideBackFinLength - (2.0# + udtSetting.WaistbandWidth)
        End If
    End Sub
    ''' <summary>
    ''' Draws the front princess hem: each dart leg ending at the hem, the straight hem from centre
    ''' front to the dart, its allowance box, and a two-arc side hem. The pattern layer uses
    ''' WaistRightDart and the seam layer WaistLeftDart, so both pieces that meet at the dart get
    ''' their leg. FHip is ByVal, so the relaxed-fit override stays local.
    ''' </summary>
    Friend Sub SheathPrincessCurvedHemShapeFront(ByVal DartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FHip As Double)
        Dim Hip As Double
        ' The centre-front extension deepens the whole front hem here, side curve included.
        FrontFinLength = -(udtSetting.FinLength + udtSetting.CfExtension)
        ' Hip widens the side corner by 0.5 unless the waist fit is relaxed.
        If udtStyle.WaistFit <> FitAllowanceConstants.gconRelaxed Then
            Hip = 0.5
        End If

        ' A relaxed fit takes the hip width from the side-waist X instead of the passed FHip.
        Select Case udtStyle.WaistFit
            Case FitAllowanceConstants.gconRelaxed
                FHip = System.Math.Abs(FSideWaist.X)
        End Select
        HemAllowance = udtSetting.SeamAll
        ' The dart tip is dropped to the lower dart length at the same X, and the hem depth is
        ' tested against it below.
        LDartPoint.X = DartPoint.X
        LDartPoint.Y = -udtSetting.LFDartLength
        ' Lines
        gActiveCAD.SetLayer(-1, LayerConstants.gconFrontPattern)
        gActiveCAD.SetColor(-1, colUFront)
        ' When the hem is no lower than the dart tip, the leg is cut where it meets the hem line
        ' and the tip is never drawn. Otherwise the whole leg is drawn, the tip is marked, and a
        ' vertical line runs from the tip down to the hem. Example: LFDartLength 5 and a hem at -4
        ' take the first branch.
        If FrontFinLength >= -udtSetting.LFDartLength Then
            P0.X = 0.0#
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            FindInt(WaistRightDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
        Else
            AddLineBP(WaistRightDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)
            dpP0.X = LDartPoint.X
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, LDartPoint)
        End If
        ' The straight hem covers only centre front to the dart X; the side part is drawn as arcs
        ' at the end.
        dpP0.X = 0.0#
        dpP0.Y = FrontFinLength
        dpP1.X = LDartPoint.X
        dpP1.Y = FrontFinLength

        DrawHemline(dpP0, dpP1)
        ' The allowance box starts SeamAll beyond the dart X toward the side, drops HemAllowance
        ' (equal to SeamAll here), then runs back to centre front.
        If udtSetting.SeamAll > 0.0# Then
            dpP0.X = LDartPoint.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = LDartPoint.X - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = LDartPoint.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = 0.0#
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If
        gActiveCAD.SetLayer(-1, LayerConstants.gconFrontSeam)
        gActiveCAD.SetColor(-1, colUSFront)
        ' Same dart cut as on the pattern layer, for the other leg.
        If FrontFinLength >= -udtSetting.LFDartLength Then
            P0.X = 0.0#
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            FindInt(WaistLeftDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
        Else
            AddLineBP(WaistLeftDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)
            dpP0.X = LDartPoint.X
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, LDartPoint)
        End If

        ' P0 lies a third of the corner-to-waist length from the hem corner (-(FHip+Hip), hem),
        ' and only the waist-to-P0 part of the side seam is drawn straight. P5 sits halfway
        ' between the corner and P0 and gives the height of the arcs' join point dpP2.
        dpP0.X = FSideWaist.X
        dpP0.Y = 0.0#
        dpP1.X = -(FHip + Hip)
        dpP1.Y = FrontFinLength
        LegLength = LINELENGTH(dpP0, dpP1)
        Locate(dpP1, dpP0, (LegLength / 3), P0)
        AddLineBP(dpP0, P0)
        LegLength = LINELENGTH(dpP1, P0)
        Locate(dpP1, dpP0, (LegLength / 2), P5)
        Locate(P0, dpP0, 0.5, P1)
        LinePt(P0, P1, 0.5, -gdRAngle, P2)

        ' P3 and P4 split the hem width into thirds. P3 then takes the dart X so the curve ends
        ' where the straight hem stopped, and P4 lends only its X to dpP2. Example: FHip 9 and Hip
        ' 0.5 give a width of 9.5 and P4.X of about -6.33.
        dpP0.X = 0.0#
        dpP0.Y = FrontFinLength
        dpP1.X = -(FHip + Hip)
        dpP1.Y = FrontFinLength
        LegLength = LINELENGTH(dpP0, dpP1)
        Locate(dpP0, dpP1, (LegLength / 3), P3)
        Locate(dpP0, dpP1, (LegLength / 3) * 2, P4)
        P3.X = LDartPoint.X
        dpP2.X = P4.X
        dpP2.Y = P5.Y

        ' The two arcs meet at dpP2. The first ends at the dart-line hem point, and its middle
        ' point lies 0.25 farther toward the side on the hem line. The second starts at P0, and
        ' its middle point lies 0.25 toward centre front at P0's height.
        dpP1.X = (P3.X) - 0.25
        dpP1.Y = FrontFinLength
        AddArcBP(dpP2, dpP1, P3)
        dpP1.X = (P0.X) + 0.25
        dpP1.Y = P0.Y
        AddArcBP(P0, dpP1, dpP2)
    End Sub
    ''' <summary>
    ''' Back version of the princess hem, laid out from centre back at X=-gdBodyWidth toward the
    ''' side corner at -(gdBodyWidth - BHip), with the X offsets reversed. It has no centre-back
    ''' extension, no relaxed-fit override and no 0.5 hip addition at the side corner. Its dart test
    ''' uses &gt; where the front uses &gt;=, so a hem exactly at the dart depth takes the full-dart
    ''' branch here.
    ''' </summary>
    Friend Sub SheathPrincessCurvedHemShapeBack(ByVal BUDartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal BHip As Double)
        Dim Hip As Double
        BackFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll
        LDartPoint.X = BUDartPoint.X
        LDartPoint.Y = -udtSetting.LBDartLength
        ' Lines
        gActiveCAD.SetLayer(-1, LayerConstants.gconBackPattern)
        gActiveCAD.SetColor(-1, colUBack)
        ' The pattern layer takes the WaistLeftDart leg and the seam layer later takes
        ' WaistRightDart, the reverse of the front.
        If BackFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            FindInt(WaistLeftDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
        Else
            AddLineBP(WaistLeftDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)
            dpP0.X = LDartPoint.X
            dpP0.Y = BackFinLength
            AddLineBP(dpP0, LDartPoint)
        End If

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = LDartPoint.X
        dpP1.Y = BackFinLength
        DrawHemline(dpP0, dpP1)
        ' The allowance box is offset SeamAll toward +X because the back side lies to the right of
        ' centre back.
        If udtSetting.SeamAll > 0.0# Then
            dpP0.X = LDartPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength
            dpP1.X = LDartPoint.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = LDartPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If
        gActiveCAD.SetLayer(-1, LayerConstants.gconBackSeam)
        gActiveCAD.SetColor(-1, colUSBack)
        If BackFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            FindInt(WaistRightDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
        Else
            AddLineBP(WaistRightDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)
            dpP0.X = LDartPoint.X
            dpP0.Y = BackFinLength
            AddLineBP(dpP0, LDartPoint)
        End If

        BSideWaist.X = BSideWaist.X
        ' Same third and half divisions of the side seam as the front, measured from the back side
        ' corner.
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        LegLength = LINELENGTH(BSideWaist, dpP1)
        Locate(dpP1, BSideWaist, (LegLength / 3), P0)
        AddLineBP(BSideWaist, P0)
        LegLength = LINELENGTH(dpP1, P0)
        Locate(dpP1, BSideWaist, (LegLength / 2), P5)
        Locate(P0, BSideWaist, 0.5, P1)
        LinePt(P0, P1, 0.5, gdRAngle, P2)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        LegLength = LINELENGTH(dpP0, dpP1)
        Locate(dpP0, dpP1, (LegLength / 3), P3)
        Locate(dpP0, dpP1, (LegLength / 3) * 2, P4)
        dpP2.X = P4.X
        dpP2.Y = P5.Y
        ' The arcs run from the dart-line hem point, with its middle point 0.25 toward the side,
        ' to dpP2, and from P0, with its middle point 0.25 toward centre back, to dpP2.
        dpP1.X = (LDartPoint.X) + 0.25
        dpP1.Y = BackFinLength
        dpP0.X = LDartPoint.X
        dpP0.Y = BackFinLength
        AddArcBP(dpP0, dpP1, dpP2)
        dpP1.X = (P0.X) - 0.25
        dpP1.Y = P0.Y
        AddArcBP(P0, dpP1, dpP2)
    End Sub
    ''' <summary>
    ''' Draws the hem and dart ends of the front princess skirt on three layers: side front
    ''' (FSideHem to FPanelHem), front seam (FPanelHem to FCenterHem) and front pattern (FCenterHem
    ''' to CfHem). Edges shared by two layers, such as FPanelHem to SideFLDartPoint, are drawn on
    ''' each. Dart legs and tip markings appear only for the front panel or the full component. The
    ''' hem length is totalled into gdFHemline.
    ''' </summary>
    Friend Sub SkirtFrontPrincessPanelHemShapes(ByRef CfHem As modStructures.Point2d, ByRef FCenterHem As modStructures.Point2d, ByRef FPanelHem As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef WaistLeftDart As modStructures.Point2d, ByRef SideWaistRightDart As modStructures.Point2d, ByRef SideWaistLeftDart As modStructures.Point2d, ByRef FLDartPoint As modStructures.Point2d, ByRef SideFLDartPoint As modStructures.Point2d, ByRef FSideHem As modStructures.Point2d)
        Dim CfExt As Double, P100Ext As Double, FPanelHemLength As Double
        ' P100Ext is what the rounded-halter case uses below.
        Call GetExtensions(P100Ext, CfExt)
        gActiveCAD.SetLayer(-1, LayerConstants.gconSideFrontSeam)
        gActiveCAD.SetColor(-1, colUSSFront)
        Select Case giComponentFlag
            Case UpperComponentConstants.gconFrontPanel, Components.constFull
                AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                FilledRectangleMarking(SideFLDartPoint)
            Case Else
        End Select
        AddLineBP(FPanelHem, SideFLDartPoint)
        ' A hemline treatment gets a plain line; without one, DrawHemline draws the hem edge.
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(FSideHem, FPanelHem)
        Else
            DrawHemline(FSideHem, FPanelHem)
        End If
        ' The side-front segment length seeds the gdFHemline total below.
        FPanelHemLength = LINELENGTH(FSideHem, FPanelHem)
        gActiveCAD.SetLayer(-1, LayerConstants.gconFrontSeam)
        gActiveCAD.SetColor(-1, colUSFront)
        ' For a rounded halter, the ByRef FCenterHem moves to X=P100Ext and FrontHemDepth lower.
        ' Later edges, the total and the caller all see the moved point.
        If udtStyle.FNeckline = nlRoundedHalter Then
            FCenterHem.X = P100Ext
            FCenterHem.Y = FCenterHem.Y - udtSetting.FrontHemDepth
        End If
        Select Case giComponentFlag
            Case UpperComponentConstants.gconFrontPanel, Components.constFull
                AddLineBP(SideWaistRightDart, SideFLDartPoint)
                AddLineBP(WaistLeftDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                FilledRectangleMarking(SideFLDartPoint)
            Case Else
        End Select
        AddLineBP(FCenterHem, FLDartPoint)
        AddLineBP(FPanelHem, SideFLDartPoint)
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(FPanelHem, FCenterHem)
        Else
            DrawHemline(FPanelHem, FCenterHem)
        End If
        ' gdFHemline is rebuilt here rather than added to: centre-panel plus side-front segment,
        ' with the front segment and gdFHemlineExt added below.
        gdFHemline = LINELENGTH(FPanelHem, FCenterHem) + FPanelHemLength

        gActiveCAD.SetLayer(-1, LayerConstants.gconFrontPattern)
        gActiveCAD.SetColor(-1, colUFront)
        Select Case giComponentFlag
            Case UpperComponentConstants.gconFrontPanel, Components.constFull
                AddLineBP(WaistRightDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)

            Case Else
        End Select
        AddLineBP(FCenterHem, FLDartPoint)

        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(CfHem, FCenterHem)
        Else
            DrawHemline(CfHem, FCenterHem)
        End If

        gdFHemline = gdFHemline + LINELENGTH(FCenterHem, CfHem) + gdFHemlineExt
        ' The straight hem allowance is drawn only with a seam allowance and a treatment text of
        ' None. This test reads the text, while the line-or-hemline choices above read the number.
        If udtSetting.SeamAll > 0.0# Then
            If udtStyleText.HemlineTreatment = "None" Then
                DrawStraightPrincessPanelFrontHemline(CfHem, FCenterHem, FPanelHem, FSideHem)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Back version with the same three-layer order, totalling gdBHemline. Darts follow the back
    ''' panel or full component, and there is no rounded-halter step.
    ''' </summary>
    Friend Sub SkirtBackPrincessPanelHemShapes(ByRef CbHem As modStructures.Point2d, ByRef BCenterHem As modStructures.Point2d, ByRef BPanelHem As modStructures.Point2d, ByRef WaistLeftDart As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef SideWaistRightDart As modStructures.Point2d, ByRef SideWaistLeftDart As modStructures.Point2d, ByRef BLDartPoint As modStructures.Point2d, ByRef SideBLDartPoint As modStructures.Point2d, ByRef BSideHem As modStructures.Point2d)
        Dim BSideHemLength As Double

        gActiveCAD.SetLayer(-1, LayerConstants.gconSideBackSeam)
        gActiveCAD.SetColor(-1, colUSSBack)
        Select Case giComponentFlag
            Case UpperComponentConstants.gconBackPanel, Components.constFull
                AddLineBP(SideBLDartPoint, SideWaistRightDart)
                FilledRectangleMarking(SideBLDartPoint)
            Case Else
        End Select
        AddLineBP(BPanelHem, SideBLDartPoint)
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(BSideHem, BPanelHem)
        Else
            DrawHemline(BSideHem, BPanelHem)
        End If
        ' The side-back segment length seeds gdBHemline.
        BSideHemLength = LINELENGTH(BSideHem, BPanelHem)
        gActiveCAD.SetLayer(-1, LayerConstants.gconBackSeam)
        gActiveCAD.SetColor(-1, colUSBack)
        Select Case giComponentFlag
            Case UpperComponentConstants.gconBackPanel, Components.constFull
                AddLineBP(SideBLDartPoint, SideWaistLeftDart)
                AddLineBP(BLDartPoint, WaistRightDart)
                FilledRectangleMarking(BLDartPoint)
                FilledRectangleMarking(SideBLDartPoint)
            Case Else
        End Select
        AddLineBP(BCenterHem, BLDartPoint)
        AddLineBP(BPanelHem, SideBLDartPoint)
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(BPanelHem, BCenterHem)
        Else
            DrawHemline(BPanelHem, BCenterHem)
        End If
        gdBHemline = LINELENGTH(BPanelHem, BCenterHem) + BSideHemLength
        gActiveCAD.SetLayer(-1, LayerConstants.gconBackPattern)
        gActiveCAD.SetColor(-1, colUBack)
        Select Case giComponentFlag
            Case UpperComponentConstants.gconBackPanel, Components.constFull
                AddLineBP(BLDartPoint, WaistLeftDart)
                FilledRectangleMarking(BLDartPoint)
            Case Else
        End Select
        AddLineBP(BCenterHem, BLDartPoint)
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(CbHem, BCenterHem)
        Else
            DrawHemline(CbHem, BCenterHem)
        End If
        ' Adds the centre-back segment and gdBHemlineExt to the panel segments summed above.
        gdBHemline = gdBHemline + LINELENGTH(BCenterHem, CbHem) + gdBHemlineExt
        If udtSetting.SeamAll > 0.0# Then
            If udtStyleText.HemlineTreatment = "None" Then
                DrawStraightPrincessPanelBackHemline(CbHem, BCenterHem, BPanelHem, BSideHem)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws a front hem that runs straight for the first third of the hip width, rises in two arcs
    ''' to the side, and ends with the side seam from FSideWaist down to the arcs' end. Example:
    ''' FinLength 20, CfExtension 1, FHip 9 and Hip 0.5 give a centre Y of -21 running straight to X
    ''' -3, a join at (-6.03, -18.5) and a side corner at (-9.5, -17).
    ''' </summary>
    Friend Sub SheathCurvedHemShapeFront(ByRef FSideWaist As modStructures.Point2d, ByVal FHip As Double)
        Dim Hip As Double
        FrontFinLength = -udtSetting.FinLength
        If udtStyle.WaistFit <> FitAllowanceConstants.gconRelaxed Then
            Hip = 0.5
        End If

        dpP0.X = 0.0#
        dpP0.Y = FrontFinLength - udtSetting.CfExtension
        dpP1.X = -(FHip / 3)
        dpP1.Y = FrontFinLength - udtSetting.CfExtension
        ' Each first arc's middle point lies 0.25 past its start on the same Y, continuing the
        ' straight run's direction.
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(FHip / 3)
        dpP0.Y = FrontFinLength - udtSetting.CfExtension
        dpP1.X = -(FHip / 3 + 0.25)
        dpP1.Y = FrontFinLength - udtSetting.CfExtension
        dpP2.X = -(FHip * 0.67)
        dpP2.Y = FrontFinLength + 1.5
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(FHip * 0.67)
        dpP0.Y = FrontFinLength + 1.5
        dpP1.X = -(FHip * 0.75)
        dpP1.Y = FrontFinLength + 2.0#
        ' The side corner sits 3 above FrontFinLength, so only the centre carries the CfExtension
        ' drop.
        dpP2.X = -(FHip + Hip)
        dpP2.Y = FrontFinLength + 3.0#
        AddArcBP(dpP0, dpP1, dpP2)
        dpP1.X = -(FHip + Hip)
        dpP1.Y = FrontFinLength + 3.0#
        AddLineBP(FSideWaist, dpP1)
    End Sub

    ''' <summary>
    ''' Back mirror of the curved hem, from centre back toward the side. BackFinLength already
    ''' includes CbExtension, and the centre is lowered by it again, so the centre sits at
    ''' -(FinLength + 2·CbExtension) and the side corner 3 above BackFinLength. Example: FinLength
    ''' 20 and CbExtension 1 put the centre at -22 and the side at -18.
    ''' </summary>
    Friend Sub SheathCurvedHemShapeBack(ByRef BSideWaist As modStructures.Point2d, ByRef BHip As Double)
        Dim Hip As Double
        BackFinLength = -(udtSetting.FinLength + udtSetting.CbExtension)
        If udtStyle.WaistFit <> FitAllowanceConstants.gconRelaxed Then
            Hip = 0.5
        End If

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth - BHip / 3)
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - BHip / 3)
        dpP0.Y = BackFinLength - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth - BHip / 3 - 0.25)
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        dpP2.X = -(gdBodyWidth - BHip * 0.67)
        dpP2.Y = BackFinLength + 1.5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(gdBodyWidth - BHip * 0.67)
        dpP0.Y = BackFinLength + 1.5
        dpP1.X = -(gdBodyWidth - BHip * 0.75)
        dpP1.Y = BackFinLength + 2.0#
        dpP2.X = -(gdBodyWidth - (BHip + Hip))
        dpP2.Y = BackFinLength + 3.0#
        AddArcBP(dpP0, dpP1, dpP2)
        dpP1.X = -(gdBodyWidth - (BHip + Hip))
        dpP1.Y = BackFinLength + 3.0#
        AddLineBP(BSideWaist, dpP1)
    End Sub
    ''' <summary>
    ''' Mirror of SheathCurvedHemShapeFront with positive X, for a front laid out to the right of
    ''' centre front. The numbers match with the sign of X flipped: the side corner is at (FHip+Hip,
    ''' FrontFinLength+3).
    ''' </summary>
    Friend Sub SheathCurvedRightHemShapeFront(ByRef FSideWaist As modStructures.Point2d, ByVal FHip As Double)
        Dim Hip As Double
        FrontFinLength = -udtSetting.FinLength
        If udtStyle.WaistFit <> FitAllowanceConstants.gconRelaxed Then
            Hip = 0.5
        End If
        dpP0.X = 0.0#
        dpP0.Y = FrontFinLength - udtSetting.CfExtension
        dpP1.X = (FHip / 3)
        dpP1.Y = FrontFinLength - udtSetting.CfExtension
        AddLineBP(dpP0, dpP1)
        dpP0.X = (FHip / 3)
        dpP0.Y = FrontFinLength - udtSetting.CfExtension
        dpP1.X = (FHip / 3 + 0.25)
        dpP1.Y = FrontFinLength - udtSetting.CfExtension
        dpP2.X = (FHip * 0.67)
        dpP2.Y = FrontFinLength + 1.5
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = (FHip * 0.67)
        dpP0.Y = FrontFinLength + 1.5
        dpP1.X = (FHip * 0.75)
        dpP1.Y = FrontFinLength + 2.0#
        dpP2.X = (FHip + Hip)
        dpP2.Y = FrontFinLength + 3.0#
        AddArcBP(dpP0, dpP1, dpP2)
        dpP1.X = (FHip + Hip)
        dpP1.Y = FrontFinLength + 3.0#
        AddLineBP(FSideWaist, dpP1)
    End Sub

    ''' <summary>
    ''' Mirror of SheathCurvedHemShapeBack with the side toward more negative X from centre back. As
    ''' there, CbExtension lowers the centre twice while the side corner sits 3 above BackFinLength.
    ''' </summary>
    Friend Sub SheathCurvedRightHemShapeBack(ByRef BSideWaist As modStructures.Point2d, ByRef BHip As Double)
        Dim Hip As Double
        BackFinLength = -(udtSetting.FinLength + udtSetting.CbExtension)

        If udtStyle.WaistFit <> FitAllowanceConstants.gconRelaxed Then
            Hip = 0.5
        End If

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth + BHip / 3)
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth + BHip / 3)
        dpP0.Y = BackFinLength - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth + BHip / 3 + 0.25)
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        dpP2.X = -(gdBodyWidth + BHip * 0.67)
        dpP2.Y = BackFinLength + 1.5
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(gdBodyWidth + BHip * 0.67)
        dpP0.Y = BackFinLength + 1.5
        dpP1.X = -(gdBodyWidth + BHip * 0.75)
        dpP1.Y = BackFinLength + 2.0#
        dpP2.X = -(gdBodyWidth + (BHip + Hip))
        dpP2.Y = BackFinLength + 3.0#
        AddArcBP(dpP0, dpP1, dpP2)
        dpP1.X = -(gdBodyWidth + (BHip + Hip))
        dpP1.Y = BackFinLength + 3.0#
        AddLineBP(BSideWaist, dpP1)
    End Sub

    ''' <summary>
    ''' Places the front drop-skirt hem corners after GetDressWaistLength refreshes the module
    ''' depths. Upper lengths 0, 1 and 4 put both corners on Y=0, and 2 and 3 use FrontFinLength.
    ''' Any other length leaves CfHem and FSideHem as passed in. In both handled cases the side
    ''' corner takes FSideHip's X.
    ''' </summary>
    Friend Sub CalcFrontDropSkirtHemline(ByRef CfHem As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, ByRef FSideHem As modStructures.Point2d)
        ' Passing the module fields lets the ByRef results update the shared depths and
        ' HemAllowance.
        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        'Calculate bottom of front
        Select Case udtStyle.ULength
            Case 0, 1, 4
                CfHem.X = 0.0#
                CfHem.Y = 0.0#
                FSideHem.X = FSideHip.X
                FSideHem.Y = 0.0#
            Case 2, 3
                CfHem.X = 0.0#
                CfHem.Y = FrontFinLength
                FSideHem.X = FSideHip.X
                FSideHem.Y = FrontFinLength
        End Select
    End Sub

    ''' <summary>
    ''' Back version, with centre back at X=-gdBodyWidth and BackFinLength for lengths 2 and 3.
    ''' </summary>
    Friend Sub CalcBackDropSkirtHemline(ByRef CbHem As modStructures.Point2d, ByRef BSideHip As modStructures.Point2d, ByRef BSideHem As modStructures.Point2d)
        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        'Calculate bottom of back
        Select Case udtStyle.ULength
            ' Lengths 0, 1 and 4 put the hem on Y=0, and 2 and 3 use the computed back length.
            Case 0, 1, 4
                CbHem.X = -gdBodyWidth
                CbHem.Y = 0.0#
                BSideHem.X = BSideHip.X
                BSideHem.Y = 0.0#
            Case 2, 3
                CbHem.X = -gdBodyWidth
                CbHem.Y = BackFinLength
                BSideHem.X = BSideHip.X
                BSideHem.Y = BackFinLength
        End Select
    End Sub
    ''' <summary>
    ''' Marks the front casing stitch lines: two lines centred on Y=-2 and WaistbandWidth+0.25
    ''' apart. Body side 1 draws toward +FChest, and any other value toward -FChest. Example:
    ''' WaistbandWidth 1 gives lines at Y -2.625 and -1.375.
    ''' </summary>
    Friend Sub DrawFrontWaistCasing(ByVal FChest As Double)
        Select Case giFBodySide
            Case 1
                dpP0.X = 0.0#
                dpP0.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = FChest
                dpP1.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
                dpP0.X = 0.0#
                dpP0.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = FChest
                dpP1.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
            Case Else
                dpP0.X = 0.0#
                dpP0.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = -FChest
                dpP1.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
                dpP0.X = 0.0#
                dpP0.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = -FChest
                dpP1.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
        End Select
    End Sub
    ''' <summary>
    ''' Back casing lines at the same heights, starting from centre back. Body side 1 runs toward
    ''' more negative X, to -(gdBodyWidth + BChest); any other value runs toward X=0, to
    ''' -(gdBodyWidth - BChest).
    ''' </summary>
    Friend Sub DrawBackWaistCasing(ByVal BChest As Double)
        Select Case giBBodySide
            Case 1
                dpP0.X = -gdBodyWidth
                dpP0.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = -(gdBodyWidth + BChest)
                dpP1.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = -(gdBodyWidth + BChest)
                dpP1.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = -(gdBodyWidth - BChest)
                dpP1.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = -(gdBodyWidth - BChest)
                dpP1.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
        End Select
    End Sub

    ''' <summary>
    ''' Draws a front scarf hem. The side seam angles from FSideWaist toward a point half the hip
    ''' circumference out and two thirds of the hem depth down, stopping FinLength along that line.
    ''' From that marked corner a vertical drops to the hem, and the hem runs back to centre front.
    ''' The hem end is saved in the module-level FSideHem.
    ''' </summary>
    Friend Sub ScarfHemFront(ByVal FSideWaist As modStructures.Point2d)
        FrontFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll
        Dim RWComponent As Double = udtSetting.RaiseWaist
        Dim FSideComponent As modStructures.Point2d
        FSideComponent.X = -(udtMeas.HipCir / 2)
        FSideComponent.Y = FrontFinLength * 0.67
        ' FSideComponent is both the aim point and the output, so after this call it holds the
        ' point FinLength from the side waist.
        Call Locate(FSideWaist, FSideComponent, udtSetting.FinLength, FSideComponent)
        FSideHem.X = FSideComponent.X
        FSideHem.Y = FrontFinLength
        AddLineBP(FSideWaist, FSideComponent)
        AddLineBP(FSideComponent, FSideHem)
        FilledRectangleMarking(FSideComponent)
        dpP0.X = 0.0#
        dpP0.Y = FrontFinLength
        AddLineBP(dpP0, FSideHem)
    End Sub

    Friend Sub ScarfHemBack(ByVal BSideWaist As modStructures.Point2d)
        ' This sets the module-level BackFinLength, so later routines see the back scarf length.
        BackFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll
        Dim BSideComponent As modStructures.Point2d
        ' This mirrors the front, measured from the centre back, using BackFinLength.
        BSideComponent.X = -(gdBodyWidth - (udtMeas.HipCir / 2))
        BSideComponent.Y = (BackFinLength * 0.67)
        ' As on the front, the aim point is overwritten with the point FinLength from the side
        ' waist, and BSideHem keeps the hem end for later routines.
        Call Locate(BSideWaist, BSideComponent, udtSetting.FinLength, BSideComponent)
        BSideHem.X = BSideComponent.X
        BSideHem.Y = BackFinLength
        AddLineBP(BSideWaist, BSideComponent)
        FilledRectangleMarking(BSideComponent)
        AddLineBP(BSideComponent, BSideHem)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, BSideHem)
    End Sub

End Module
