''' <summary>
''' Draws sheath skirt pattern pieces into the active CAD drawing: left and right front panels with
''' side seams, hemlines and hem allowances, and a back panel with an action pleat in straight or
''' flared form. All routines share the module-level points, so each call overwrites the scratch
''' points dpP0, dpP1, P0 and P1 and the side and hem points left by earlier calls. The front
''' routines turn their side points about a dart point by the given angle. They then choose a
''' straight line or an arc for the side seam, depending on where the hem falls against the dart
''' length and hip depth, and draw the hem and its allowance. DrawSheathActionPleatBackSkirt chooses
''' the straight or flared back from the garment type and hemline sweep. Lengths below the waist are
''' held as negative Y, such as -FinLength for the hem and -HipDepth for the hip.
''' </summary>
Module modSheathSkirts

    ''' <summary>
    ''' Module-wide points shared by every routine below and rewritten on each call; some parameters
    ''' and locals (dAngle, FSideWaist, BHip, CbHem) hide the field of the same name inside their
    ''' routine.
    ''' </summary>
    Dim PleatSidePt, FDartPt, BDartPt As Point2d, FCenterHem As Point2d, BCenterHem As Point2d
    Dim SideFrontHem As Point2d, SideBackHem As Point2d, FSideWaist As Point2d
    Dim dpP0 As Point2d, dpP1 As Point2d, FLDartPoint As Point2d, BLDartPoint As Point2d
    Dim FMidHip As Point2d, BMidHip As Point2d, FSideHip As Point2d
    ''' <summary>
    ''' Finish lengths are stored as negative Y offsets below the waist, so a finish length of 24 is
    ''' held as -24; LegLength is reused both for rotation distances and for an arc length.
    ''' </summary>
    Dim BackFinLength As Double, HemAllowance As Double, LegLength As Double, FWaist As Double
    Dim CfHem, CbHem As Point2d, dAngle As Double
    ''' <summary>
    ''' FrontFinLength and SideHem are written by both front routines; FHip and BHip are filled by
    ''' GetHip.
    ''' </summary>
    Dim SideHem, FSideHem, SideHip, BSideHem, BSideHip, P0, P1 As Point2d, FrontFinLength, FHip, BHip As Double, BWaist As Double

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Back Action Pleat Sheath Skirt (Skirt Styles)
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub DrawSheathActionPleatBackSkirt(ByVal MidBSideWaist As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)

        ' Garment type 2 always takes the straight back whatever the hemline sweep; Exit Sub stops
        ' the second Select from drawing another back.
        Select Case giGarmentType
            Case 2
                SheathActionPleatStraightSkirtBack(MidBSideWaist, BSideWaist, BHip) : Exit Sub
        End Select

        ' Sweep values 1 and 3 draw the straight back; any other value, including 0, draws the
        ' flared back.
        Select Case udtStyle.HemlineSweep
            Case 1, 3 '//Straight
                SheathActionPleatStraightSkirtBack(MidBSideWaist, BSideWaist, BHip)
            Case Else
                SheathActionPanelFlaredSkirtBack(MidBSideWaist, BSideWaist, BHip)
        End Select

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Straight Sheath Front Skirt Without Style
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathStraightSkirtForWaist(ByRef FUDartPoint As Point2d, ByVal dAngle As Double, ByRef FSideWaist As Point2d)

        ' Centre-front hem point at X 0, set once the side seam is drawn.
        Dim HemCenter As Point2d
        '//Draw Front Skirt Pattern
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Refreshes the waist and hip fields; only FHip is used here, to place the left side at X
        ' = -FHip.
        GetWaist(FWaist, BWaist) : GetHip(FHip, BHip)

        ' Garment type 3 ends the piece at hip depth less RaiseWaist and uses the seam allowance
        ' as the hem allowance, so HipDepth 8 and RaiseWaist 1 give FrontFinLength -7; other types
        ' use FinLength and HemWidth.
        Select Case giGarmentType
            Case 3
                FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                HemAllowance = udtSetting.SeamAll
            Case Else
                HemAllowance = udtSetting.HemWidth
                FrontFinLength = -udtSetting.FinLength
        End Select
        ' With WaistFit 3 the side drops straight down from the side waist; otherwise it sits at
        ' the front hip width left of centre.
        If udtStyle.WaistFit = 3 Then
            FSideHip.X = FSideWaist.X : FSideHip.Y = -udtSetting.HipDepth
            SideHem.X = FSideWaist.X : SideHem.Y = FrontFinLength
        Else
            FSideHip.X = -FHip : FSideHip.Y = -udtSetting.HipDepth
            SideHem.X = -FHip : SideHem.Y = FrontFinLength
        End If

        ' Hem at or above the lower dart end: the side is a curve from the waist through a control
        ' point 0.25 above hip level, with the hem found along that curve.
        If FrontFinLength >= -udtSetting.LFDartLength Then
            '//Calc Side body first
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            ' The distance from the dart point is passed to LinePt with -dAngle, and the turned
            ' point overwrites dpP1; the hip point is turned the same way next.
            LegLength = LINELENGTH(FUDartPoint, dpP1)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)

            LegLength = LINELENGTH(FUDartPoint, FSideHip)
            LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)

            ' Control point and hem are located along the waist–control–hip arc, with the control
            ' 0.25 short of the hem; for FinLength 6 the distances are 5.75 and 6.
            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength), SideHem)

            ' A waist further left than the hip gives a straight side, and so does an X gap under
            ' 0.1, so a nearly flat arc is never drawn.
            If FSideWaist.X < FSideHip.X Then
                ''//Left Side
                AddLineBP(FSideWaist, SideHem)
            Else
                ''//Check for very small interval of hemline and waist
                If Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, SideHem)
                Else
                    AddArcBP(FSideWaist, dpP1, SideHem)
                End If
            End If

        ElseIf FrontFinLength >= -udtSetting.HipDepth Then
            '//Calc Side body first
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            ' Hem between the dart end and hip depth uses the same construction as the branch
            ' above: turn the control point and hip about the dart point, then locate the control
            ' and hem along the arc.
            LegLength = LINELENGTH(FUDartPoint, dpP1)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)

            LegLength = LINELENGTH(FUDartPoint, FSideHip)
            LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)

            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength), SideHem)

            If FSideWaist.X < FSideHip.X Then
                ''//Left Side
                AddLineBP(FSideWaist, SideHem)
            Else
                ''//Check for very small interval of hemline and waist
                If Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, SideHem)
                Else
                    AddArcBP(FSideWaist, dpP1, SideHem)
                End If
            End If

        Else '//if hemline is greater than hip depth make it hip
            ' Hem below hip depth: the side curve stops at the hip, and a straight line carries
            ' the side down to the hem.
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            LegLength = LINELENGTH(FUDartPoint, dpP1)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)

            LegLength = LINELENGTH(FUDartPoint, FSideHip)
            LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)

            ' In this case the test compares the waist with the turned control point rather than
            ' with the hip.
            If FSideWaist.X < dpP1.X Then
                ''//Left Side
                AddLineBP(FSideWaist, FSideHip)
            Else
                ''//Check for very small interval of hemline and waist
                If Math.Abs(dpP1.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
            End If

            '//Calc Side body first
            LegLength = LINELENGTH(FUDartPoint, SideHem)
            ' SideHem, still at the unturned side X and FrontFinLength, is turned about the dart
            ' point by the same angle so the lower side lines up with the turned hip.
            LinePt(FUDartPoint, SideHem, LegLength, -dAngle, SideHem)

            AddLineBP(FSideHip, SideHem)
        End If

        ''//Draw Front Skirt Hemline  
        HemCenter.X = 0 : HemCenter.Y = FrontFinLength
        ' The hem is drawn in two pieces: from the right dart intersection to centre front, and
        ' from the left dart intersection to the side hem.
        DrawHemline(gdpRightDartInt1, HemCenter)
        DrawHemline(gdpLeftDartInt1, SideHem)

        ' Front hem length is the side piece plus -FUDartPoint.X plus the extension; a side piece
        ' of 4 with FUDartPoint.X at -3 gives 7 plus gdFHemlineExt.
        gdFHemline = LINELENGTH(gdpLeftDartInt1, SideHem) - FUDartPoint.X + gdFHemlineExt

        ' The hem allowance outline is drawn only when the seam allowance is positive.
        If udtSetting.SeamAll > 0 Then
            ' Centre part of the allowance: a drop of HemAllowance placed SeamAll left of the
            ' right dart intersection, then a line across to X 0.
            dpP0.X = gdpRightDartInt1.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = gdpRightDartInt1.X - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemline(dpP0, dpP1)
            dpP0.X = gdpRightDartInt1.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = 0
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemline(dpP0, dpP1)

            ' Both ends of the side hem are pushed out by SeamAll; this overwrites the shared
            ' gdpLeftDartInt1 and SideHem, so any later code sees the extended points.
            Locate(gdpLeftDartInt1, SideHem, -udtSetting.SeamAll, gdpLeftDartInt1)
            Locate(SideHem, gdpLeftDartInt1, -udtSetting.SeamAll, SideHem)
            ' P0 and P1 lie HemAllowance in from each end and are then moved by LinePt with
            ' gdRAngle of opposite sign at the two ends, before three lines close the allowance.
            Locate(gdpLeftDartInt1, SideHem, HemAllowance, P0)
            Locate(SideHem, gdpLeftDartInt1, HemAllowance, P1)
            LinePt(gdpLeftDartInt1, P0, HemAllowance, gdRAngle, P0)
            LinePt(SideHem, P1, HemAllowance, -gdRAngle, P1)
            DrawHemline(P0, P1)
            DrawHemline(gdpLeftDartInt1, P0)
            DrawHemline(SideHem, P1)
        End If

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Right Straight Sheath Front Skirt Without Style
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathRightStraightSkirtForWaist(ByRef DartPoint As Point2d, ByVal dAngle As Double, ByRef FSideWaist As Point2d)

        ' Mirror of SheathStraightSkirtForWaist for the right panel: the side sits at +FHip,
        ' points turn by +dAngle, and the straight-line tests are reversed.
        Dim HemCenter As Point2d
        '//Draw Front Skirt Pattern
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        GetWaist(FWaist, BWaist) : GetHip(FHip, BHip)

        Select Case giGarmentType
            Case 3
                FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                HemAllowance = udtSetting.SeamAll
            Case Else
                HemAllowance = udtSetting.HemWidth
                FrontFinLength = -udtSetting.FinLength
        End Select
        ' WaistFit 3 keeps the side under the side waist; otherwise FHip 9 puts the hip and hem at
        ' X 9.
        If udtStyle.WaistFit = 3 Then
            SideHip.X = FSideWaist.X : SideHip.Y = -udtSetting.HipDepth
            SideHem.X = FSideWaist.X : SideHem.Y = FrontFinLength
        Else
            SideHip.X = FHip : SideHip.Y = -udtSetting.HipDepth
            SideHem.X = FHip : SideHem.Y = FrontFinLength
        End If

        ' The same three hem-level cases as the left panel, split by the lower dart length and the
        ' hip depth.
        If FrontFinLength >= -udtSetting.LFDartLength Then
            '//Calc Side body first
            dpP1.X = SideHip.X : dpP1.Y = SideHip.Y + 0.25
            LegLength = LINELENGTH(DartPoint, dpP1)
            LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)

            LegLength = LINELENGTH(DartPoint, SideHip)
            LinePt(DartPoint, SideHip, LegLength, dAngle, SideHip)

            LocatePtArc(FSideWaist, dpP1, SideHip, Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, SideHip, Math.Abs(FrontFinLength), SideHem)

            ' A waist further right than the hip gives a straight side, as does an X gap under
            ' 0.1.
            If FSideWaist.X > SideHip.X Then
                ''//Right Side
                AddLineBP(FSideWaist, SideHem)
            Else
                ''//Check for very small interval of hemline and waist
                If Math.Abs(SideHip.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, SideHem)
                Else
                    AddArcBP(FSideWaist, dpP1, SideHem)
                End If
            End If

        ElseIf FrontFinLength >= -udtSetting.HipDepth Then
            '//Calc Side body first
            dpP1.X = SideHip.X : dpP1.Y = SideHip.Y + 0.25
            LegLength = LINELENGTH(DartPoint, dpP1)
            LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)

            LegLength = LINELENGTH(DartPoint, SideHip)
            LinePt(DartPoint, SideHip, LegLength, dAngle, SideHip)

            LocatePtArc(FSideWaist, dpP1, SideHip, Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, SideHip, Math.Abs(FrontFinLength), SideHem)

            If FSideWaist.X > SideHip.X Then
                ''//Right Side
                AddLineBP(FSideWaist, SideHem)
            Else
                ''//Check for very small interval of hemline and waist
                If Math.Abs(SideHip.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, SideHem)
                Else
                    AddArcBP(FSideWaist, dpP1, SideHem)
                End If
            End If

        Else '//if hemline is greater than hip depth make it hip
            dpP1.X = SideHip.X : dpP1.Y = SideHip.Y + 0.25
            LegLength = LINELENGTH(DartPoint, dpP1)
            LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)

            LegLength = LINELENGTH(DartPoint, SideHip)
            LinePt(DartPoint, SideHip, LegLength, dAngle, SideHip)

            ' In the below-hip case the waist is compared with the turned control point.
            If FSideWaist.X > dpP1.X Then
                ''//Right Side
                AddLineBP(FSideWaist, SideHip)
            Else
                ''//Check for very small interval of hemline and waist
                If Math.Abs(dpP1.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, SideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, SideHip)
                End If
            End If
            '//Calc Side body first
            LegLength = LINELENGTH(DartPoint, SideHem)
            LinePt(DartPoint, SideHem, LegLength, dAngle, SideHem)

            AddLineBP(SideHip, SideHem)
        End If

        ''//Draw Front Skirt Hemline  
        Select Case udtStyle.FWaistStyle
            ' FWaistStyle 1 draws the hem as the left panel does; style 2 draws a curved centre
            ' section; any other value draws no hem and leaves gdFHemline unchanged.
            Case 1
                HemCenter.X = 0 : HemCenter.Y = FrontFinLength
                DrawHemline(gdpRightDartInt1, HemCenter)
                DrawHemline(gdpLeftDartInt1, SideHem)
                gdFHemline = LINELENGTH(gdpLeftDartInt1, SideHem) - DartPoint.X + gdFHemlineExt

            Case 2
                HemCenter.X = 0 : HemCenter.Y = FrontFinLength
                AddLineBP(gdpLeftDartInt1, SideHem)
                ' The control point starts 0.25 inside SideHem and is moved 0.25 along the arc. If
                ' it lands right of gdpRightDartInt1 it is moved back the other way, and it is
                ' then lifted 0.1 before serving as the arc's middle point.
                dpP1.X = SideHem.X - 0.25 : dpP1.Y = SideHem.Y
                LocatePtArc(gdpRightDartInt1, dpP1, SideHem, 0.25, dpP1)
                If dpP1.X > gdpRightDartInt1.X Then
                    LocatePtArc(gdpRightDartInt1, dpP1, SideHem, -0.25, dpP1)
                End If
                dpP1.Y = dpP1.Y + 0.1
                AddArcBP(gdpRightDartInt1, dpP1, HemCenter)
        End Select

        ' The allowance is drawn only for FWaistStyle 1; the drop sits SeamAll right of the dart
        ' intersection, and the gdRAngle signs are swapped from the left panel.
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.FWaistStyle

                Case 1
                    dpP0.X = gdpRightDartInt1.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = gdpRightDartInt1.X + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemline(dpP0, dpP1)
                    dpP0.X = gdpRightDartInt1.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemline(dpP0, dpP1)

                    ' As on the left panel, this overwrites the shared gdpLeftDartInt1 and SideHem
                    ' with the extended ends.
                    Locate(gdpLeftDartInt1, SideHem, -udtSetting.SeamAll, gdpLeftDartInt1)
                    Locate(SideHem, gdpLeftDartInt1, -udtSetting.SeamAll, SideHem)
                    Locate(gdpLeftDartInt1, SideHem, HemAllowance, P0)
                    Locate(SideHem, gdpLeftDartInt1, HemAllowance, P1)
                    LinePt(gdpLeftDartInt1, P0, HemAllowance, -gdRAngle, P0)
                    LinePt(SideHem, P1, HemAllowance, gdRAngle, P1)
                    DrawHemline(P0, P1)
                    DrawHemline(gdpLeftDartInt1, P0)
                    DrawHemline(SideHem, P1)

            End Select
        End If

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Straight Sheath Back Skirt with Action Pleats
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathActionPleatStraightSkirtBack(ByVal MidBSideWaist As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)

        ' This local CbHem hides the module field, so the hem found here reaches only
        ' SkirtBackActionPleatHemShapes at the end.
        Dim CbHem As Point2d
        ''//Set Sheath Skirt Back side body point
        If udtStyle.WaistFit = 3 Then
            ' With WaistFit 3 the hip and hem share the waist X; otherwise the hip X is
            ' -(gdBodyWidth - BHip), so a width of 20 and BHip 9 give -11.
            BSideHip.X = BSideWaist.X : BSideHip.Y = -udtSetting.HipDepth
            BSideHem.X = BSideWaist.X
        Else
            BSideHip.X = -(gdBodyWidth - BHip) : BSideHip.Y = -udtSetting.HipDepth
        End If
        ' The lines after this call read CbHem.Y and BSideHem from it; the pleat point sits
        ' KickPleatHeight above the side hem.
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        PleatSidePt.X = BSideHem.X : PleatSidePt.Y = BSideHem.Y + udtSetting.KickPleatHeight
        BCenterHem.X = MidBSideWaist.X : BCenterHem.Y = CbHem.Y 'Hemline change

        '//Draw Back Skirt Hemline
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' WaistFit 1 and 2 choose the side shape by hem level: above the back dart end, exactly at
        ' hip depth, above the hip, or below it.
        Select Case udtStyle.WaistFit
            Case 1, 2
                ' Hem at or above the back dart end: the side hem is recomputed, then a line or an
                ' arc is drawn by the same 0.1 rule as the front.
                If BSideHem.Y >= -udtSetting.LBDartLength Then
                    CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
                    If BSideWaist.X > BSideHem.X Then
                        ''//Right Side
                        AddLineBP(BSideWaist, BSideHem)
                    Else
                        ''//Check for very small interval of hemline and waist
                        If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X : dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    End If

                ElseIf BSideHem.Y = -udtSetting.HipDepth Then
                    ' Hem exactly at hip depth: the straight case ends at BSideHip and the arc
                    ' case at BSideHem.
                    If BSideWaist.X > BSideHem.X Then
                        ''//Right Side
                        AddLineBP(BSideWaist, BSideHip)
                    Else
                        ''//Check for very small interval of hemline and waist
                        If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHip)
                        Else
                            dpP1.X = BSideHem.X : dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    End If
                ElseIf BSideHem.Y > -udtSetting.HipDepth Then
                    CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
                    If BSideWaist.X > BSideHem.X Then
                        ''//Right Side
                        AddLineBP(BSideWaist, BSideHem)
                    Else
                        ''//Check for very small interval of hemline and waist
                        If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X : dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    End If
                Else
                    ' Below the hip the side curves to the hip and gets a notch 0.25 left of it.
                    ' It then runs straight to the pleat point with a box pleat, or to the hem
                    ' without one.
                    dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                    If BSideWaist.X > dpP1.X Then
                        ''//Right Side
                        AddLineBP(BSideWaist, BSideHip)
                    Else
                        AddArcBP(BSideWaist, dpP1, BSideHip)
                    End If
                    ''//Draw Back Side Notch
                    dpP1.X = BSideHip.X - 0.25 : dpP1.Y = BSideHip.Y
                    DrawNotch(BSideHip, dpP1)
                    If udtStyle.SsBoxPleat Then
                        AddLineBP(BSideHip, PleatSidePt)
                    Else
                        AddLineBP(BSideHip, BSideHem)
                    End If
                End If

            ' WaistFit 3 draws a straight side; without a box pleat the line is skipped when the
            ' waist and hem share a Y.
            Case 3
                '//Sheath Skirt Box Pleat
                If udtStyle.SsBoxPleat Then '//Front Box Pleate
                    AddLineBP(BSideWaist, PleatSidePt)
                Else
                    If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                        AddLineBP(BSideWaist, BSideHem)
                    End If
                End If
        End Select
        ' Lab coat backs whose FinLength exceeds 7 get two circle markings, 1 and 6 along the side
        ' from waist level.
        If udtStyleText.UStyle = "Lab Coat" Then
            Select Case udtStyle.WaistFit
                Case 3
                    If udtSetting.FinLength > 7 Then
                        dpP0.X = BSideWaist.X : dpP0.Y = 0
                        Locate(dpP0, BSideHem, 1, P0)
                        Locate(dpP0, BSideHem, 6, P1)
                        CircleMarking(P0) : CircleMarking(P1)
                    End If
                Case Else
                    If udtSetting.FinLength > 7 Then
                        ' Other fits measure the markings along the side curve, through a control
                        ' point 0.25 above the hip.
                        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                        LocatePtArc(BSideWaist, dpP1, BSideHip, 1, P0)
                        LocatePtArc(BSideWaist, dpP1, BSideHip, 6, P1)
                        CircleMarking(P0) : CircleMarking(P1)
                    End If
            End Select
        End If

        ' The side vent is drawn only for box pleats on garment types 2 and 8. Component flags 1–3
        ' draw it on layer 105, flag 5 (lining) on layer 113, and other flags draw no vent.
        If udtStyle.SsBoxPleat Then
            Select Case giGarmentType
                Case 2, 8
                    Select Case giComponentFlag
                        Case 1, 2, 3
                            DrawBackSideVent(BSideHem.Y, BSideWaist, BSideHip, BSideHem, 105, colUSBack)
                        Case 5  '//Lining
                            DrawBackSideVent(BSideHem.Y, BSideWaist, BSideHip, BSideHem, 113, colLSBack)
                    End Select
            End Select
        End If

        ' The hem shapes receive the local CbHem, the centre hem at MidBSideWaist.X, and the side
        ' hem left by the branches above.
        SkirtBackActionPleatHemShapes(CbHem, BCenterHem, MidBSideWaist, BSideHem)

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Flared Sheath Back Skirt with Action Pleats
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathActionPanelFlaredSkirtBack(ByVal MidBSideWaist As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)
        ' Any exception is passed to GeneralError together with this routine's name.
        Try
            ''//Set Flared Action Pleat Skirt Back side body point
            CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
            ' Hem level is -FinLength, lowered later by CbExtension; FinLength 20 with CbExtension
            ' 1 gives -21.
            BackFinLength = -udtSetting.FinLength
            '//Set Sheath Skirt Back side body point
            BSideHip.X = -(gdBodyWidth - BHip) : BSideHip.Y = -udtSetting.HipDepth
            ' BCenterHem takes its Y from the first CalcBackSkirtHemline call, made before
            ' BSideHip is set here; the second call below refreshes CbHem and BSideHem.
            BCenterHem.X = MidBSideWaist.X : BCenterHem.Y = CbHem.Y  'startline
            '//Draw Back Skirt Hemline
            gActiveCAD.SetLayer(-1, 105)
            gActiveCAD.SetColor(-1, colUSBack)

            CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
            BackFinLength = BackFinLength - udtSetting.CbExtension 'Hemline change
            ' A point at the side waist X on the hem level lets INCHtoRAD turn HemFlare into the
            ' angle used to swing the side hem about the side waist.
            dpP1.X = BSideWaist.X : dpP1.Y = BCenterHem.Y
            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare)

            AddLineBP(MidBSideWaist, BCenterHem)
            ' The side length is kept so that the swung hem stays at the same distance from the
            ' side waist.
            LegLength = LINELENGTH(BSideHem, BSideWaist)
            LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)

            ''//Draw Back Hemline Curve
            dpP1.X = BCenterHem.X + 3 : dpP1.Y = BackFinLength
            ' The curve's middle point lies 3 right of centre at the back finish length;
            ' HemlineTreatment above 0 draws a plain arc, and 0 draws the hemline curve.
            If udtStyle.HemlineTreatment > 0 Then
                AddArcBP(BSideHem, dpP1, BCenterHem)
            Else
                DrawHemlineCurve(BSideHem, dpP1, BCenterHem)
            End If
            ' LegLength now holds the curve length, which is added into gdBHemline below.
            LegLength = LENGTHOFARC(BSideHem, dpP1, BCenterHem)

            '//Draw Back Skirt Hem
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)

            ' The centre back line is drawn again, now on layer 104, followed by the straight hem
            ' from CbHem to BCenterHem.
            AddLineBP(MidBSideWaist, BCenterHem)
            If udtStyle.HemlineTreatment > 0 Then
                AddLineBP(CbHem, BCenterHem)
            Else
                DrawHemline(CbHem, BCenterHem)
            End If
            ' Back hem length is the straight part plus the curve plus the extension; 2 and 8 give
            ' 10 plus gdBHemlineExt.
            gdBHemline = LINELENGTH(CbHem, BCenterHem) + LegLength + gdBHemlineExt

            ' The hem allowance is drawn only when there is a seam allowance and no hemline
            ' treatment.
            If udtSetting.SeamAll > 0 And udtStyle.HemlineTreatment = 0 Then
                DrawFlaredActionPleatBackHemline(CbHem, BCenterHem, BSideWaist, BSideHem)
            End If

            If udtStyleText.UStyle = "Lab Coat" Then
                Select Case udtStyle.WaistFit
                    Case 3
                        If udtSetting.FinLength > 7 Then
                            ' WaistFit 3 starts the markings at a point BSideWaist.Y along the
                            ' side, then marks 1 and 6 beyond it.
                            Locate(BSideWaist, BSideHem, BSideWaist.Y, dpP0)
                            Locate(dpP0, BSideHem, 1, P0)
                            Locate(dpP0, BSideHem, 6, P1)
                            CircleMarking(P0) : CircleMarking(P1)
                        End If
                    Case Else
                        If udtSetting.FinLength > 7 Then
                            ' Other fits mark 1 and 6 along the swung straight side, measured from
                            ' the side waist.
                            Locate(BSideWaist, BSideHem, 1, P0)
                            Locate(BSideWaist, BSideHem, 6, P1)
                            CircleMarking(P0) : CircleMarking(P1)
                        End If
                End Select
            End If

        Catch ex As Exception
            Dim MethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, ex)
        End Try

    End Sub

End Module
