''' <summary>
''' Draws the waist darts for empire-line skirts (front, back and princess variants) and jumpsuit
''' pants onto the active CAD drawing. Each routine takes dart positions from the global empire dart
''' points or from its parameters, and builds helper points at the same X: at Y = 0 for skirts, or
''' at side-seam height for jumpsuits. A comparison of heights then picks which dart legs, vertical
''' extensions and centre line to draw. The dart-tip points, the scratch points dpP0/dpP1 and P0 are
''' module-level and shared by every routine, so each routine refills them before drawing. Most
''' routines set the CAD layer and colour first, because the drawing helpers draw on whatever layer
''' is active.
''' </summary>
Module modEmpireWaistDarts

    ''' <summary>
    ''' These are filled by GetSkirtFinLength on each skirt call and are only passed to it here; no
    ''' drawing code in this module reads them.
    ''' </summary>
    Dim FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength As Double
    ''' <summary>
    ''' dpP0 and dpP1 are scratch endpoints that are reassigned before each use. The princess
    ''' routines take parameters named WaistLeftDart and WaistRightDart, which hide these module
    ''' fields inside those routines.
    ''' </summary>
    Dim dpP0, dpP1, WaistLeftDart, WaistRightDart As Point2d
    ''' <summary>
    ''' FLDartPoint and BLDartPoint are where the dart legs converge. The jumpsuit routines
    ''' overwrite them too, so a later skirt call must refetch them.
    ''' </summary>
    Dim FLDartPoint, FUDartPoint, BLDartPoint, BUDartPoint As Point2d
    ''' <summary>
    ''' P0 is filled by LocateMid from the two dart points and is the upper end of every centre line
    ''' drawn.
    ''' </summary>
    Dim P0 As Point2d

    ''' <summary>
    ''' Draws the front skirt dart. The branch is chosen by comparing the right dart point's height
    ''' with udtSetting.RaiseWaist. For example, with RaiseWaist = 1, a dart at Y = 2 takes the
    ''' first branch, Y = 0.5 the second, and only an exact Y = 1 the last.
    ''' </summary>
    Friend Sub EmpireSkirtFrontWaistDarts(ByVal LayerNum As Long, ByVal LayerColor As System.Drawing.Color)


        gbFDartHemInt = False

        ' Set layers and color
        gActiveCAD.SetLayer(-1, LayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' GetSkirtFinLength must run before GetFrontDartPoint, which supplies FUDartPoint and
        ' FLDartPoint.
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)    ' calculate the length from the style


        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' These are local copies of the global empire dart points, so the globals are never moved.
        Dim pFRDart As New Point2d
        Dim pFLDart As New Point2d
        pFRDart.X = gdpEmpireFRDart.x
        pFRDart.Y = gdpEmpireFRDart.y
        pFLDart.X = gdpEmpireFLDart.x
        pFLDart.Y = gdpEmpireFLDart.y

        ' The helper points share the darts' X values but sit on Y = 0. The legs are dropped to,
        ' or converge from, these points.
        Dim pTempFRDart As New Point2d
        Dim pTempFLDart As New Point2d
        pTempFRDart.X = pFRDart.X
        pTempFRDart.Y = 0
        pTempFLDart.X = pFLDart.X
        pTempFLDart.Y = 0

        ' The dart is above the raised waist. Both dart points are first extended straight down to
        ' Y = 0.
        If (pFRDart.Y > udtSetting.RaiseWaist) Then
            DrawDartLeg(pFRDart, pTempFRDart)       'copied from Skirts (DrawDartLeg), instead of R13 skirt (DrawDartLegNew)
            DrawDartLeg(pFLDart, pTempFLDart)

            If udtStyleText.LStyle = "Pleated" Then 'added some code here instead of getting LDartStyleNew from Skirts
                ' In the pleated case, the helpers are lifted to P0.Y only after the Y = 0 legs
                ' are drawn. Reordering these steps would move those legs.
                LocateMid(pFRDart, pFLDart, P0)     'drawing a little extra in this pleated situation
                pTempFRDart.Y = P0.Y
                pTempFLDart.Y = P0.Y
                ' Each vertical pleat line runs from the lifted helper point down to the height of
                ' FLDartPoint.
                dpP1.X = pTempFRDart.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(pTempFRDart, dpP1)
                dpP1.X = pTempFLDart.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(pTempFLDart, dpP1)

                DrawDartCenter(P0, FLDartPoint)
            Else
                ' For an unpleated dart, both legs converge on FLDartPoint from the Y = 0 helpers.
                DrawDartLeg(FLDartPoint, pTempFRDart)
                DrawDartLeg(FLDartPoint, pTempFLDart)

                LocateMid(pFRDart, pFLDart, P0)
                DrawDartCenter(P0, FLDartPoint)
            End If

        ElseIf (pFRDart.Y < udtSetting.RaiseWaist) Then
            If udtStyleText.LStyle = "Pleated" Then 'added some code here instead of getting LDartStyleNew from Skirts
                LocateMid(pFRDart, pFLDart, P0)     'drawing a little extra in this pleated situation
                pTempFRDart.Y = P0.Y
                pTempFLDart.Y = P0.Y
                dpP1.X = pTempFRDart.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(pTempFRDart, dpP1)
                dpP1.X = pTempFLDart.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(pTempFLDart, dpP1)

                DrawDartCenter(P0, FLDartPoint)
            Else
                DrawDartLeg(FLDartPoint, pFRDart)
                DrawDartLeg(FLDartPoint, pFLDart)

                LocateMid(pFRDart, pFLDart, P0)
                DrawDartCenter(P0, FLDartPoint)
            End If
        Else
            ' Heights are exactly equal. This branch draws the verticals to Y = 0, and the pleat
            ' lines below start from Y = 0 because the helpers are never lifted here.
            DrawDartLeg(pFRDart, pTempFRDart)
            DrawDartLeg(pTempFLDart, pFLDart)

            If udtStyleText.LStyle = "Pleated" Then 'added some code here instead of getting LDartStyleNew from Skirts
                dpP1.X = pTempFRDart.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(pTempFRDart, dpP1)
                dpP1.X = pTempFLDart.X
                dpP1.Y = FLDartPoint.Y
                DrawDartLeg(pTempFLDart, dpP1)

                LocateMid(pFRDart, pFLDart, P0)
                DrawDartCenter(P0, FLDartPoint)
            Else
                DrawDartLeg(FLDartPoint, pTempFRDart)
                DrawDartLeg(FLDartPoint, pTempFLDart)

                LocateMid(pFRDart, pFLDart, P0)
                DrawDartCenter(P0, FLDartPoint)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This routine mirrors the front routine for the back dart, but chooses its branch from the
    ''' left dart point's height. It reads the global points directly rather than copying them.
    ''' </summary>
    Friend Sub EmpireSkirtBackWaistDarts(ByVal LayerNum As Long, ByVal LayerColor As System.Drawing.Color)

        ' Set layers and color
        gActiveCAD.SetLayer(-1, LayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        gbBDartHemInt = False

        Call GetSkirtFinLength(BackFinLength, BackFinLength, SideBackFinLength, SideBackFinLength)  ' calculate the length from the style

        ' GetBackDartPoint fills BUDartPoint and BLDartPoint. BLDartPoint is used as the
        ' convergence point and as the lower limit of the pleat lines.
        Call GetBackDartPoint(BUDartPoint, BLDartPoint) ' if they have a normal dart

        Dim pTempBRDart As New Point2d
        Dim pTempBLDart As New Point2d
        pTempBRDart.X = gdpEmpireBRDart.x
        pTempBRDart.Y = 0
        pTempBLDart.X = gdpEmpireBLDart.x
        pTempBLDart.Y = 0

        If (gdpEmpireBLDart.Y > udtSetting.RaiseWaist) Then
            DrawDartLeg(gdpEmpireBRDart, pTempBRDart)
            DrawDartLeg(gdpEmpireBLDart, pTempBLDart)

            If udtStyleText.LStyle = "Pleated" Then 'added some code here instead of getting LDartStyleNew from Skirts
                LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                pTempBRDart.Y = P0.Y
                pTempBLDart.Y = P0.Y
                dpP1.X = pTempBRDart.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(pTempBRDart, dpP1)
                dpP1.X = pTempBLDart.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(pTempBLDart, dpP1)

                DrawDartCenter(P0, BLDartPoint)
            Else
                ' The unpleated back legs in the above-waist case are drawn with DrawDartLegNew
                ' (arguments 1, 1), unlike the other branches.
                DrawDartLegNew(BLDartPoint, pTempBRDart, 1, 1)
                DrawDartLegNew(BLDartPoint, pTempBLDart, 1, 1)

                LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                DrawDartCenter(P0, BLDartPoint)
            End If
        ElseIf gdpEmpireBLDart.Y < udtSetting.RaiseWaist Then
            If udtStyleText.LStyle = "Pleated" Then 'added some code here instead of getting LDartStyleNew from Skirts
                LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                pTempBRDart.Y = P0.Y
                pTempBLDart.Y = P0.Y
                dpP1.X = pTempBRDart.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(pTempBRDart, dpP1)
                dpP1.X = pTempBLDart.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(pTempBLDart, dpP1)

                DrawDartCenter(P0, BLDartPoint)
            Else
                DrawDartLeg(BLDartPoint, gdpEmpireBRDart)
                DrawDartLeg(BLDartPoint, gdpEmpireBLDart)

                LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                DrawDartCenter(P0, BLDartPoint)
            End If
        Else
            ' In the equal-height case, the verticals drop to Y = 0. The pleat lines then start
            ' from those unlifted helpers.
            DrawDartLeg(gdpEmpireBRDart, pTempBRDart)
            DrawDartLeg(pTempBLDart, gdpEmpireBLDart)

            If udtStyleText.LStyle = "Pleated" Then 'added some code here instead of getting LDartStyleNew from Skirts
                dpP1.X = pTempBRDart.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(pTempBRDart, dpP1)
                dpP1.X = pTempBLDart.X
                dpP1.Y = BLDartPoint.Y
                DrawDartLeg(pTempBLDart, dpP1)

                LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                DrawDartCenter(P0, BLDartPoint)
            Else
                DrawDartLeg(BLDartPoint, pTempBRDart)
                DrawDartLeg(BLDartPoint, pTempBLDart)

                LocateMid(gdpEmpireBRDart, gdpEmpireBLDart, P0)
                DrawDartCenter(P0, BLDartPoint)
            End If
        End If
    End Sub

    'Mark for the front waist dart in a Princess
    Friend Sub EmpireSkirtPrincessFrontWaistDarts(ByVal RWDart As Point2d, ByVal LWDart As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d)

        gbFDartHemInt = False
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)    ' calculate the length from the style

        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

        Dim pTempRWDart As New Point2d
        Dim pTempLWDart As New Point2d
        pTempRWDart.X = RWDart.X
        pTempRWDart.Y = 0
        pTempLWDart.X = LWDart.X
        pTempLWDart.Y = 0

        ' The branch is chosen by comparing the waist point's height with the dart point's height.
        If WaistRightDart.Y > RWDart.Y Then
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' The vertical starts at the waist point but ends at (RWDart.X, 0), so the two X
            ' values may differ.
            AddLineBP(WaistRightDart, pTempRWDart)
            AddLineBP(FLDartPoint, pTempRWDart)

            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            AddLineBP(WaistLeftDart, pTempLWDart)
            AddLineBP(FLDartPoint, pTempLWDart)
        ElseIf WaistRightDart.Y < RWDart.Y Then
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            AddLineBP(FLDartPoint, WaistRightDart)

            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            AddLineBP(FLDartPoint, WaistLeftDart)
        Else
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            AddLineBP(RWDart, pTempRWDart)
            AddLineBP(FLDartPoint, pTempRWDart)

            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            AddLineBP(pTempLWDart, LWDart)
            AddLineBP(FLDartPoint, pTempLWDart)
        End If

        ' Layer 108 and colour colLFront are restored at the end, so callers continue on the front
        ' layer whichever branch ran.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
    End Sub

    ''' <summary>
    ''' The parameter order here (left before right) differs from the front routine. Right lines go
    ''' on layer 113 (colLSBack) and left lines on layer 112 (colLBack). The branch is chosen by
    ''' comparing left-side heights.
    ''' </summary>
    Friend Sub EmpireSkirtPrincessBackWaistDarts(ByVal LWDart As Point2d, ByVal RWDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal WaistRightDart As Point2d)

        Dim pTempRWDart As New Point2d
        Dim pTempLWDart As New Point2d

        Dim u8thStepSection As Double = (udtMeas.Cf / 3) * 2

        gbBDartHemInt = False

        Call GetSkirtFinLength(BackFinLength, BackFinLength, SideBackFinLength, SideBackFinLength)  ' calculate the length from the style

        Call GetBackDartPoint(BUDartPoint, BLDartPoint) ' if they have a normal dart

        pTempRWDart.X = RWDart.X
        pTempRWDart.Y = 0
        pTempLWDart.X = LWDart.X
        pTempLWDart.Y = 0

        If WaistLeftDart.Y > LWDart.Y Then
            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)
            AddLineBP(WaistRightDart, pTempRWDart)
            AddLineBP(pTempRWDart, BLDartPoint)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            AddLineBP(WaistLeftDart, pTempLWDart)
            AddLineBP(pTempLWDart, BLDartPoint)
        ElseIf WaistLeftDart.Y < LWDart.Y Then
            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)
            AddLineBP(BLDartPoint, WaistRightDart)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            AddLineBP(BLDartPoint, WaistLeftDart)
        Else
            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)
            AddLineBP(RWDart, pTempRWDart)
            AddLineBP(pTempRWDart, BLDartPoint)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            AddLineBP(pTempLWDart, LWDart)
            AddLineBP(pTempLWDart, BLDartPoint)
        End If

        ' Layer 112 and colour colLBack are restored at the end for the caller.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
    End Sub

    ''' <summary>
    ''' Here the dart sits relative to gdSideseam rather than Y = 0.
    ''' </summary>
    Friend Sub JumpsuitEmpirePantFrontWaistDarts()

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        WaistLeftDart.X = gdpEmpireFLDart.x
        WaistLeftDart.Y = gdSideseam
        WaistRightDart.X = gdpEmpireFRDart.x
        WaistRightDart.Y = gdSideseam

        ' LocateMid runs first, and only its X survives: the Y is then replaced. For example, with
        ' gdSideseam = 20 and LFDartLength = 5, the dart point ends at Y = 15.
        LocateMid(WaistRightDart, WaistLeftDart, FLDartPoint)
        FLDartPoint.Y = -udtSetting.LFDartLength + gdSideseam

        ' Both legs are extended to RaiseWaist + gdSideseam. The centre line below reaches that
        ' same height from FLDartPoint.
        dpP1.X = WaistRightDart.X
        dpP1.Y = udtSetting.RaiseWaist + gdSideseam
        DrawDartLeg(WaistRightDart, dpP1)
        dpP1.X = WaistLeftDart.X
        dpP1.Y = udtSetting.RaiseWaist + gdSideseam
        DrawDartLeg(WaistLeftDart, dpP1)

        DrawDartLeg(WaistRightDart, FLDartPoint)
        DrawDartLeg(WaistLeftDart, FLDartPoint)
        dpP0.X = FLDartPoint.X
        dpP0.Y = udtSetting.RaiseWaist + gdSideseam
        DrawDartLeg(FLDartPoint, dpP0)
    End Sub

    ''' <summary>
    ''' No layer or colour is set here, so this routine draws on whatever is active when it is
    ''' called.
    ''' </summary>
    Friend Sub JumpsuitEmpirePantBackWaistDarts()

        Dim pSdetemp As New Point2d

        ' Only the Y of pSdetemp is used: the back side-waist height plus gdSideseam, which is the
        ' top of both vertical legs.
        pSdetemp.X = -gdBodyWidth
        pSdetemp.Y = gdpBSideWaist.Y + gdSideseam

        Dim pSdot As New Point2d

        pSdot.X = gdpBSideWaist.X
        pSdot.Y = gdpBSideWaist.Y + gdSideseam

        WaistLeftDart.X = gdpEmpireBLDart.x
        WaistLeftDart.Y = gdSideseam
        WaistRightDart.X = gdpEmpireBRDart.x
        WaistRightDart.Y = gdSideseam

        LocateMid(WaistRightDart, WaistLeftDart, BLDartPoint)
        ' The dart point is placed LBDartLength below gdSideseam, using X from LocateMid.
        BLDartPoint.Y = -udtSetting.LBDartLength + gdSideseam

        dpP0.X = WaistLeftDart.X
        dpP0.Y = pSdetemp.y
        DrawDartLeg(dpP0, WaistLeftDart)
        dpP1.X = WaistRightDart.X
        dpP1.Y = pSdetemp.y
        DrawDartLeg(WaistRightDart, dpP1)

        DrawDartLeg(WaistLeftDart, BLDartPoint)
        DrawDartLeg(WaistRightDart, BLDartPoint)
        ' Unlike the legs, the centre line rises to RaiseWaist + gdSideseam rather than to the
        ' side-waist height.
        dpP0.X = BLDartPoint.X
        dpP0.Y = udtSetting.RaiseWaist + gdSideseam
        DrawDartLeg(BLDartPoint, dpP0)
    End Sub
End Module
