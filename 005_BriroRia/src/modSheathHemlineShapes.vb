' Draws hem-area outlines for skirt and shirt pattern pieces onto the active CAD drawing. Each
' routine selects a layer and colour for one piece, then adds lines, dart-point markers and
' hemlines. The skirt princess-panel routines also build up the running hem totals gdFHemline and
' gdBHemline. Front pieces are placed from X = 0 and back pieces from X = -gdBodyWidth, with
' lengths negated so that hems sit below Y = 0. Module-level points act as shared scratch, so each
' routine sets every value it reads before using it.
Imports System.Math
Imports CADEngineCameo.NET
Friend Module modSheathHemlineShapes

#Region "Shirt Top"
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double

    ''' <summary>
    ''' Scratch points reused by every routine; values left over from one call are not relied on by
    ''' the next.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d

    ''' <summary>
    ''' Finished lengths stored as negative Y values, so the hem lies below the waist line at Y = 0.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double
    ''' <summary>
    ''' Lower end of the back dart, placed at the dart's X and at depth LBDartLength below the
    ''' waist.
    ''' </summary>
    Private LDartPoint As Point2d
    Private HemAllowance As Double
    Private LegLength As Double
    ''' <summary>
    ''' Set by the scarf routines; in the skirt front routine the FSideHem parameter hides this
    ''' field.
    ''' </summary>
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private FArmDepth As Point2d
    Private Int1 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P4 As Point2d
    Private P5 As Point2d

    ''' <summary>
    ''' Draws both legs of the lower back dart on two layers, then the hem and a curved shirt-tail
    ''' edge that runs from the side seam to the hem at the dart's X.
    ''' </summary>
    Friend Sub SheathShirtTailCurvedHemShapeBack(ByRef BUDartPoint As Point2d, _
                                                 ByRef WaistRightDart As Point2d, _
                                                 ByRef WaistLeftDart As Point2d, _
                                                 ByRef BSideWaist As Point2d, _
                                                 ByRef BHip As Double)

        BackFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll
        LDartPoint.X = BUDartPoint.X
        LDartPoint.Y = -udtSetting.LBDartLength  'changed from FinLength

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Both values are negative, so this holds when the finished length is shorter than the
        ' dart. The dart leg is then cut off where it crosses the hem line, and no dart point is
        ' marked.
        If BackFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            FindInt(WaistLeftDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
        Else
            ' Otherwise the full dart leg is drawn, its point is marked, and a vertical line drops
            ' from the dart point to the hem.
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
        ' With a seam allowance, the hem is boxed in: a line drops by HemAllowance at SeamAll past
        ' the dart X, then runs back to centre back. HemAllowance equals SeamAll here.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = LDartPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength
            dpP1.X = LDartPoint.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemline(dpP0, dpP1)
            dpP0.X = LDartPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemline(dpP0, dpP1)
        End If

        ' Same dart test repeated for the right dart leg on the second back layer, so each piece
        ' gets its own copy of the dart.
        gActiveCAD.SetLayer(-1, 105)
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

        ' Side seam meets the hem at BHip in from centre back; for example, gdBodyWidth 50 and
        ' BHip 24 give X = -26.
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        LegLength = LINELENGTH(BSideWaist, dpP1)

        ' Only the upper part of the side seam is drawn straight, from BSideWaist to P0. P0 is
        ' placed with Locate a third of the seam length from the hem point.
        Locate(dpP1, BSideWaist, (LegLength / 3), P0)
        AddLineBP(BSideWaist, P0)
        LegLength = LINELENGTH(dpP1, P0)
        ' P5 is set halfway along the remaining lower section between the hem point and P0; its Y
        ' becomes the end height of the curve.
        Locate(dpP1, BSideWaist, (LegLength / 2), P5)
        Locate(P0, BSideWaist, 0.5, P1)
        LinePt(P0, P1, 0.5, gdRAngle, P2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        ' This length equals BHip, because both points lie on the hem line.
        LegLength = LINELENGTH(dpP0, dpP1)

        Locate(dpP0, dpP1, (LegLength / 3), P3)
        ' P4 lies two thirds of BHip in from centre back; with BHip 24, that is X = -50 + 16 = -34
        ' in the example above.
        Locate(dpP0, dpP1, (LegLength / 3) * 2, P4)

        dpP2.X = P4.X
        dpP2.Y = P5.Y
        ' A point 0.25 past the dart X along the hem gives the arc a hem-level start direction.
        dpP1.X = LDartPoint.X + 0.25
        dpP1.Y = BackFinLength
        dpP0.X = LDartPoint.X
        dpP0.Y = BackFinLength
        AddLineBP(P0, dpP2)
        ' The curve runs from the dart's hem point to dpP2, and the straight line from P0 to dpP2
        ' joins it to the side seam.
        AddArcBP(dpP0, dpP1, dpP2)
    End Sub

  
  
    ''' <summary>
    ''' Draws the side panel, centre panel and centre front on their own layers, each ending in a
    ''' hem. Sums their hem widths into gdFHemline. FCenterHem is ByRef and may be moved for
    ''' neckline 29.
    ''' </summary>
    Friend Sub SkirtFrontPrincessPanelHemShapes(ByRef CfHem As Point2d, ByRef FCenterHem As Point2d, _
                                ByRef FPanelHem As Point2d, ByRef WaistRightDart As Point2d, _
                                ByRef WaistLeftDart As Point2d, ByRef SideWaistRightDart As Point2d, _
                                ByRef SideWaistLeftDart As Point2d, ByRef FLDartPoint As Point2d, _
                                ByRef SideFLDartPoint As Point2d, ByRef FSideHem As Point2d)

        Dim FrontNeckSpike As Double
        Dim BackNeckSpike As Double

        Dim FHemPanelLength As Double

        ' Set neck extensions to zero
        ' Used to calculate hem length from hem panel to centre front
        FrontNeckSpike = 0#
        BackNeckSpike = 0#

        ' Spikes start at zero so that they stay zero unless GetExtensions sets them.
        ' FrontNeckSpike later becomes the X of the centre hem and closure line.
        GetExtensions(FrontNeckSpike, BackNeckSpike)

        ' Garment types 2 and 4 always use the upper layers. Types 3 and 8 choose upper or lower
        ' by component flag. Other combinations keep whichever layer was last set.
        Select Case giGarmentType
            Case 2, 4
                gActiveCAD.SetLayer(-1, 103)
                gActiveCAD.SetColor(-1, colUSSFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 3
                        gActiveCAD.SetLayer(-1, 103)
                        gActiveCAD.SetColor(-1, colUSSFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 110)
                        gActiveCAD.SetColor(-1, colLSSFront)
                End Select
        End Select

        ' The side dart leg and its marker are drawn only for component flags 1 and 3.
        Select Case giComponentFlag
            Case 1, 3 'To leave box pleat for back panel
                AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                FilledRectangleMarking(SideFLDartPoint)
        End Select

        ' draw the front waist to hem line
        AddLineBP(FPanelHem, SideFLDartPoint)

        ' A hemline treatment above zero gets a plain edge line; at zero, DrawHemline is used.
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(FSideHem, FPanelHem)
        Else
            ' otherwise draw hemline
            DrawHemline(FSideHem, FPanelHem)
        End If

        ' Side panel hem width, kept so that it can be added to the centre panel hem below.
        FHemPanelLength = LINELENGTH(FSideHem, FPanelHem)

        Select Case giGarmentType
            Case 2, 4
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 3
                        gActiveCAD.SetLayer(-1, 102)
                        gActiveCAD.SetColor(-1, colUSFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 109)
                        gActiveCAD.SetColor(-1, colLSFront)
                End Select
        End Select

        ' For neckline 29, the centre hem point moves to the neck spike X and drops by
        ' FrontHemDepth. Later lines and the caller both see the moved point.
        If udtStyle.FNeckline = 29 Then
            FCenterHem.X = FrontNeckSpike
            FCenterHem.Y = FCenterHem.Y - udtSetting.FrontHemDepth
        End If

        Select Case giComponentFlag
            Case 1, 3 'To leave box pleat for back panel
                AddLineBP(SideWaistRightDart, SideFLDartPoint)
                AddLineBP(WaistLeftDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                FilledRectangleMarking(SideFLDartPoint)
        End Select

        AddLineBP(FCenterHem, FLDartPoint)
        ' The panel seam is drawn again so that the centre panel layer has its own copy of the
        ' shared edge.
        AddLineBP(FPanelHem, SideFLDartPoint)
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(FPanelHem, FCenterHem)
        Else
            DrawHemline(FPanelHem, FCenterHem)
        End If

        ' gdFHemline is reset here as centre panel hem plus side panel hem; the centre front
        ' segment is added later.
        gdFHemline = LINELENGTH(FPanelHem, FCenterHem) + FHemPanelLength

        Select Case giGarmentType
            Case 2, 4
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 3
                        gActiveCAD.SetLayer(-1, 100)
                        gActiveCAD.SetColor(-1, colUFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                End Select
        End Select

        Select Case giComponentFlag
            Case 1, 3 'To leave box pleat for back panel
                AddLineBP(WaistRightDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
        End Select

        If udtStyle.SsBoxPleat Then
            DrawSkirtFrontSsBoxPleat(FLDartPoint, FCenterHem)
        Else
            AddLineBP(FCenterHem, FLDartPoint)
        End If

        ' Closure 11 draws a vertical edge up to the waist at the spike X, plus a short link down
        ' to CfHem's height, instead of a hemline.
        Select Case udtStyle.UClosure
            Case 11
                dpP0.X = FrontNeckSpike
                dpP0.Y = 0
                AddLineBP(FCenterHem, dpP0)
                dpP0.X = FCenterHem.X
                dpP0.Y = CfHem.Y
                AddLineBP(dpP0, FCenterHem)
            Case Else
                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(CfHem, FCenterHem)
                Else
                    DrawHemline(CfHem, FCenterHem)
                End If
        End Select

        ' The centre front segment length is added even in the closure 11 case, together with
        ' gdFHemlineExt.
        gdFHemline = gdFHemline + LINELENGTH(FCenterHem, CfHem) + gdFHemlineExt

        ' Straight hem allowances are drawn only with a seam allowance and a hemline treatment
        ' named "None".
        If udtSetting.SeamAll > 0 Then
            If udtStyleText.HemlineTreatment = "None" Then
                DrawStraightPrincessPanelFrontHemline(CfHem, FCenterHem, FPanelHem, FSideHem)
            End If
        End If

        If udtStyle.FKickPleat Then DrawFrontKickPleat(0)

    End Sub


    ''' <summary>
    ''' Back counterpart of the front routine, using layers 106/114, 105/113 and 104/112. There is
    ''' no neckline shift, closure or kick pleat; the total goes to gdBHemline.
    ''' </summary>
    Friend Sub SkirtBackPrincessPanelHemShapes(ByRef CbHem As Point2d, ByRef BCenterHem As Point2d, _
            ByRef BPanelHem As Point2d, ByRef WaistLeftDart As Point2d, _
            ByRef WaistRightDart As Point2d, ByRef SideWaistRightDart As Point2d, _
            ByRef SideWaistLeftDart As Point2d, ByRef BLDartPoint As Point2d, _
            ByRef SideBLDartPoint As Point2d, ByRef BSideHem As Point2d)

        Select Case giGarmentType
            Case 2, 4
                gActiveCAD.SetLayer(-1, 106)
                gActiveCAD.SetColor(-1, colUSSBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 3
                        gActiveCAD.SetLayer(-1, 106)
                        gActiveCAD.SetColor(-1, colUSSBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 114)
                        gActiveCAD.SetColor(-1, colLSSBack)
                End Select
        End Select
        Select Case giComponentFlag
            Case 1, 3 'To leave box pleat for back panel
                AddLineBP(SideBLDartPoint, SideWaistRightDart)
                FilledRectangleMarking(SideBLDartPoint)
        End Select
        AddLineBP(BPanelHem, SideBLDartPoint)
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(BSideHem, BPanelHem)
        Else
            DrawHemline(BSideHem, BPanelHem)
        End If
        ' Side back panel hem width, added to the centre back panel hem below.
        Dim BHemPanelLength As Double = LINELENGTH(BSideHem, BPanelHem)

        Select Case giGarmentType
            Case 2, 4
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 3
                        gActiveCAD.SetLayer(-1, 105)
                        gActiveCAD.SetColor(-1, colUSBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 113)
                        gActiveCAD.SetColor(-1, colLSBack)
                End Select
        End Select
        Select Case giComponentFlag
            Case 1, 3 'To leave box pleat for back panel
                AddLineBP(SideBLDartPoint, SideWaistLeftDart)
                AddLineBP(BLDartPoint, WaistRightDart)
                FilledRectangleMarking(BLDartPoint)
                FilledRectangleMarking(SideBLDartPoint)
        End Select
        AddLineBP(BCenterHem, BLDartPoint)
        ' The shared panel seam is repeated so that the centre back panel layer has its own copy.
        AddLineBP(BPanelHem, SideBLDartPoint)
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(BPanelHem, BCenterHem)
        Else
            DrawHemline(BPanelHem, BCenterHem)
        End If

        gdBHemline = LINELENGTH(BPanelHem, BCenterHem) + BHemPanelLength
        Select Case giGarmentType
            Case 2, 4
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 3
                        gActiveCAD.SetLayer(-1, 104)
                        gActiveCAD.SetColor(-1, colUBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                End Select
        End Select
        Select Case giComponentFlag
            Case 1, 3 'To leave box pleat for back panel
                AddLineBP(BLDartPoint, WaistLeftDart)
                FilledRectangleMarking(BLDartPoint)
        End Select
        AddLineBP(BCenterHem, BLDartPoint)
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(CbHem, BCenterHem)
        Else
            DrawHemline(CbHem, BCenterHem)
        End If

        ' The running back hem total ends with the centre back segment plus gdBHemlineExt.
        gdBHemline = gdBHemline + LINELENGTH(BCenterHem, CbHem) + gdBHemlineExt
        If udtSetting.SeamAll > 0 Then
            If udtStyleText.HemlineTreatment = "None" Then
                DrawStraightPrincessPanelBackHemline(CbHem, BCenterHem, BPanelHem, BSideHem)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the front side seam as two straight pieces, waist to hip and hip to hem, plus the hem
    ''' line from centre front. The result is left in the FSideHem field.
    ''' </summary>
    Friend Sub ScarfHemFront(ByVal FSideWaist As Point2d)

        FrontFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll

        Dim RaiseWaist2 As Double = udtSetting.RaiseWaist
        Dim FSideHip As Point2d

        ' A first guess at the hip: half the hip circumference out, at 0.67 of the finished length
        ' down. With HipCir 100 and FinLength 60, this is (-50, -40.2).
        FSideHip.X = -(udtMeas.HipCir / 2)
        FSideHip.Y = FrontFinLength * 0.67
        ' The guess only gives a direction: Locate then sets the hip point along the line from the
        ' side waist toward it, using FinLength as the distance.
        Locate(FSideWaist, FSideHip, udtSetting.FinLength, FSideHip)
        ' The hem point lies straight below the hip, so the lower side seam is vertical.
        FSideHem.X = FSideHip.X
        FSideHem.Y = FrontFinLength
        AddLineBP(FSideWaist, FSideHip)
        AddLineBP(FSideHip, FSideHem)
        FilledRectangleMarking(FSideHip)

        dpP0.X = 0
        dpP0.Y = FrontFinLength
        AddLineBP(dpP0, FSideHem)
    End Sub

    ''' <summary>
    ''' Back mirror of ScarfHemFront, measured from centre back at -gdBodyWidth; the result is left
    ''' in the BSideHem field.
    ''' </summary>
    Friend Sub ScarfHemBack(ByVal BSideWaist As Point2d)

        BackFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll

        Dim BSideHip As Point2d
        ' The hip is half the hip circumference in from centre back. With gdBodyWidth 110 and
        ' HipCir 100, X = -60.
        BSideHip.X = -(gdBodyWidth - udtMeas.HipCir / 2)
        BSideHip.Y = BackFinLength * 0.67
        Locate(BSideWaist, BSideHip, udtSetting.FinLength, BSideHip)
        BSideHem.X = BSideHip.X
        BSideHem.Y = BackFinLength
        AddLineBP(BSideWaist, BSideHip)
        FilledRectangleMarking(BSideHip)
        AddLineBP(BSideHip, BSideHem)

        ' The hem runs from centre back at hem depth to the side hem point.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, BSideHem)

    End Sub
#End Region

End Module
