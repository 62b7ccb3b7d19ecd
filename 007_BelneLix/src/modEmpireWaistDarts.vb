' Builds the waist-dart lines for empire-line skirts (plain and princess cut) and jumpsuit pants,
' front and back, by working out dart corners, apexes and midpoints and handing point pairs to
' shared line helpers. The skirt routines first call GetSkirtFinLength and GetFrontDartPoint or
' GetBackDartPoint to get the dart apex. They then pick a layout by comparing the dart point's Y
' with udtSetting.RaiseWaist (above, below or level) and by whether udtStyleText.LStyle is
' "Pleated". The module-level points are scratch state shared by every routine and overwritten on
' each call, so nothing one routine leaves in them should be relied on by the next. The pant
' routines shift every Y by gdSideseam instead of using the skirt apex lookups.
Imports CADEngineCameo.NET
Module modEmpireWaistDarts

    ''' <summary>
    ''' Fin lengths filled through GetSkirtFinLength before the dart apex is fetched; the back
    ''' routines reuse the same fields with back values.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    ''' <summary>
    ''' Scratch point reused for the end of vertical legs and the pant centre line; it is reassigned
    ''' before every use.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    ''' <summary>
    ''' Pant dart points at the waist line, assigned by the jumpsuit routines; the princess routines
    ''' take parameters of the same names that hide these fields.
    ''' </summary>
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    ''' <summary>
    ''' Front and back dart apex points; the skirt routines use only the lower point's Y and
    ''' position after GetFrontDartPoint or GetBackDartPoint has run.
    ''' </summary>
    Private FLDartPoint As Point2d
    Private FUDartPoint As Point2d
    Private BLDartPoint As Point2d
    Private BUDartPoint As Point2d
    ''' <summary>
    ''' Midpoint of the two waist dart points, recomputed by LocateMid just before each
    ''' DrawDartCenter call.
    ''' </summary>
    Private P0 As Point2d

    '========================================
    ' Add a subroutine to draw EmpireSkirt Front Waist Dart
    '========================================
    Public Sub EmpireSkirtFrontWaistDarts()

        ' Reset on every call, so each run starts with the flag cleared.
        gbFDartHemInt = False
        '=========================================
        'Draw front dart
        '=========================================
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' The trailing 0 is passed unchanged by all four skirt routines.
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, 0)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' The corners start with the same coordinates as the global empire dart points; the
        ' princess routines instead drop their corners to Y = 0.
        Dim dpFRDCorner As Point2d, dpFLDCorner As Point2d
        dpFRDCorner.X = gdpEmpireFRDart.X
        dpFRDCorner.Y = gdpEmpireFRDart.Y
        dpFLDCorner.X = gdpEmpireFLDart.X
        dpFLDCorner.Y = gdpEmpireFLDart.Y

        ' Three cases on the right dart point only: above the raised waist, below it, or exactly
        ' level (the final Else). Exact Double equality is the only way to reach the level case.
        If gdpEmpireFRDart.Y > udtSetting.RaiseWaist Then

            Call DrawDartLeg(gdpEmpireFRDart, dpFRDCorner)
            Call DrawDartLeg(gdpEmpireFLDart, dpFLDCorner)

            ' Pleated layout: each leg runs straight down from its corner to the apex Y, keeping
            ' the corner's X, so the two legs stay parallel instead of meeting at the apex.
            If udtStyleText.LStyle = "Pleated" Then
                dpP1.X = dpFRDCorner.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(dpFRDCorner, dpP1)
                dpP1.X = dpFLDCorner.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(dpFLDCorner, dpP1)

                ' Every branch ends by drawing the centre line from the midpoint of the two waist
                ' dart points to the apex.
                Call LocateMid(gdpEmpireFRDart, gdpEmpireFLDart, P0)
                Call DrawDartCenter(P0, FLDartPoint)
            Else
                ' Non-pleated layout: both legs converge on the single apex point.
                Call DrawDartLeg(FLDartPoint, dpFRDCorner)
                Call DrawDartLeg(FLDartPoint, dpFLDCorner)

                Call LocateMid(gdpEmpireFRDart, gdpEmpireFLDart, P0)
                Call DrawDartCenter(P0, FLDartPoint)
            End If

        ElseIf gdpEmpireFRDart.Y < udtSetting.RaiseWaist Then

            ' Below the raised waist no corner legs are drawn first; the pleated legs start
            ' directly at the corners.
            If udtStyleText.LStyle = "Pleated" Then
                dpP1.X = dpFRDCorner.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(dpFRDCorner, dpP1)
                dpP1.X = dpFLDCorner.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(dpFLDCorner, dpP1)

                Call LocateMid(gdpEmpireFRDart, gdpEmpireFLDart, P0)
                Call DrawDartCenter(P0, FLDartPoint)
            Else
                ' Here the converging legs start from the global dart points themselves rather
                ' than from the corner copies, which hold the same coordinates.
                Call DrawDartLeg(FLDartPoint, gdpEmpireFRDart)
                Call DrawDartLeg(FLDartPoint, gdpEmpireFLDart)

                Call LocateMid(gdpEmpireFRDart, gdpEmpireFLDart, P0)
                Call DrawDartCenter(P0, FLDartPoint)
            End If
        Else
            ' Level case: the corner legs are drawn as in the upper case, but the left one is
            ' passed in reversed order.
            Call DrawDartLeg(gdpEmpireFRDart, dpFRDCorner)
            Call DrawDartLeg(dpFLDCorner, gdpEmpireFLDart)

            If udtStyleText.LStyle = "Pleated" Then
                dpP1.X = dpFRDCorner.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(dpFRDCorner, dpP1)
                dpP1.X = dpFLDCorner.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(dpFLDCorner, dpP1)

                Call LocateMid(gdpEmpireFRDart, gdpEmpireFLDart, P0)
                Call DrawDartCenter(P0, FLDartPoint)
            Else
                Call DrawDartLeg(FLDartPoint, dpFRDCorner)
                Call DrawDartLeg(FLDartPoint, dpFLDCorner)

                Call LocateMid(gdpEmpireFRDart, gdpEmpireFLDart, P0)
                Call DrawDartCenter(P0, FLDartPoint)
            End If
        End If

    End Sub

    '====================================================================
    ' Add a subroutine to draw for EmpireSkirt Back  Waist Dart
    '====================================================================
    Public Sub EmpireSkirtBackWaistDarts()

        Dim BackWaist As Double

        ' BackWaist is half of udtMeas.Cb.
        BackWaist = udtMeas.Cb / 2
        gbBDartHemInt = False
        '======================================================
        'Draw back dart
        '======================================================
        Call GetSkirtFinLength(BackFinLength, BackFinLength, SideBackFinLength, SideBackFinLength, 0)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        Dim dpBRDCorner As Point2d, dpBLDCorner As Point2d
        dpBRDCorner.X = gdpEmpireBRDart.X
        dpBRDCorner.Y = gdpEmpireBRDart.Y
        dpBLDCorner.X = gdpEmpireBLDart.X
        dpBLDCorner.Y = gdpEmpireBLDart.Y

        ' Unlike the front routine, the case is chosen by the left dart point's Y.
        If gdpEmpireBLDart.Y > udtSetting.RaiseWaist Then

            Call DrawDartLeg(gdpEmpireBRDart, dpBRDCorner)
            Call DrawDartLeg(gdpEmpireBLDart, dpBLDCorner)

            If udtStyleText.LStyle = "Pleated" Then
                dpP1.X = dpBRDCorner.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(dpBRDCorner, dpP1)
                dpP1.X = dpBLDCorner.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(dpBLDCorner, dpP1)

                Call LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                Call DrawDartCenter(P0, BLDartPoint)
            Else
                ' Only this back, upper, non-pleated case uses DrawDartLegNew with the extra 1, 1
                ' arguments; every other leg goes through DrawDartLeg.
                Call DrawDartLegNew(BLDartPoint, dpBRDCorner, 1, 1)
                Call DrawDartLegNew(BLDartPoint, dpBLDCorner, 1, 1)

                Call LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                Call DrawDartCenter(P0, BLDartPoint)
            End If

        ElseIf gdpEmpireBLDart.Y < udtSetting.RaiseWaist Then

            If udtStyleText.LStyle = "Pleated" Then
                dpP1.X = dpBRDCorner.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(dpBRDCorner, dpP1)
                dpP1.X = dpBLDCorner.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(dpBLDCorner, dpP1)

                Call LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                Call DrawDartCenter(P0, BLDartPoint)
            Else
                Call DrawDartLeg(BLDartPoint, gdpEmpireBRDart)
                Call DrawDartLeg(BLDartPoint, gdpEmpireBLDart)

                Call LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                Call DrawDartCenter(P0, BLDartPoint)
            End If
        Else
            Call DrawDartLeg(gdpEmpireBRDart, dpBRDCorner)
            Call DrawDartLeg(dpBLDCorner, gdpEmpireBLDart)

            If udtStyleText.LStyle = "Pleated" Then
                dpP1.X = dpBRDCorner.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(dpBRDCorner, dpP1)
                dpP1.X = dpBLDCorner.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(dpBLDCorner, dpP1)

                Call LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                Call DrawDartCenter(P0, BLDartPoint)
            Else
                Call DrawDartLeg(BLDartPoint, dpBRDCorner)
                Call DrawDartLeg(BLDartPoint, dpBLDCorner)

                Call LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                Call DrawDartCenter(P0, BLDartPoint)
            End If
        End If

    End Sub

    '====================================================================
    ' Add a subroutine to draw for Princess Cut EmpireSkirt Front Waist Dart
    '====================================================================
    Public Sub EmpireSkirtPrincessFrontWaistDarts(ByVal RWDart As Point2d, ByVal LWDart As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d)

        gbFDartHemInt = False
        '====================================================================
        'Draw front waist dart
        '====================================================================
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, 0)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

        Dim dpFRDCorner As Point2d, dpFLDCorner As Point2d
        ' Corners keep each dart's X but sit at Y = 0, so the legs run to a common baseline.
        dpFRDCorner.X = RWDart.X
        dpFRDCorner.Y = 0
        dpFLDCorner.X = LWDart.X
        dpFLDCorner.Y = 0

        ' The case is chosen from the waist dart's Y against the right dart point's Y rather than
        ' against the raised waist.
        If WaistRightDart.Y > RWDart.Y Then
            ' The right side goes on layer 108 with colLFront and the left side on layer 109 with
            ' colLSFront, switched before each side's lines.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            Call AddLineBP(WaistRightDart, dpFRDCorner)
            Call AddLineBP(FLDartPoint, dpFRDCorner)

            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            Call AddLineBP(WaistLeftDart, dpFLDCorner)
            Call AddLineBP(FLDartPoint, dpFLDCorner)
        ElseIf WaistRightDart.Y < RWDart.Y Then
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            Call AddLineBP(FLDartPoint, WaistRightDart)
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            Call AddLineBP(FLDartPoint, WaistLeftDart)
        Else
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' Level case: the right side starts from RWDart instead of the waist point, and the
            ' left side from LWDart.
            Call AddLineBP(RWDart, dpFRDCorner)
            Call AddLineBP(FLDartPoint, dpFRDCorner)

            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            Call AddLineBP(dpFLDCorner, LWDart)
            Call AddLineBP(FLDartPoint, dpFLDCorner)
        End If
        ' Layer 108 and colLFront are left active on exit whichever branch ran.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
    End Sub

    '====================================================================
    ' Add a subroutine to draw for Princess cut Empireskirt Back Waist Dart
    '====================================================================
    Public Sub EmpireSkirtPrincessBackWaistDarts(ByVal LWDart As Point2d, ByVal RWDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal WaistRightDart As Point2d)

        Dim BackWaist As Double

        BackWaist = udtMeas.Cb / 2
        gbBDartHemInt = False
        '=====================================================================
        'Draw back waist dart
        '=====================================================================
        Call GetSkirtFinLength(BackFinLength, BackFinLength, SideBackFinLength, SideBackFinLength, 0)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        Dim dpBRDCorner As Point2d, dpBLDCorner As Point2d
        ' Same baseline rule as the front: corner X from the dart point, Y fixed at 0.
        dpBRDCorner.X = RWDart.X
        dpBRDCorner.Y = 0
        dpBLDCorner.X = LWDart.X
        dpBLDCorner.Y = 0

        ' Case chosen from the left waist dart's Y against LWDart.Y.
        If WaistLeftDart.Y > LWDart.Y Then
            ' The right side goes on layer 113 with colLSBack and the left side on layer 112 with
            ' colLBack.
            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)
            Call AddLineBP(WaistRightDart, dpBRDCorner)
            Call AddLineBP(dpBRDCorner, BLDartPoint)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            Call AddLineBP(WaistLeftDart, dpBLDCorner)
            Call AddLineBP(dpBLDCorner, BLDartPoint)
        ElseIf WaistLeftDart.Y < LWDart.Y Then
            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)
            Call AddLineBP(BLDartPoint, WaistRightDart)
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            Call AddLineBP(BLDartPoint, WaistLeftDart)
        Else
            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)
            Call AddLineBP(RWDart, dpBRDCorner)
            Call AddLineBP(dpBRDCorner, BLDartPoint)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            Call AddLineBP(dpBLDCorner, LWDart)
            Call AddLineBP(dpBLDCorner, BLDartPoint)
        End If
        ' Layer 112 and colLBack are left active on exit.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
    End Sub

    '=======================================================================================
    ' Add a subroutine to draw empire waist pant Waist dart
    '=======================================================================================
    Public Sub JumpsuitEmpirePantFrontWaistDarts()

        '==============================================
        'Draw the Front Dart
        '==============================================
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' Both waist dart points sit at Y = gdSideseam, which shifts the whole pant dart by the
        ' side-seam offset.
        WaistLeftDart.X = gdpEmpireFLDart.X
        WaistLeftDart.Y = gdSideseam
        WaistRightDart.X = gdpEmpireFRDart.X
        WaistRightDart.Y = gdSideseam
        ' Only the X of the midpoint survives, because the next line overwrites Y with the apex
        ' level.
        LocateMid(WaistRightDart, WaistLeftDart, FLDartPoint)
        ' The apex sits LFDartLength below the shifted waist; e.g. gdSideseam 10 and LFDartLength
        ' 4 give an apex Y of 6.
        FLDartPoint.Y = (-udtSetting.LFDartLength) + gdSideseam
        dpP1.X = WaistRightDart.X
        ' Vertical legs rise from each waist dart point to RaiseWaist + gdSideseam; with
        ' RaiseWaist 3 and gdSideseam 10 they end at Y 13.
        dpP1.Y = udtSetting.RaiseWaist + gdSideseam
        DrawDartLeg(WaistRightDart, dpP1)
        dpP1.X = WaistLeftDart.X
        dpP1.Y = udtSetting.RaiseWaist + gdSideseam
        DrawDartLeg(WaistLeftDart, dpP1)

        Call DrawDartLeg(WaistRightDart, FLDartPoint)
        Call DrawDartLeg(WaistLeftDart, FLDartPoint)
        ' The centre line runs from the apex straight up, at its own X, to the same raised level
        ' as the vertical legs.
        dpP0.X = FLDartPoint.X
        dpP0.Y = udtSetting.RaiseWaist + gdSideseam
        Call DrawDartLeg(FLDartPoint, dpP0)

    End Sub

    '=======================================================================================
    ' Add a subroutine to draw the back waist darts for Empire Waist Pant
    '=======================================================================================
    Public Sub JumpsuitEmpirePantBackWaistDarts()

        Dim dpSW1 As Point2d, dpSW2 As Point2d

        ' dpSW1 supplies the top level for the back vertical legs: the back side-waist Y shifted
        ' by gdSideseam.
        dpSW1.X = -gdBodyWidth
        dpSW1.Y = gdpBSideWaist.Y + gdSideseam
        dpSW2.X = gdpBSideWaist.X
        dpSW2.Y = gdpBSideWaist.Y + gdSideseam

        WaistLeftDart.X = gdpEmpireBLDart.X
        WaistLeftDart.Y = gdSideseam
        WaistRightDart.X = gdpEmpireBRDart.X
        WaistRightDart.Y = gdSideseam
        LocateMid(WaistRightDart, WaistLeftDart, BLDartPoint)
        ' Back apex depth comes from LBDartLength, measured down from the shifted waist in the
        ' same way as the front.
        BLDartPoint.Y = (-udtSetting.LBDartLength) + gdSideseam
        dpP0.X = WaistLeftDart.X
        dpP0.Y = dpSW1.Y
        ' Unlike the front, the back vertical legs end at the side-waist level rather than the
        ' raised waist, and the left leg is passed top point first.
        DrawDartLeg(dpP0, WaistLeftDart)
        dpP1.X = WaistRightDart.X
        dpP1.Y = dpSW1.Y
        DrawDartLeg(WaistRightDart, dpP1)

        Call DrawDartLeg(WaistLeftDart, BLDartPoint)
        Call DrawDartLeg(WaistRightDart, BLDartPoint)
        ' dpP0 is reused here: the centre line still rises to RaiseWaist + gdSideseam, so it can
        ' end at a different height from the vertical legs.
        dpP0.X = BLDartPoint.X
        dpP0.Y = udtSetting.RaiseWaist + gdSideseam
        Call DrawDartLeg(BLDartPoint, dpP0)

    End Sub
End Module
