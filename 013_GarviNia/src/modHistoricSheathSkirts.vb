' Draws the front and back skirt pieces of sheath-style historic gowns into the active CAD
' drawing, as straight or flared skirts, either plain or princess-seamed. The four HistoricDraw
' entry points place the side hip point for the body side and then pick a straight or flared
' routine by HemlineSweep. Each routine works out the hem points and chooses, segment by segment,
' between a straight line and a shallow arc. It draws on the layer and colour for the garment and
' component, and stores hem lengths in gdFHemline or gdBHemline. Module-level points such as
' FSideHip, FSideHem, CfHem and the scratch point dpP1 are shared, so a routine reads whatever its
' caller or an earlier step left in them. y grows more negative going down the body, so a larger y
' is higher.
Option Strict Off
Option Explicit On

Imports System.Math

Module modHistoricSheathSkirts
    ''' <summary>
    ''' Hem-level point on the front dart line, filled by GetFrontDartPointHemInt; its y becomes
    ''' FCenterHem.y, and when gbFDartHemInt is set it is also the base for raising FLDartPoint half
    ''' a unit.
    ''' </summary>
    Private FDartPt As Point2d
    ''' <summary>
    ''' Back counterpart of FDartPt, filled by GetBackDartPointHemInt and used the same way for
    ''' BCenterHem and BLDartPoint.
    ''' </summary>
    Private BDartPt As Point2d
    ''' <summary>
    ''' Lower end of the front centre panel's dart edge. The straight princess routine hands it to
    ''' SkirtFrontPrincessHemShapes; the flared routine swings it by -dAngle and ends the centre hem
    ''' arc on it.
    ''' </summary>
    Private FCenterHem As Point2d
    Private BCenterHem As Point2d
    ''' <summary>
    ''' Hem end of the front side panel's dart edge. It starts straight below FLDartPoint at
    ''' FrontFinLength and is swung outward by dAngle before the side-panel hem arc is drawn to it.
    ''' </summary>
    Private SideFrontHem As Point2d
    Private SideBackHem As Point2d
    Private FSideWaist As Point2d
    ''' <summary>
    ''' Scratch points: dpP0 holds start points for markings and seam lines, and dpP1 holds the
    ''' middle point of nearly every arc or a temporary reference point. Each method assigns them
    ''' just before reading them.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    ''' <summary>
    ''' Lower tip of the front dart, set at -LFDartLength under the dart's x and raised half a unit
    ''' when the hem would reach it.
    ''' </summary>
    Private FLDartPoint As Point2d
    Private BLDartPoint As Point2d
    ''' <summary>
    ''' Point where a flared front side seam leaves the waist-to-hip curve or the hip-to-hem line,
    ''' at FlareDepth from the waist.
    ''' </summary>
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    ''' <summary>
    ''' Front side seam point at hip depth. The entry point sets its x for the body side, and the
    ''' drawing routines start their lower seam segments from it.
    ''' </summary>
    Private FSideHip As Point2d
    Private HemAllowance As Double
    Private LegLength As Double
    Private FWaist As Double
    Private CfHem As Point2d
    Private CbHem As Point2d
    ''' <summary>
    ''' Flare angle from INCHtoRAD. The princess flared routines compute it while drawing the side
    ''' panel and reuse the same value for the centre panel's dart edge.
    ''' </summary>
    Private dAngle As Double
    Private SideHem As Point2d
    ''' <summary>
    ''' Front side seam point at the hem, recomputed by the hemline and intersection helpers and
    ''' then swung outward in the flared routines.
    ''' </summary>
    Private FSideHem As Point2d
    Private SideHip As Point2d
    Private BSideHem As Point2d
    Private BSideHip As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    ''' <summary>
    ''' Finished front length stored as a negative y. The princess flared front lowers it further by
    ''' CfExtension before using it as the hem level.
    ''' </summary>
    Private FrontFinLength As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private BackFinLength As Double
    Private FHip As Double
    Private BHip As Double
    Private BWaist As Double

#Region "Sheath Hemline Calculations"
    ''' <summary>
    ''' FSideWaist and FHip are parameters that hide the module fields of the same names, so FHip
    ''' here is only the caller's value; FSideHip, FSideHem and CfHem are the shared module fields.
    ''' </summary>
    Friend Sub HistoricDrawSheathFrontSkirt(ByRef FSideWaist As Point2d, ByVal FHip As Double)
        Select Case giFBodySide
            Case BODY_LEFT
                ' Left-side front pieces lie at negative x with centre front at x = 0, so the hip
                ' point sits at -FHip. The waist point is used exactly as the caller gave it.
                FSideHip.x = -(FHip)
                FSideHip.y = -udtSetting.HipDepth
            Case BODY_RIGHT
                ' The right side mirrors into positive x, so the waist x is forced positive to
                ' match the hip point at +FHip. Because FSideWaist is ByRef, the caller's point is
                ' changed as well.
                FSideWaist.x = Abs(FSideWaist.x)
                FSideHip.x = (FHip)
                FSideHip.y = -udtSetting.HipDepth
        End Select
        ' HemlineSweep 1 or 3 gives a straight skirt, which works out its own hemline. The flared
        ' routine expects CfHem and FSideHem to be ready, so in that case the hemline is
        ' calculated first here.
        Select Case udtStyle.HemlineSweep
            Case 1, 3
                HistoricSheathStraightSkirtFront(FSideWaist)
            Case Else
                CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                HistoricSheathFlaredSkirtFront(CfHem, FSideWaist, FSideHip, FSideHem)
        End Select
    End Sub
    ''' <summary>
    ''' Back pieces are drawn shifted left by gdBodyWidth, with centre back at x = -gdBodyWidth.
    ''' With gdBodyWidth 30 and BHip 10, the left hip point lands at -20 and the right one at -40,
    ''' one hip width on either side of centre back at -30.
    ''' </summary>
    Friend Sub HistoricDrawSheathBackSkirt(ByRef BSideWaist As Point2d, ByVal BHip As Double)
        Select Case giBBodySide
            Case BODY_LEFT : BSideHip.x = -(gdBodyWidth - BHip) : BSideHip.y = -udtSetting.HipDepth
            Case BODY_RIGHT : BSideHip.x = -(gdBodyWidth + BHip) : BSideHip.y = -udtSetting.HipDepth
        End Select
        ' Same split as the front: 1 or 3 is straight. For a flared back, CbHem and BSideHem are
        ' calculated here before the flared routine reads them.
        Select Case udtStyle.HemlineSweep
            Case 1, 3
                HistoricSheathStraightSkirtBack(BSideWaist)
            Case Else
                CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                HistoricSheathFlaredSkirtBack(CbHem, BSideWaist, BSideHip, BSideHem)
        End Select
    End Sub
    ''' <summary>
    ''' No hip or side points are set here; the chosen routine places them. The straight routine
    ''' takes the dart points in a different argument order from the flared one, so the arguments
    ''' are lined up to match each declaration.
    ''' </summary>
    Friend Sub HistoricDrawSheathPrincessFrontSkirt(ByRef FUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
        Select Case udtStyle.HemlineSweep
            Case 1, 3 : HistoricSheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
            Case Else : HistoricSheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
        End Select
    End Sub
    Friend Sub HistoricDrawSheathPrincessBackSkirt(ByRef BUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)
        ' As with the front, only the straight-or-flared choice is made here. The straight back
        ' routine receives BUDartPoint by reference in its first parameter and changes its y.
        Select Case udtStyle.HemlineSweep
            Case 1, 3 : HistoricSheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
            Case Else : HistoricSheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart, BSideWaist, BHip)
        End Select
    End Sub
#End Region

#Region "Sheath Skirt Styles"
    ''' <summary>
    ''' Draws a straight sheath front: the side seam from waist to hem, then the hem shapes. Which
    ''' segments are curves depends on how the side hem sits against the dart tip and the hip depth.
    ''' </summary>
    Friend Sub HistoricSheathStraightSkirtFront(ByRef FSideWaist As Point2d)
        ' Undergarments, and garment type 8 with component 1 to 3, go on the upper front skirt
        ' layer; a lining goes on the lining layer. Any other garment type keeps whatever layer is
        ' already active.
        Select Case giGarmentType
            Case UNDERGARMENT
                gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UFSKIRT)
                gActiveCAD.SetColor(CAD_DRAW_LAYER, colUFront)
            Case 8
                Select Case giComponentFlag
                    Case 1 To 3
                        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UFSKIRT)
                        gActiveCAD.SetColor(CAD_DRAW_LAYER, colUFront)
                    Case LINING
                        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_LFSKIRT)
                        gActiveCAD.SetColor(CAD_DRAW_LAYER, colLFront)
                End Select
        End Select

        ' With a line waist fit, the side seam hangs straight down from the waist. Garment type 3
        ' with ULength 3 first snaps the waist and hip x to the shared gdpFSideWaist point.
        If udtStyle.WaistFit = WAIST_FIT_LINE Then
            If giGarmentType = 3 And udtStyle.ULength = 3 Then
                FSideWaist.x = gdpFSideWaist.x
                FSideHip.x = gdpFSideWaist.x
            Else
                FSideHip.x = FSideWaist.x
            End If
            ' Only the line-fit case resets the hip y here; a fitted waist relies on the y the
            ' entry point already set.
            FSideHip.y = -udtSetting.HipDepth
        End If

        ' Fit garments get a marking along the hip line, from centre front at x = 0 to the side
        ' hip point.
        If udtStyleText.UStyle = "FitGarment" Or udtStyleText.UStyle = "UndartedFitGarment" Then
            dpP0.x = 0
            dpP0.y = FSideHip.y
            DrawMarkings(dpP0, FSideHip)
        End If

        ' CfHem and FSideHem are worked out from FSideHip, and every branch below tests FSideHem.y
        ' as this call leaves it.
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

        ' Four cases by where the side hem falls. With LFDartLength 5 and HipDepth 8, a hem at y =
        ' -4 is at or above the dart tip (first case), -8 is exactly at the hip (second), -6 is
        ' between tip and hip (third), and -20 is below the hip (last).
        If FSideHem.y >= -udtSetting.LFDartLength Then
            If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                ' For a fitted waist, the hem point is handed to CalcFrontSideHemInt together with
                ' the waist and hip points before the seam is drawn, so the seam ends wherever
                ' that call leaves FSideHem.
                CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            End If

            ' Left front: the piece extends to negative x. A straight line is used when the waist
            ' lies right of the hem or within 0.1 of it; otherwise an arc is used. With waist x -9
            ' and hem x -10, -9 < -10 is false and the gap is 1, so the seam is an arc.
            Select Case giFBodySide
                Case BODY_LEFT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        If FSideWaist.x < FSideHem.x Then
                            AddLineBP(FSideWaist, FSideHem)
                        ElseIf Abs(FSideHem.x - FSideWaist.x) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHem)
                        Else
                            ' The arc's middle point sits a quarter unit above the hem at the same
                            ' x, so the curve meets the hem almost vertically.
                            dpP1.x = FSideHem.x : dpP1.y = FSideHem.y + 1 / 4
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHem)
                    End If
                Case BODY_RIGHT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        ' Right front mirrors the test: a waist x greater than the hem x means the
                        ' seam does not widen outward, so a straight line is enough.
                        If FSideWaist.x > FSideHem.x Then
                            AddLineBP(FSideWaist, FSideHem)
                        ElseIf Abs(FSideHem.x - FSideWaist.x) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.x = FSideHem.x : dpP1.y = FSideHem.y + 1 / 4
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHem)
                    End If
            End Select

        ElseIf FSideHem.y = -udtSetting.HipDepth Then
            FSideHem.y = FSideHip.y
            Select Case giFBodySide
                Case BODY_LEFT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        If FSideWaist.x < FSideHem.x Then
                            AddLineBP(FSideWaist, FSideHem)
                        ElseIf Abs(FSideHem.x - FSideWaist.x) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.x = FSideHem.x : dpP1.y = FSideHem.y + 1 / 4
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHem)
                    End If
                Case BODY_RIGHT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        If FSideWaist.x > FSideHem.x Then
                            AddLineBP(FSideWaist, FSideHem)
                        ElseIf Abs(FSideHem.x - FSideWaist.x) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.x = FSideHem.x : dpP1.y = FSideHem.y + 1 / 4
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHem)
                    End If
            End Select


        ElseIf FSideHem.y > -udtSetting.HipDepth Then
            If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            End If
            Select Case giFBodySide
                Case BODY_LEFT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        If FSideWaist.x < FSideHem.x Then
                            AddLineBP(FSideWaist, FSideHem)
                        ElseIf Abs(FSideHem.x - FSideWaist.x) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.x = FSideHem.x : dpP1.y = FSideHem.y + 1 / 4
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHem)
                    End If
                Case BODY_RIGHT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        If FSideWaist.x > FSideHem.x Then
                            AddLineBP(FSideWaist, FSideHem)
                        ElseIf Abs(FSideHem.x - FSideWaist.x) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.x = FSideHem.x : dpP1.y = FSideHem.y + 1 / 4
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHem)
                    End If
            End Select
        Else
            dpP1.x = FSideHip.x : dpP1.y = FSideHip.y + 1 / 4
            Select Case giFBodySide
                Case BODY_LEFT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        If FSideWaist.x < FSideHip.x Then
                            AddLineBP(FSideWaist, FSideHip)
                        ElseIf Abs(FSideHip.x - FSideWaist.x) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHip)
                        Else
                            AddArcBP(FSideWaist, dpP1, FSideHip)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHip)
                    End If
                Case BODY_RIGHT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        If FSideWaist.x > FSideHip.x Then
                            AddLineBP(FSideWaist, FSideHip)
                        ElseIf Abs(FSideHip.x - FSideWaist.x) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHip)
                        Else
                            AddArcBP(FSideWaist, dpP1, FSideHip)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHip)
                    End If

            End Select
            ' From the hip down, the seam is straight whatever the waist fit.
            AddLineBP(FSideHip, FSideHem)
        End If
        ' The hem shapes receive the final FSideHem, including any changes made by the branches
        ' above.
        SkirtFrontHemShapes(CfHem, FSideHem)
    End Sub
    ''' <summary>
    ''' Back version of the straight sheath skirt. It uses a local BCfHem, so the module's CbHem is
    ''' not touched, and it mirrors every left/right test of the front.
    ''' </summary>
    Friend Sub HistoricSheathStraightSkirtBack(ByRef BSideWaist As Point2d)
        Dim BCfHem As Point2d

        Select Case giGarmentType
            Case UNDERGARMENT
                gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UBSKIRT)
                gActiveCAD.SetColor(CAD_DRAW_LAYER, colUBack)
            Case 8
                Select Case giComponentFlag
                    Case 1 To 3
                        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UBSKIRT)
                        gActiveCAD.SetColor(CAD_DRAW_LAYER, colUBack)
                    Case LINING
                        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_LBSKIRT)
                        gActiveCAD.SetColor(CAD_DRAW_LAYER, colLBack)
                End Select
        End Select

        ' Only x is set for a line fit; BSideHip.y is kept from the entry point.
        If udtStyle.WaistFit = WAIST_FIT_LINE Then
            If giGarmentType = 3 And udtStyle.ULength = 3 Then
                BSideWaist.x = gdpBSideWaist.x
                BSideHip.x = gdpBSideWaist.x
            Else
                BSideHip.x = BSideWaist.x
            End If
        End If

        ' Fit garments get a hip-line marking from centre back at x = -gdBodyWidth to the side hip
        ' point.
        If udtStyleText.UStyle = "FitGarment" Or udtStyleText.UStyle = "UndartedFitGarment" Then
            dpP0.x = -gdBodyWidth
            dpP0.y = BSideHip.y
            DrawMarkings(dpP0, BSideHip)
        End If

        CalcBackSkirtHemline(BCfHem, BSideHip, BSideHem)

        ' Same four cases as the front, using the back dart length. A non-fitted waist in this
        ' first case is always a straight line.
        If BSideHem.y >= -udtSetting.LBDartLength Then
            If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            End If
            If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                Select Case giBBodySide
                    Case BODY_LEFT
                        ' Back left is mirrored from the front left, so a straight line is used
                        ' when the waist x is greater than the hem x. With waist -21 and hem -20,
                        ' the test fails and the gap is 1, so an arc is drawn.
                        If BSideWaist.x > BSideHem.x Then
                            AddLineBP(BSideWaist, BSideHem)
                        ElseIf Abs(BSideHem.x - BSideWaist.x) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.x = BSideHem.x : dpP1.y = BSideHem.y + 1 / 4
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Case BODY_RIGHT
                        If BSideWaist.x < BSideHem.x Then
                            AddLineBP(BSideWaist, BSideHem)
                        ElseIf Abs(BSideHem.x - BSideWaist.x) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.x = BSideHem.x : dpP1.y = BSideHem.y + 1 / 4
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                End Select
            Else
                AddLineBP(BSideWaist, BSideHem)
            End If
        ElseIf BSideHem.y = -udtSetting.HipDepth Then
            BSideHem.y = BSideHip.y
            Select Case giBBodySide
                Case BODY_LEFT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        If BSideWaist.x > BSideHem.x Then
                            AddLineBP(BSideWaist, BSideHem)
                        ElseIf Abs(BSideHem.x - BSideWaist.x) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.x = BSideHem.x : dpP1.y = BSideHem.y + 1 / 4
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHem)
                    End If
                Case BODY_RIGHT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        If BSideWaist.x < BSideHem.x Then
                            AddLineBP(BSideWaist, BSideHem)
                        ElseIf Abs(BSideHem.x - BSideWaist.x) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.x = BSideHem.x : dpP1.y = BSideHem.y + 1 / 4
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHem)
                    End If
            End Select
        ElseIf BSideHem.y > -udtSetting.HipDepth Then
            If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            End If

            Select Case giBBodySide
                Case BODY_LEFT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        If BSideWaist.x > BSideHem.x Then
                            AddLineBP(BSideWaist, BSideHem)
                        ElseIf Abs(BSideHem.x - BSideWaist.x) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.x = BSideHem.x : dpP1.y = BSideHem.y + 1 / 4
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHem)
                    End If
                Case BODY_RIGHT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        If BSideWaist.x < BSideHem.x Then
                            AddLineBP(BSideWaist, BSideHem)
                        ElseIf Abs(BSideHem.x - BSideWaist.x) < 0.1 Then
                            AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.x = BSideHem.x : dpP1.y = BSideHem.y + 1 / 4
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHem)
                    End If
            End Select
        Else
            dpP1.x = BSideHip.x : dpP1.y = BSideHip.y + 1 / 4
            Select Case giBBodySide
                Case BODY_LEFT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        If BSideWaist.x > dpP1.x Then
                            AddLineBP(BSideWaist, BSideHip)
                        Else
                            AddArcBP(BSideWaist, dpP1, BSideHip)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHip)
                    End If
                Case BODY_RIGHT
                    If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                        If BSideWaist.x < dpP1.x Then
                            AddLineBP(BSideWaist, BSideHip)
                        Else
                            AddArcBP(BSideWaist, dpP1, BSideHip)
                        End If
                    Else
                        AddLineBP(BSideWaist, BSideHip)
                    End If
            End Select
            ' A straight drop from the hip to the hem, then the back hem shapes from BCfHem to the
            ' final BSideHem.
            AddLineBP(BSideHip, BSideHem)
        End If
        SkirtBackHemShapes(BCfHem, BSideHem)
    End Sub
    ''' <summary>
    ''' Draws a flared front side seam and the front hem arc. The parameters are the module fields
    ''' passed by reference, so writes to FSideHem here update the shared point. FlareDepth chooses
    ''' where on the seam the flare begins.
    ''' </summary>
    Friend Sub HistoricSheathFlaredSkirtFront(ByRef CfHem As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)
        Dim HemlineExt As Double
        Dim TempAngle As Double

        GetExtensions(HemlineExt, TempAngle)

        ' The layer is chosen by component only: components 1 to 3 use the upper layer, a lining
        ' uses the lining layer.
        Select Case giComponentFlag
            Case 1 To 3
                gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UFSKIRT)
                gActiveCAD.SetColor(CAD_DRAW_LAYER, colUFront)
            Case LINING
                gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_LFSKIRT)
                gActiveCAD.SetColor(CAD_DRAW_LAYER, colLFront)
        End Select

        ' With no flare depth, the whole seam from the waist is swung. LinePt is given the
        ' original leg length, so the hem point keeps its distance from the waist and only turns
        ' by dAngle: negative on the left, positive on the right, which opens the seam outward on
        ' either side.
        If udtSetting.FlareDepth = 0 Then
            dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
            Select Case giFBodySide
                Case BODY_LEFT
                    LegLength = LINELENGTH(FSideWaist, FSideHem)
                    LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                Case BODY_RIGHT
                    LegLength = LINELENGTH(FSideWaist, FSideHem)
                    LinePt(FSideWaist, FSideHem, LegLength, dAngle, FSideHem)
            End Select
            AddLineBP(FSideWaist, FSideHem)
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            dpP1.x = FSideHip.x : dpP1.y = FSideHip.y + 1 / 4
            ' Flare begins above the hip: LocatePtArc finds FMidHip at FlareDepth along the
            ' waist-to-hip curve, and the arc is drawn only down to that point.
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FMidHip)
            dpP1.x = FMidHip.x : dpP1.y = FMidHip.y + 1 / 4
            AddArcBP(FSideWaist, dpP1, FMidHip)
            ' The flare is measured from a reference point straight below FMidHip at hem level, so
            ' dAngle is computed for that vertical leg and not for the slanted seam.
            dpP1.x = FMidHip.x : dpP1.y = FSideHem.y
            dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
            Select Case giFBodySide
                Case BODY_LEFT
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
                Case BODY_RIGHT
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            AddLineBP(FMidHip, FSideHem)
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            ' Flare begins exactly at the hip: the full waist-to-hip arc is drawn, then the leg
            ' from the hip straight down to hem level is swung.
            dpP1.x = FSideHip.x : dpP1.y = FSideHip.y + 1 / 4
            AddArcBP(FSideWaist, dpP1, FSideHip)
            dpP1.x = FSideHip.x : dpP1.y = FSideHem.y
            dAngle = INCHtoRAD(FSideHip, dpP1, udtSetting.HemFlare)
            Select Case giFBodySide
                Case BODY_LEFT
                    LegLength = LINELENGTH(FSideHip, dpP1)
                    LinePt(FSideHip, dpP1, LegLength, -dAngle, FSideHem)
                Case BODY_RIGHT
                    LegLength = LINELENGTH(FSideHip, dpP1)
                    LinePt(FSideHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            AddLineBP(FSideHip, FSideHem)
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            ' Flare begins below the hip. With HipDepth 8 and FlareDepth 12, FMidHip is placed 4
            ' units down the hip-to-hem line; that stretch stays straight before the swung leg
            ' starts.
            dpP1.x = FSideHip.x : dpP1.y = FSideHip.y + 1 / 4
            AddArcBP(FSideWaist, dpP1, FSideHip)
            Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FMidHip)
            AddLineBP(FSideHip, FMidHip)
            dpP1.x = FMidHip.x : dpP1.y = FSideHem.y
            dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
            Select Case giFBodySide
                Case BODY_LEFT
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
                Case BODY_RIGHT
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            AddLineBP(FMidHip, FSideHem)
        End If
        ' The hem arc runs from centre front to the flared side hem, with its middle point 3 units
        ' toward the side at centre-front height. Only the left branch records gdFHemline, adding
        ' gdFHemlineExt to the arc length.
        Select Case giFBodySide
            Case BODY_LEFT
                dpP1.x = CfHem.x - 3 : dpP1.y = CfHem.y
                AddArcBP(CfHem, dpP1, FSideHem)
                gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
            Case BODY_RIGHT
                dpP1.x = CfHem.x + 3 : dpP1.y = CfHem.y
                AddArcBP(CfHem, dpP1, FSideHem)
        End Select
    End Sub
    ''' <summary>
    ''' Back version of the flared seam. Layers follow the garment type as in the straight back, and
    ''' each rotation sign is the reverse of the front's because the back piece is mirrored.
    ''' </summary>
    Friend Sub HistoricSheathFlaredSkirtBack(ByRef CbHem As Point2d, ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)
        Select Case giGarmentType
            Case UNDERGARMENT
                gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UBSKIRT)
                gActiveCAD.SetColor(CAD_DRAW_LAYER, colUBack)
            Case 8
                Select Case giComponentFlag
                    Case 1 To 3
                        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UBSKIRT)
                        gActiveCAD.SetColor(CAD_DRAW_LAYER, colUBack)
                    Case LINING
                        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_LBSKIRT)
                        gActiveCAD.SetColor(CAD_DRAW_LAYER, colLBack)
                End Select
        End Select

        If udtSetting.FlareDepth = 0 Then
            dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
            Select Case giBBodySide
                Case BODY_LEFT
                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    ' Back left turns by +dAngle where front left uses -dAngle, so both flare away
                    ' from their own centre line.
                    LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                Case BODY_RIGHT
                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    LinePt(BSideWaist, BSideHem, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BSideWaist, BSideHem)
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            dpP1.x = BSideHip.x : dpP1.y = BSideHip.y + 1 / 4
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BMidHip)
            dpP1.x = BMidHip.x : dpP1.y = BMidHip.y + 1 / 4
            AddArcBP(BSideWaist, dpP1, BMidHip)
            dpP1.x = BMidHip.x : dpP1.y = BSideHem.y
            dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
            Select Case giBBodySide
                Case BODY_LEFT
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
                Case BODY_RIGHT
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BMidHip, BSideHem)
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            dpP1.x = BSideHip.x : dpP1.y = BSideHip.y + 1 / 4
            AddArcBP(BSideWaist, dpP1, BSideHip)
            dpP1.x = BSideHip.x : dpP1.y = BSideHem.y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)
            Select Case giBBodySide
                Case BODY_LEFT
                    LegLength = LINELENGTH(BSideHip, dpP1)
                    LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
                Case BODY_RIGHT
                    LegLength = LINELENGTH(BSideHip, dpP1)
                    LinePt(BSideHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BSideHip, BSideHem)
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            dpP1.x = BSideHip.x : dpP1.y = BSideHip.y + 1 / 4
            AddArcBP(BSideWaist, dpP1, BSideHip)
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BMidHip)
            AddLineBP(BSideHip, BMidHip)
            dpP1.x = BMidHip.x : dpP1.y = BSideHem.y
            dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
            Select Case giBBodySide
                Case BODY_LEFT
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
                Case BODY_RIGHT
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BMidHip, BSideHem)
        End If
        Select Case giBBodySide
            ' The middle point of the hem arc is 3 units from centre back toward the side: to the
            ' right for the left back (side at greater x) and to the left for the right back. Both
            ' sides record gdBHemline.
            Case BODY_LEFT : dpP1.x = CbHem.x + 3 : dpP1.y = CbHem.y : AddArcBP(CbHem, dpP1, BSideHem) : gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
            Case BODY_RIGHT : dpP1.x = CbHem.x - 3 : dpP1.y = CbHem.y : AddArcBP(CbHem, dpP1, BSideHem) : gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
        End Select
    End Sub
    ''' <summary>
    ''' Draws the outer side seam of a straight princess front and passes the centre-panel and dart
    ''' points to SkirtFrontPrincessHemShapes. Only the left-side placement at -FHip is handled
    ''' here.
    ''' </summary>
    Friend Sub HistoricSheathPrincessStraightSkirtFront(ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef DartPoint As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
        Dim FCfHem As Point2d

        ' A line fit puts the hip and hem straight under the waist. The hem y is read from
        ' SideFrontFinLength as earlier code left it; in this module it is written by
        ' HistoricSheathPrincessFlaredSkirtFront and passed to HistoricGetSkirtFinLength.
        If udtStyle.WaistFit = WAIST_FIT_LINE Then
            FSideHip.x = FSideWaist.x : FSideHip.y = -udtSetting.HipDepth
            FSideHem.x = FSideWaist.x : FSideHem.y = SideFrontFinLength
        Else
            FSideHip.x = -FHip : FSideHip.y = -udtSetting.HipDepth
        End If

        CalcFrontSkirtHemline(FCfHem, FSideHip, FSideHem)

        ' The dart tip starts at full dart depth under the upper dart point's x; the cases below
        ' may raise it.
        FLDartPoint.x = DartPoint.x : FLDartPoint.y = -udtSetting.LFDartLength

        ' For garment type 3 with ULength 4, the dart handling depends on FWaistStyle. Any other
        ' FWaistStyle leaves FCenterHem and FLDartPoint.y unchanged from before.
        If giGarmentType = 3 And udtStyle.ULength = 4 Then
            Select Case udtStyle.FWaistStyle
                Case SHORTENED_DART_POINT
                    ' With LFDartLength 5 and a centre hem at y = -4, the hem is above the tip (-4
                    ' > -5), so the tip is raised to -3.5, half a unit above the hem.
                    FCenterHem.x = FLDartPoint.x : FCenterHem.y = FCfHem.y
                    If FCfHem.y > -udtSetting.LFDartLength Then
                        FLDartPoint.y = FCfHem.y + 1 / 2
                    End If
                Case SHORTENED_DART_HEIGHT, ANGLED_DART
                    ' For a shortened dart height or an angled dart, the centre panel ends where
                    ' GetFrontDartPointHemInt puts FDartPt. The tip is raised only when
                    ' gbFDartHemInt is set after that call.
                    GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, FCfHem, FSideHem, FDartPt)
                    FCenterHem.x = FLDartPoint.x : FCenterHem.y = FDartPt.y
                    If gbFDartHemInt Then
                        FLDartPoint.y = FDartPt.y + 1 / 2
                    End If
            End Select
        Else
            FCenterHem.x = FLDartPoint.x : FCenterHem.y = FCfHem.y
            If FCfHem.y > -udtSetting.LFDartLength Then
                FLDartPoint.y = FCfHem.y + 1 / 2
            End If
        End If

        'outer hemline
        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength
                    Case 4
                        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_USFSKIRT)
                        gActiveCAD.SetColor(CAD_DRAW_LAYER, colUSFront)
                    Case Else
                        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_LSFSKIRT)
                        gActiveCAD.SetColor(CAD_DRAW_LAYER, colLSFront)
                End Select
            Case Else
                gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_USFSKIRT)
                gActiveCAD.SetColor(CAD_DRAW_LAYER, colUSFront)
        End Select

        ' Unlike the plain straight skirt, the hem intersection is recalculated here whatever the
        ' waist fit, and only the line-or-arc choice depends on fit.
        If FSideHem.y >= -udtSetting.LFDartLength Then
            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                If FSideWaist.x < FSideHem.x Then
                    AddLineBP(FSideWaist, FSideHem)
                ElseIf Abs(FSideHem.x - FSideWaist.x) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.x = FSideHem.x : dpP1.y = FSideHem.y + 1 / 4
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                AddLineBP(FSideWaist, FSideHem)
            End If

        ElseIf FSideHem.y = -udtSetting.HipDepth Then
            If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                If FSideWaist.x < FSideHem.x Then
                    AddLineBP(FSideWaist, FSideHem)
                ElseIf Abs(FSideHem.x - FSideWaist.x) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.x = FSideHem.x : dpP1.y = FSideHem.y + 1 / 4
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                AddLineBP(FSideWaist, FSideHem)
            End If

        ElseIf FSideHem.y > -udtSetting.HipDepth Then
            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                If FSideWaist.x < FSideHem.x Then
                    AddLineBP(FSideWaist, FSideHem)
                ElseIf Abs(FSideHem.x - FSideWaist.x) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.x = FSideHem.x : dpP1.y = FSideHem.y + 1 / 4
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                AddLineBP(FSideWaist, FSideHem)
            End If
        Else
            ' Below the hip, the fitted test compares the waist with the hem x rather than the hip
            ' x, then the seam drops straight from the hip to the hem.
            dpP1.x = FSideHip.x : dpP1.y = FSideHip.y + 1 / 4
            If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                If FSideWaist.x < FSideHem.x Then
                    AddLineBP(FSideWaist, FSideHip)
                ElseIf Abs(FSideHem.x - FSideWaist.x) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
            Else
                AddLineBP(FSideWaist, FSideHip)
            End If

            AddLineBP(FSideHip, FSideHem)
        End If
        ' The hem shapes receive the dart legs in right-then-left order, along with the possibly
        ' raised dart tip.
        SkirtFrontPrincessHemShapes(FCfHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
    End Sub
    ''' <summary>
    ''' Back version of the straight princess skirt. BLDartPoint is the caller's upper back dart
    ''' point passed by reference, so the dart tip changes below move the caller's point too.
    ''' </summary>
    Friend Sub HistoricSheathPrincessStraightSkirtBack(ByRef BLDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)
        Dim BCfHem As Point2d

        ' A line fit hangs the back side seam straight down, with the hem at SideBackFinLength as
        ' earlier code left it.
        If udtStyle.WaistFit = WAIST_FIT_LINE Then
            BSideHip.x = BSideWaist.x : BSideHip.y = -udtSetting.HipDepth
            BSideHem.x = BSideWaist.x : BSideHem.y = SideBackFinLength
        Else
            BSideHip.x = -(gdBodyWidth - BHip) : BSideHip.y = -udtSetting.HipDepth
        End If

        CalcBackSkirtHemline(BCfHem, BSideHip, BSideHem)

        ' Only the y changes: the caller's point is pushed down to the back dart depth.
        BLDartPoint.x = BLDartPoint.x : BLDartPoint.y = -udtSetting.LBDartLength

        ' Same dart-tip rules as the front, using the back waist style, GetBackDartPointHemInt and
        ' gbBDartHemInt.
        If giGarmentType = 3 And udtStyle.ULength = 4 Then
            Select Case udtStyle.BWaistStyle
                Case SHORTENED_DART_POINT
                    BCenterHem.x = BLDartPoint.x : BCenterHem.y = BCfHem.y
                    If BCfHem.y > -udtSetting.LBDartLength Then
                        BLDartPoint.y = BCfHem.y + 1 / 2
                    End If
                Case SHORTENED_DART_HEIGHT, ANGLED_DART
                    GetBackDartPointHemInt(WaistLeftDart, BLDartPoint, BCfHem, BSideHem, BDartPt)
                    BCenterHem.x = BLDartPoint.x : BCenterHem.y = BDartPt.y
                    If gbBDartHemInt Then
                        BLDartPoint.y = BDartPt.y + 1 / 2
                    End If
            End Select
        Else
            BCenterHem.x = BLDartPoint.x : BCenterHem.y = BCfHem.y
            If BCfHem.y > -udtSetting.LBDartLength Then
                BLDartPoint.y = BCfHem.y + 1 / 2
            End If
        End If


        'hemline
        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength
                    Case 4
                        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_USBSKIRT)
                        gActiveCAD.SetColor(CAD_DRAW_LAYER, colUSBack)
                    Case Else
                        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_LSBSKIRT)
                        gActiveCAD.SetColor(CAD_DRAW_LAYER, colLSBack)
                End Select
            Case Else
                gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_USBSKIRT)
                gActiveCAD.SetColor(CAD_DRAW_LAYER, colUSBack)
        End Select


        ' Same four hem cases as the front, mirrored for the back, so a straight line is used when
        ' the waist x is greater than the hem x.
        If BSideHem.y >= -udtSetting.LBDartLength Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                If BSideWaist.x > BSideHem.x Then
                    AddLineBP(BSideWaist, BSideHem)
                ElseIf Abs(BSideHem.x - BSideWaist.x) < 0.1 Then
                    AddLineBP(BSideWaist, BSideHem)
                Else
                    dpP1.x = BSideHem.x : dpP1.y = BSideHem.y + 1 / 4
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            Else
                AddLineBP(BSideWaist, BSideHem)
            End If
        ElseIf BSideHem.y = -udtSetting.HipDepth Then
            If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                If BSideWaist.x > BSideHem.x Then
                    AddLineBP(BSideWaist, BSideHip)
                ElseIf Abs(BSideHem.x - BSideWaist.x) < 0.1 Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    dpP1.x = BSideHem.x : dpP1.y = BSideHem.y + 1 / 4
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            Else
                AddLineBP(BSideWaist, BSideHem)
            End If
        ElseIf BSideHem.y > -udtSetting.HipDepth Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If udtStyle.WaistFit = WAIST_FIT_FITTED Then
                If BSideWaist.x > BSideHem.x Then
                    AddLineBP(BSideWaist, BSideHem)
                ElseIf Abs(BSideHem.x - BSideWaist.x) < 0.1 Then
                    AddLineBP(BSideWaist, BSideHem)
                Else
                    dpP1.x = BSideHem.x : dpP1.y = BSideHem.y + 1 / 4
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            Else
                AddLineBP(BSideWaist, BSideHem)
            End If
        Else
            dpP1.x = BSideHip.x : dpP1.y = BSideHip.y + 1 / 4
            ' When the waist is not past the hip's x, a line fit still gets a straight segment;
            ' only other fits get the arc.
            If BSideWaist.x > dpP1.x Then
                AddLineBP(BSideWaist, BSideHip)
            Else
                If udtStyle.WaistFit = WAIST_FIT_LINE Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    AddArcBP(BSideWaist, dpP1, BSideHip)
                End If
            End If

            ' A notch a quarter unit left of the hip point marks the hip level on the side seam
            ' before the straight drop to the hem.
            dpP1.x = BSideHip.x - 1 / 4 : dpP1.y = BSideHip.y
            DrawNotch(BSideHip, dpP1)
            AddLineBP(BSideHip, BSideHem)
        End If
        ' The back hem shapes take the dart legs in left-then-right order, the reverse of the
        ' front call.
        SkirtBackPrincessHemShapes(BCfHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
    End Sub
    ''' <summary>
    ''' Draws a flared princess front in two panels. The side panel's outer seam and dart edge are
    ''' drawn and joined by a hem arc; then the centre panel's dart edge is drawn and its hem arc is
    ''' added to the same running total. HemFlare is split three ways, because the side seam, the
    ''' side panel's dart edge and the centre panel's dart edge each turn by the same dAngle.
    ''' </summary>
    Friend Sub HistoricSheathPrincessFlaredSkirtFront(ByRef DartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
        Dim SideMidHip As Point2d
        Dim TopDartMidHip As Point2d

        Try
            ' The side hem starts at the plain finished length; FrontFinLength is lowered by
            ' CfExtension after the hemline call.
            FrontFinLength = -(udtSetting.FinLength)
            SideFrontFinLength = FrontFinLength

            FLDartPoint.x = DartPoint.x : FLDartPoint.y = -udtSetting.LFDartLength
            FSideHip.x = -FHip : FSideHip.y = -udtSetting.HipDepth
            ' The side hem starts straight below the hip at -FHip, so only left-side placement is
            ' handled.
            FSideHem.x = -FHip : FSideHem.y = SideFrontFinLength
            Select Case giComponentFlag
                Case 1 To 3
                    gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_USFSKIRT)
                    gActiveCAD.SetColor(CAD_DRAW_LAYER, colUSFront)
                Case LINING
                    gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_LSFSKIRT)
                    gActiveCAD.SetColor(CAD_DRAW_LAYER, colLSFront)
            End Select

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' With FinLength 40 and CfExtension 1, the panel hem level becomes -41.
            FrontFinLength = FrontFinLength - udtSetting.CfExtension
            SideFrontHem.x = FLDartPoint.x : SideFrontHem.y = FrontFinLength
            ' The dart tip is raised half a unit when the panel hem is at or above it. With
            ' LFDartLength 5 and a hem level of -4, the test -4 >= -5 holds and the tip moves to
            ' -4.5.
            If SideFrontHem.y >= FLDartPoint.y Then
                FLDartPoint.y = FLDartPoint.y + 1 / 2
            End If

            ' With no flare depth, the flare starts right at the waist. dAngle is measured on a
            ' vertical leg from the waist down to hem level, using a third of HemFlare.
            If udtSetting.FlareDepth = 0 Then
                TopDartMidHip.x = FLDartPoint.x : TopDartMidHip.y = FLDartPoint.y
                SideMidHip.x = FSideWaist.x : SideMidHip.y = FSideWaist.y
                dpP1.x = FSideWaist.x : dpP1.y = SideFrontHem.y
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)
                AddLineBP(WaistLeftDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                LegLength = LINELENGTH(FSideHem, FSideWaist)
                ' The outer seam turns by -dAngle and the side panel's dart edge by +dAngle, so
                ' the two edges of the side panel open away from each other.
                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSideWaist, FSideHem)
                LegLength = LINELENGTH(TopDartMidHip, SideFrontHem)
                LinePt(TopDartMidHip, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(TopDartMidHip, SideFrontHem)

            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
                TopDartMidHip.x = FLDartPoint.x : TopDartMidHip.y = FLDartPoint.y
                dpP1.x = FSideHip.x : dpP1.y = FSideHip.y + 1 / 4
                ' The flare starts on the waist-to-hip curve at FlareDepth. The side seam is drawn
                ' as an arc to SideMidHip, then as a straight leg swung by -dAngle.
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, SideMidHip)
                dpP1.x = SideMidHip.x : dpP1.y = SideMidHip.y + 1 / 4
                AddArcBP(FSideWaist, dpP1, SideMidHip)
                dpP1.x = SideMidHip.x : dpP1.y = SideFrontHem.y
                dAngle = INCHtoRAD(SideMidHip, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(SideMidHip, dpP1)
                LinePt(SideMidHip, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideMidHip, FSideHem)

                ' In both cases the panel edge runs from the dart tip to the swung panel hem.
                ' Garment type 3 skips the line from the left waist dart point to the tip.
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    TopDartMidHip.x = FLDartPoint.x : TopDartMidHip.y = FLDartPoint.y
                    LegLength = LINELENGTH(TopDartMidHip, SideFrontHem)
                    LinePt(TopDartMidHip, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    If giGarmentType <> 3 Then
                        AddLineBP(WaistLeftDart, FLDartPoint)
                    End If
                    AddLineBP(TopDartMidHip, SideFrontHem)
                    FilledRectangleMarking(FLDartPoint)
                Else
                    TopDartMidHip.x = FLDartPoint.x : TopDartMidHip.y = FLDartPoint.y
                    LegLength = LINELENGTH(TopDartMidHip, SideFrontHem)
                    LinePt(TopDartMidHip, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    If giGarmentType <> 3 Then
                        AddLineBP(WaistLeftDart, FLDartPoint)
                    End If
                    AddLineBP(TopDartMidHip, SideFrontHem)
                    FilledRectangleMarking(FLDartPoint)
                End If
            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                ' The flare starts at the hip. The side seam arc runs the full waist-to-hip curve
                ' before the swung leg.
                TopDartMidHip.x = FLDartPoint.x : TopDartMidHip.y = -udtSetting.LFDartLength
                SideMidHip.x = FSideHip.x : SideMidHip.y = FSideHip.y
                dpP1.x = FSideHip.x : dpP1.y = FSideHip.y + 1 / 4
                AddArcBP(FSideWaist, dpP1, FSideHip)
                dpP1.x = SideMidHip.x : dpP1.y = SideFrontHem.y
                dAngle = INCHtoRAD(SideMidHip, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(SideMidHip, dpP1)
                LinePt(SideMidHip, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideMidHip, FSideHem)

                ' When the flare starts at or below the dart tip, the panel edge runs straight
                ' down from the tip to hip level and only swings from there. Otherwise it swings
                ' from the tip itself.
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    TopDartMidHip.y = FSideHip.y
                    LegLength = LINELENGTH(TopDartMidHip, SideFrontHem)
                    LinePt(TopDartMidHip, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(WaistLeftDart, FLDartPoint)
                    AddLineBP(FLDartPoint, TopDartMidHip)
                    AddLineBP(TopDartMidHip, SideFrontHem)
                    FilledRectangleMarking(FLDartPoint)
                Else
                    TopDartMidHip.y = FLDartPoint.y
                    LegLength = LINELENGTH(TopDartMidHip, SideFrontHem)
                    LinePt(TopDartMidHip, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(WaistLeftDart, FLDartPoint)
                    AddLineBP(TopDartMidHip, SideFrontHem)
                    FilledRectangleMarking(FLDartPoint)
                End If
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                ' The flare starts below the hip at FlareDepth - HipDepth down the hip-to-hem
                ' line. The dart edge follows straight down to the same level in TopDartMidHip
                ' before swinging.
                dpP1.x = FSideHip.x : dpP1.y = FSideHip.y + 1 / 4
                AddArcBP(FSideWaist, dpP1, FSideHip)
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, SideMidHip)
                AddLineBP(FSideHip, SideMidHip)
                dpP1.x = SideMidHip.x : dpP1.y = SideFrontHem.y
                dAngle = INCHtoRAD(SideMidHip, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(SideMidHip, dpP1)
                LinePt(SideMidHip, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideMidHip, FSideHem)
                AddLineBP(WaistLeftDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                TopDartMidHip.x = FLDartPoint.x : TopDartMidHip.y = SideMidHip.y
                AddLineBP(FLDartPoint, TopDartMidHip)
                LegLength = LINELENGTH(TopDartMidHip, SideFrontHem)
                LinePt(TopDartMidHip, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(TopDartMidHip, SideFrontHem)
            End If

            ' The side panel's hem arc runs from the outer hem to the dart-edge hem, with its
            ' middle point 3 units left of SideFrontHem at hem level. gdFHemline is reset to this
            ' arc here, not added to.
            dpP1.x = SideFrontHem.x - 3 : dpP1.y = FrontFinLength
            AddArcBP(FSideHem, dpP1, SideFrontHem)
            gdFHemline = LENGTHOFARC(SideFrontHem, dpP1, FSideHem)

            ' The centre panel switches to the plain front skirt layer only for undergarments and
            ' type 8; other garments stay on the side-panel layer.
            Select Case giGarmentType
                Case UNDERGARMENT
                    gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UFSKIRT)
                    gActiveCAD.SetColor(CAD_DRAW_LAYER, colUFront)
                Case 8
                    Select Case giComponentFlag
                        Case 1 To 3
                            gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UFSKIRT)
                            gActiveCAD.SetColor(CAD_DRAW_LAYER, colUFront)
                        Case LINING
                            gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_LFSKIRT)
                            gActiveCAD.SetColor(CAD_DRAW_LAYER, colLFront)
                    End Select
            End Select

            ' The centre panel's dart edge turns by -dAngle, the opposite way to the side panel's
            ' dart edge, so the two panels flare apart at the seam.
            If udtSetting.FlareDepth = 0 Then
                If giGarmentType <> 3 Then
                    AddLineBP(WaistRightDart, FLDartPoint)
                End If
                FilledRectangleMarking(FLDartPoint)
                FCenterHem.x = FLDartPoint.x : FCenterHem.y = FrontFinLength
                LegLength = LINELENGTH(FLDartPoint, FCenterHem)
                LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(FLDartPoint, FCenterHem)
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                If giGarmentType <> 3 Then
                    AddLineBP(WaistRightDart, FLDartPoint)
                End If
                FilledRectangleMarking(FLDartPoint)
                FCenterHem.x = FLDartPoint.x : FCenterHem.y = FrontFinLength
                LegLength = LINELENGTH(FLDartPoint, FCenterHem)
                LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(FLDartPoint, FCenterHem)
            Else
                AddLineBP(WaistRightDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                AddLineBP(FLDartPoint, TopDartMidHip)
                FCenterHem.x = TopDartMidHip.x : FCenterHem.y = FrontFinLength
                LegLength = LINELENGTH(TopDartMidHip, FCenterHem)
                LinePt(TopDartMidHip, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(TopDartMidHip, FCenterHem)
            End If
            ' The centre-panel hem curve is shaped a quarter unit left of the centre-front hem.
            ' This arc is added to the side-panel total already held in gdFHemline.
            dpP1.x = CfHem.x - 1 / 4 : dpP1.y = CfHem.y
            AddArcBP(CfHem, dpP1, FCenterHem)
            gdFHemline = gdFHemline + LENGTHOFARC(CfHem, dpP1, FCenterHem) + gdFHemlineExt

        Catch ex As Exception
            ' Any exception goes to GeneralError with this method's name; the segments already
            ' added before the failure are not removed here.
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back version of the flared princess skirt, with room for a train. Rotation signs are the
    ''' reverse of the front's, and dart tips get a filled circle marking instead of a rectangle.
    ''' </summary>
    Friend Sub HistoricSheathPrincessFlaredSkirtBack(ByRef BUDartPoint As Point2d, ByRef WaistLeftDart As Point2d, ByRef WaistRightDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)
        Dim SideMidHip As Point2d
        Dim TopDartMidHip As Point2d

        Try
            ' Only "17th Early Gown 2" keeps the plain length and sets SideBackFinLength. Every
            ' other style lengthens the back by TrainLength: FinLength 40 and TrainLength 10 give
            ' -50.
            Select Case udtStyleText.UStyle
                Case "17th Early Gown 2"
                    BackFinLength = -(udtSetting.FinLength)
                    SideBackFinLength = BackFinLength
                Case Else
                    BackFinLength = -(udtSetting.FinLength + udtSetting.TrainLength)
            End Select
            BLDartPoint.x = BUDartPoint.x : BLDartPoint.y = -udtSetting.LBDartLength
            BSideHip.x = -(gdBodyWidth - BHip) : BSideHip.y = -udtSetting.HipDepth

            Select Case giComponentFlag
                Case 1 To 3
                    gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_USBSKIRT)
                    gActiveCAD.SetColor(CAD_DRAW_LAYER, colUSBack)
                Case LINING
                    gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_LSBSKIRT)
                    gActiveCAD.SetColor(CAD_DRAW_LAYER, colLSBack)
            End Select

            CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

            ' The centre-back hem point from the hemline call is lowered by the train as well, so
            ' the centre hem arc reaches the train's depth.
            CbHem.y = CbHem.y - udtSetting.TrainLength

            BackFinLength = BackFinLength - udtSetting.CbExtension
            SideBackHem.x = BLDartPoint.x : SideBackHem.y = BackFinLength
            ' Same half-unit raise as the front when the panel hem is at or above the back dart
            ' tip.
            If SideBackHem.y >= BLDartPoint.y Then
                BLDartPoint.y = BLDartPoint.y + 1 / 2
            End If

            ' With no flare depth, the side seam turns by +dAngle and the panel's dart edge by
            ' -dAngle, mirroring the front.
            If udtSetting.FlareDepth = 0 Then
                TopDartMidHip.x = BLDartPoint.x : TopDartMidHip.y = BLDartPoint.y
                SideMidHip.x = BSideWaist.x
                SideMidHip.y = BSideWaist.y
                dpP1.x = BSideWaist.x : dpP1.y = SideBackHem.y
                dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)
                AddLineBP(WaistRightDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                LegLength = LINELENGTH(BSideHem, BSideWaist)
                LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                AddLineBP(BSideWaist, BSideHem)
                LegLength = LINELENGTH(TopDartMidHip, SideBackHem)
                LinePt(TopDartMidHip, SideBackHem, LegLength, -dAngle, SideBackHem)
                AddLineBP(TopDartMidHip, SideBackHem)

            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
                TopDartMidHip.x = BLDartPoint.x : TopDartMidHip.y = BLDartPoint.y
                dpP1.x = BSideHip.x : dpP1.y = BSideHip.y + 1 / 4
                ' The flare starts on the waist-to-hip curve at FlareDepth, and the arc is drawn
                ' only as far as SideMidHip.
                LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, SideMidHip)
                dpP1.x = SideMidHip.x : dpP1.y = SideMidHip.y + 1 / 4
                AddArcBP(BSideWaist, dpP1, SideMidHip)
                dpP1.x = SideMidHip.x : dpP1.y = SideBackHem.y
                dAngle = INCHtoRAD(SideMidHip, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(SideMidHip, dpP1)
                LinePt(SideMidHip, dpP1, LegLength, dAngle, BSideHem)
                AddLineBP(SideMidHip, BSideHem)
                AddLineBP(WaistRightDart, BLDartPoint)

                If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                    TopDartMidHip.x = BLDartPoint.x : TopDartMidHip.y = BLDartPoint.y
                    LegLength = LINELENGTH(TopDartMidHip, SideBackHem)
                    LinePt(TopDartMidHip, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(WaistRightDart, BLDartPoint)
                    AddLineBP(TopDartMidHip, SideBackHem)
                    FilledCircleMarking(BLDartPoint)
                Else
                    TopDartMidHip.x = BLDartPoint.x : TopDartMidHip.y = BLDartPoint.y
                    LegLength = LINELENGTH(TopDartMidHip, SideBackHem)
                    LinePt(TopDartMidHip, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(WaistRightDart, BLDartPoint)
                    AddLineBP(TopDartMidHip, SideBackHem)
                    FilledCircleMarking(BLDartPoint)
                End If
            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                dpP1.x = BSideHip.x : dpP1.y = BSideHip.y + 1 / 4
                AddArcBP(BSideWaist, dpP1, BSideHip)
                dpP1.x = BSideHip.x : dpP1.y = SideBackHem.y
                dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(BSideHip, dpP1)
                LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
                AddLineBP(BSideHip, BSideHem)

                ' When the flare starts at or below the back dart tip, the dart edge runs straight
                ' down from the tip to hip level first.
                If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                    TopDartMidHip.x = BLDartPoint.x : TopDartMidHip.y = BSideHip.y
                    LegLength = LINELENGTH(TopDartMidHip, SideBackHem)
                    LinePt(TopDartMidHip, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(WaistRightDart, BLDartPoint)
                    AddLineBP(BLDartPoint, TopDartMidHip)
                    AddLineBP(TopDartMidHip, SideBackHem)
                    FilledCircleMarking(BLDartPoint)
                Else
                    TopDartMidHip.y = BLDartPoint.y
                    LegLength = LINELENGTH(TopDartMidHip, SideBackHem)
                    LinePt(TopDartMidHip, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(WaistRightDart, BLDartPoint)
                    AddLineBP(TopDartMidHip, SideBackHem)
                    FilledCircleMarking(BLDartPoint)
                End If
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                dpP1.x = BSideHip.x : dpP1.y = BSideHip.y + 1 / 4
                AddArcBP(BSideWaist, dpP1, BSideHip)
                ' The flare starts FlareDepth - HipDepth below the hip. The dart edge runs
                ' straight to that level before swinging.
                Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, SideMidHip)
                AddLineBP(BSideHip, SideMidHip)
                dpP1.x = SideMidHip.x : dpP1.y = SideBackHem.y
                dAngle = INCHtoRAD(SideMidHip, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(SideMidHip, dpP1)
                LinePt(SideMidHip, dpP1, LegLength, dAngle, BSideHem)
                AddLineBP(SideMidHip, BSideHem)
                AddLineBP(WaistRightDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                TopDartMidHip.x = BLDartPoint.x : TopDartMidHip.y = SideMidHip.y
                AddLineBP(BLDartPoint, TopDartMidHip)
                LegLength = LINELENGTH(TopDartMidHip, SideBackHem)
                LinePt(TopDartMidHip, SideBackHem, LegLength, -dAngle, SideBackHem)
                AddLineBP(TopDartMidHip, SideBackHem)
            End If

            ' A long train gets a middle point just below the side hem; a shorter one gets a
            ' middle point 3 units right of the panel hem, which gives a flatter curve.
            If udtSetting.TrainLength >= TRAINLENGTH_LONG Then
                dpP1.x = BSideHem.x : dpP1.y = BSideHem.y - 1 / 4
            ElseIf udtSetting.TrainLength < TRAINLENGTH_LONG Then
                dpP1.x = SideBackHem.x + 3 : dpP1.y = SideBackHem.y
            End If

            AddArcBP(BSideHem, dpP1, SideBackHem)
            ' gdHemLength is read here before this method assigns it at the end, so it holds
            ' whatever centre-back arc length was stored earlier.
            gdBHemline = LENGTHOFARC(SideBackHem, dpP1, BSideHem) + gdHemLength + gdBHemlineExt
            ' The centre panel switches to the plain back skirt layer only for undergarments and
            ' type 8.
            Select Case giGarmentType
                Case UNDERGARMENT
                    gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UBSKIRT)
                    gActiveCAD.SetColor(CAD_DRAW_LAYER, colUBack)
                Case 8
                    Select Case giComponentFlag
                        Case 1 To 3
                            gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UBSKIRT)
                            gActiveCAD.SetColor(CAD_DRAW_LAYER, colUBack)
                        Case LINING
                            gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_LBSKIRT)
                            gActiveCAD.SetColor(CAD_DRAW_LAYER, colLBack)
                    End Select
            End Select
            ' The centre panel's dart edge turns by +dAngle, opposite to the side panel's dart
            ' edge.
            If udtSetting.FlareDepth = 0 Then
                AddLineBP(WaistLeftDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                BCenterHem.x = BLDartPoint.x : BCenterHem.y = BackFinLength
                LegLength = LINELENGTH(BLDartPoint, BCenterHem)
                LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
                AddLineBP(BLDartPoint, BCenterHem)
            ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
                AddLineBP(WaistLeftDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                BCenterHem.x = BLDartPoint.x : BCenterHem.y = BackFinLength
                LegLength = LINELENGTH(BLDartPoint, BCenterHem)
                LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
                AddLineBP(BLDartPoint, BCenterHem)
            Else
                AddLineBP(WaistLeftDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                ' Only x is set here; TopDartMidHip.y is kept from the flare branch above.
                TopDartMidHip.x = BLDartPoint.x
                AddLineBP(BLDartPoint, TopDartMidHip)
                BCenterHem.x = TopDartMidHip.x : BCenterHem.y = BackFinLength
                LegLength = LINELENGTH(TopDartMidHip, BCenterHem)
                LinePt(TopDartMidHip, BCenterHem, LegLength, dAngle, BCenterHem)
                AddLineBP(TopDartMidHip, BCenterHem)
            End If

            ' The centre-back hem arc bends through a point a quarter unit right of and a
            ' twentieth below CbHem. Its length is stored in gdHemLength.
            dpP1.x = CbHem.x + 1 / 4 : dpP1.y = CbHem.y - 1 / 20
            AddArcBP(CbHem, dpP1, BCenterHem)
            gdHemLength = LENGTHOFARC(CbHem, dpP1, BCenterHem)

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub
#End Region

#Region "Sheath Straight Skirt for Waist"
    ''' <summary>
    ''' Draws the left front side seam and hem of a straight skirt attached to a waist piece. Each
    ''' hip point is turned about the upper dart point by the given dAngle, which hides the module
    ''' field of the same name.
    ''' </summary>
    Friend Sub HistoricSheathStraightSkirtForWaist(ByRef FUDartPoint As Point2d, ByVal dAngle As Double, ByRef FSideWaist As Point2d)
        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_USFSKIRT)
        gActiveCAD.SetColor(CAD_DRAW_LAYER, colUSFront)

        ' Waist, hip and finished lengths are loaded into the module fields. FrontFinLength is
        ' then overwritten with the plain finished length.
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        HistoricGetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        HemAllowance = udtSetting.SeamAll
        FrontFinLength = -(udtSetting.FinLength)
        FSideHip.x = -FHip : FSideHip.y = -udtSetting.HipDepth
        FSideHem.x = -FHip : FSideHem.y = FrontFinLength

        ' The control point and hip point are turned by -dAngle about FUDartPoint, and the hem is
        ' then found on the curve by length. With FinLength 4, the control point sits 3.75 along
        ' the curve and the hem 4 along.
        If FrontFinLength >= -udtSetting.LFDartLength Then
            dpP1.x = FSideHip.x : dpP1.y = FSideHip.y + 1 / 4
            LegLength = LINELENGTH(FUDartPoint, dpP1)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(FUDartPoint, FSideHip)
            LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)
            LocatePtArc(FSideWaist, dpP1, FSideHip, Abs(FrontFinLength + 1 / 4), dpP1)
            LocatePtArc(FSideWaist, dpP1, FSideHip, Abs(FrontFinLength), FSideHem)
            If FSideWaist.x < FSideHip.x Then
                AddLineBP(FSideWaist, FSideHem)
            ElseIf Abs(FSideHip.x - FSideWaist.x) < 0.1 Then
                AddLineBP(FSideWaist, FSideHem)
            Else
                AddArcBP(FSideWaist, dpP1, FSideHem)
            End If
        ElseIf FrontFinLength >= -udtSetting.HipDepth Then
            dpP1.x = FSideHip.x : dpP1.y = FSideHip.y + 1 / 4
            LegLength = LINELENGTH(FUDartPoint, dpP1)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(FUDartPoint, FSideHip)
            LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)
            LocatePtArc(FSideWaist, dpP1, FSideHip, Abs(FrontFinLength + 1 / 4), dpP1)
            LocatePtArc(FSideWaist, dpP1, FSideHip, Abs(FrontFinLength), FSideHem)
            If FSideWaist.x < FSideHip.x Then
                AddLineBP(FSideWaist, FSideHem)
            ElseIf Abs(FSideHip.x - FSideWaist.x) < 0.1 Then
                AddLineBP(FSideWaist, FSideHem)
            Else
                AddArcBP(FSideWaist, dpP1, FSideHem)
            End If
        Else
            dpP1.x = FSideHip.x : dpP1.y = FSideHip.y + 1 / 4
            LegLength = LINELENGTH(FUDartPoint, dpP1)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(FUDartPoint, FSideHip)
            LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)
            If FSideWaist.x < dpP1.x Then
                AddLineBP(FSideWaist, FSideHip)
            ElseIf Abs(dpP1.x - FSideWaist.x) < 0.1 Then
                AddLineBP(FSideWaist, FSideHip)
            Else
                AddArcBP(FSideWaist, dpP1, FSideHip)
            End If

            ' The hem point is turned as well, so the straight drop from the hip keeps the same
            ' rotation as the curve above.
            LegLength = LINELENGTH(FUDartPoint, FSideHem)
            LinePt(FUDartPoint, FSideHem, LegLength, -dAngle, FSideHem)
            AddLineBP(FSideHip, FSideHem)
        End If

        ' HemWidth is the centre-front hem point at x = 0.
        Dim HemWidth As Point2d
        HemWidth.x = 0
        ' For "19th Late Gown", the centre front hem drops by CfWaistDepth: FinLength 40 and
        ' CfWaistDepth 2 put it at -42. The centre panel's hem arc goes on the plain front layer
        ' and the side panel's arc on the side-front layer.
        If udtStyleText.UStyle = "19th Late Gown" Then
            gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UFSKIRT)
            gActiveCAD.SetColor(CAD_DRAW_LAYER, colUFront)
            HemWidth.y = FrontFinLength - udtSetting.CfWaistDepth
            dpP0.x = HemWidth.x - 1 / 4 : dpP0.y = HemWidth.y
            AddArcBP(HemWidth, dpP0, gdpRightDartInt1)
            gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_USFSKIRT)
            gActiveCAD.SetColor(CAD_DRAW_LAYER, colUSFront)
            ' The side panel's hem arc starts at the left dart intersection and bends through a
            ' point a quarter unit left of it and a tenth above.
            dpP0.x = gdpLeftDartInt1.x - 1 / 4 : dpP0.y = gdpLeftDartInt1.y + 1 / 10
            AddArcBP(gdpLeftDartInt1, dpP0, FSideHem)
        Else
            ' Other styles close the centre panel with a straight line at the finished length.
            HemWidth.y = FrontFinLength
            AddLineBP(gdpRightDartInt1, HemWidth)
        End If

        'hemline
        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UFSKIRT)
        gActiveCAD.SetColor(CAD_DRAW_LAYER, colUFront)
        ' The front hemline adds the side panel's hem run to the distance from centre front to the
        ' dart point: FUDartPoint.x -3 adds 3.
        gdFHemline = LINELENGTH(gdpLeftDartInt1, FSideHem) + -FUDartPoint.x + gdFHemlineExt
    End Sub
#End Region

#Region "Sheath with Right Straight Skirt for Waist"
    ''' <summary>
    ''' Right-side version of the straight skirt for a waist piece. It works in positive x, turns
    ''' points by +dAngle, and uses &gt; where the left version uses &lt;.
    ''' </summary>
    Friend Sub HistoricSheathRightStraightSkirtForWaist(ByRef DartPoint As Point2d, ByVal dAngle As Double, ByRef FSideWaist As Point2d)
        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_UFSKIRT)
        gActiveCAD.SetColor(CAD_DRAW_LAYER, colUFront)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Dim CenterHem As Point2d

        ' For garment type 3, the length runs to hip depth less RaiseWaist, and CInt rounds it to
        ' a whole number. HipDepth 8 and RaiseWaist 1.5 give -6.5, which rounds to even, giving
        ' -6.
        Select Case giGarmentType
            Case 3
                FrontFinLength = CInt(-(udtSetting.HipDepth - udtSetting.RaiseWaist))
                HemAllowance = udtSetting.SeamAll
            Case Else
                HemAllowance = udtSetting.HemWidth
                FrontFinLength = -(udtSetting.FinLength)
        End Select

        ' A line fit hangs the side straight under the waist; otherwise the hip and hem sit at
        ' +FHip.
        If udtStyle.WaistFit = WAIST_FIT_LINE Then
            SideHip.x = FSideWaist.x : SideHip.y = -udtSetting.HipDepth
            SideHem.x = FSideWaist.x : SideHem.y = FrontFinLength
        Else
            SideHip.x = FHip : SideHip.y = -udtSetting.HipDepth
            SideHem.x = FHip : SideHem.y = FrontFinLength
        End If


        ' As on the left, the hip points are turned about the dart point and the hem is found by
        ' length along the turned curve, with the control point a quarter unit shorter.
        If FrontFinLength >= -udtSetting.LFDartLength Then
            dpP1.x = SideHip.x : dpP1.y = SideHip.y + 1 / 4
            LegLength = LINELENGTH(DartPoint, dpP1)
            LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(DartPoint, SideHip)
            LinePt(DartPoint, SideHip, LegLength, dAngle, SideHip)
            LocatePtArc(FSideWaist, dpP1, SideHip, Abs(FrontFinLength + 1 / 4), dpP1)
            LocatePtArc(FSideWaist, dpP1, SideHip, Abs(FrontFinLength), SideHem)
            If FSideWaist.x > SideHip.x Then
                AddLineBP(FSideWaist, SideHem)
            ElseIf Abs(SideHip.x - FSideWaist.x) < 0.1 Then
                AddLineBP(FSideWaist, SideHem)
            Else
                AddArcBP(FSideWaist, dpP1, SideHem)
            End If
        ElseIf FrontFinLength >= -udtSetting.HipDepth Then
            dpP1.x = SideHip.x : dpP1.y = SideHip.y + 1 / 4
            LegLength = LINELENGTH(DartPoint, dpP1)
            LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(DartPoint, SideHip)
            LinePt(DartPoint, SideHip, LegLength, dAngle, SideHip)
            LocatePtArc(FSideWaist, dpP1, SideHip, Abs(FrontFinLength + 1 / 4), dpP1)
            LocatePtArc(FSideWaist, dpP1, SideHip, Abs(FrontFinLength), SideHem)
            If FSideWaist.x > SideHip.x Then
                AddLineBP(FSideWaist, SideHem)
            ElseIf Abs(SideHip.x - FSideWaist.x) < 0.1 Then
                AddLineBP(FSideWaist, SideHem)
            Else
                AddArcBP(FSideWaist, dpP1, SideHem)
            End If
        Else
            ' Below the hip, the curve goes to the turned hip point and the turned hem is reached
            ' by a straight drop.
            dpP1.x = SideHip.x : dpP1.y = SideHip.y + 1 / 4
            LegLength = LINELENGTH(DartPoint, dpP1)
            LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(DartPoint, SideHip)
            LinePt(DartPoint, SideHip, LegLength, dAngle, SideHip)
            If FSideWaist.x > dpP1.x Then
                AddLineBP(FSideWaist, SideHip)
            ElseIf Abs(dpP1.x - FSideWaist.x) < 0.1 Then
                AddLineBP(FSideWaist, SideHip)
            Else
                AddArcBP(FSideWaist, dpP1, SideHip)
            End If

            LegLength = LINELENGTH(DartPoint, SideHem)
            LinePt(DartPoint, SideHem, LegLength, dAngle, SideHem)
            AddLineBP(SideHip, SideHem)
        End If

        ' SHORTENED_DART_POINT draws both hem pieces with DrawHemline and records the hemline as
        ' the side panel's hem plus the dart's distance from centre front. Style 2 draws the side
        ' hem as a line and the centre hem as an arc.
        Select Case udtStyle.FWaistStyle
            Case SHORTENED_DART_POINT
                CenterHem.x = 0 : CenterHem.y = FrontFinLength
                DrawHemline(gdpRightDartInt1, CenterHem)
                DrawHemline(gdpLeftDartInt1, SideHem)
                gdFHemline = LINELENGTH(gdpLeftDartInt1, SideHem) + DartPoint.x + gdFHemlineExt
            Case 2
                CenterHem.x = 0 : CenterHem.y = FrontFinLength
                AddLineBP(gdpLeftDartInt1, SideHem)
                dpP1.x = SideHem.x - 1 / 4 : dpP1.y = SideHem.y
                ' The arc's middle point is placed a quarter unit along the curve. If it lands
                ' right of the right dart intersection, it is placed at -1/4 instead; then it is
                ' raised a tenth of a unit.
                LocatePtArc(gdpRightDartInt1, dpP1, SideHem, 1 / 4, dpP1)
                If dpP1.x > gdpRightDartInt1.x Then
                    LocatePtArc(gdpRightDartInt1, dpP1, SideHem, -1 / 4, dpP1)
                End If
                dpP1.y = dpP1.y + 1 / 10
                AddArcBP(gdpRightDartInt1, dpP1, CenterHem)
        End Select

        ' Hem allowance lines are drawn only when there is a seam allowance, and only for
        ' SHORTENED_DART_POINT. The centre panel gets a box: down by HemAllowance at SeamAll
        ' beyond the dart intersection, then across to centre front.
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.FWaistStyle
                Case SHORTENED_DART_POINT
                    dpP0.x = gdpRightDartInt1.x + udtSetting.SeamAll : dpP0.y = FrontFinLength
                    dpP1.x = gdpRightDartInt1.x + udtSetting.SeamAll : dpP1.y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.x = gdpRightDartInt1.x + udtSetting.SeamAll : dpP0.y = FrontFinLength - HemAllowance
                    dpP1.x = 0 : dpP1.y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    ' The shared gdpLeftDartInt1 is overwritten in place, so later code sees the
                    ' moved point. It is moved first, and SideHem is then moved relative to the
                    ' new position.
                    Locate(gdpLeftDartInt1, SideHem, -udtSetting.SeamAll, gdpLeftDartInt1)
                    Locate(SideHem, gdpLeftDartInt1, -udtSetting.SeamAll, SideHem)
                    Locate(gdpLeftDartInt1, SideHem, HemAllowance, P0)
                    Locate(SideHem, gdpLeftDartInt1, HemAllowance, P1)
                    ' P0 and P1 sit HemAllowance along the hem from each end and are swung about
                    ' their end by gdRAngle in opposite directions, so both land on the same side
                    ' of the hem line. The three seam lines then outline the allowance.
                    LinePt(gdpLeftDartInt1, P0, HemAllowance, -gdRAngle, P0)
                    LinePt(SideHem, P1, HemAllowance, gdRAngle, P1)
                    DrawHemlineSeam(P0, P1)
                    DrawHemlineSeam(gdpLeftDartInt1, P0)
                    DrawHemlineSeam(SideHem, P1)
            End Select
        End If
    End Sub
#End Region

#Region "Nineteenth Century Late Gown"
    ''' <summary>
    ''' Draws the back side seam of the late nineteenth-century gown skirt and hands the centre,
    ''' side-dart and hem points to NineteenLateGownHemShapes. The side seam uses the same four hem
    ''' cases as the straight back.
    ''' </summary>
    Friend Sub HistoricNineteenLateGownSkirtBack(ByRef BUDartPoint As Point2d, ByRef SideBUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef SideWaistRightDart As Point2d, ByRef SideWaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)
        BSideHip.x = -(gdBodyWidth - BHip) : BSideHip.y = -udtSetting.HipDepth
        Dim BCfHem As Point2d
        CalcBackSkirtHemline(BCfHem, BSideHip, BSideHem)
        ' The centre panel hem sits a third of CbWaistDepth above the centre-back hem:
        ' CbWaistDepth 1.5 raises it by 0.5.
        BCenterHem.x = BUDartPoint.x : BCenterHem.y = BCfHem.y + (udtSetting.CbWaistDepth / 3)

        Dim CenterTopDartPoint As Point2d
        CenterTopDartPoint.x = BUDartPoint.x : CenterTopDartPoint.y = -udtSetting.LBDartLength
        Dim SideTopDartPoint As Point2d
        SideTopDartPoint.x = SideBUDartPoint.x : SideTopDartPoint.y = -udtSetting.LBDartLength
        Dim SideBDartPoint As Point2d
        ' The side dart's lower point is copied from BSideHem before the side seam code below can
        ' move the hem, so it keeps the hemline's y.
        SideBDartPoint.x = SideBUDartPoint.x : SideBDartPoint.y = BSideHem.y

        ' Every segment here goes on the side-side-back layer.
        gActiveCAD.SetLayer(CAD_DRAW_LAYER, LAYER_USSBSKIRT)
        gActiveCAD.SetColor(CAD_DRAW_LAYER, colUSSBack)
        If BSideHem.y >= -udtSetting.LBDartLength Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If BSideWaist.x > BSideHem.x Then
                AddLineBP(BSideWaist, BSideHem)
            ElseIf Abs(BSideHem.x - BSideWaist.x) < 0.1 Then
                AddLineBP(BSideWaist, BSideHem)
            Else
                dpP1.x = BSideHem.x : dpP1.y = BSideHem.y + 1 / 4
                AddArcBP(BSideWaist, dpP1, BSideHem)
            End If
        ElseIf BSideHem.y = -udtSetting.HipDepth Then
            If BSideWaist.x > BSideHem.x Then
                AddLineBP(BSideWaist, BSideHem)
            ElseIf Abs(BSideHem.x - BSideWaist.x) < 0.1 Then
                AddLineBP(BSideWaist, BSideHem)
            Else
                dpP1.x = BSideHem.x : dpP1.y = BSideHem.y + 1 / 4
                AddArcBP(BSideWaist, dpP1, BSideHem)
            End If
        ElseIf BSideHem.y > -udtSetting.HipDepth Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If BSideWaist.x > BSideHem.x Then
                AddLineBP(BSideWaist, BSideHem)
            ElseIf Abs(BSideHem.x - BSideWaist.x) < 0.1 Then
                AddLineBP(BSideWaist, BSideHem)
            Else
                dpP1.x = BSideHem.x : dpP1.y = BSideHem.y + 1 / 4
                AddArcBP(BSideWaist, dpP1, BSideHem)
            End If
        Else
            dpP1.x = BSideHip.x : dpP1.y = BSideHip.y + 1 / 4
            ' Below the hip, the test compares the waist with the control point, which has the
            ' hip's x, and has no 0.1 tolerance; a straight drop and a hip notch follow.
            If BSideWaist.x > dpP1.x Then
                AddLineBP(BSideWaist, BSideHip)
            Else
                AddArcBP(BSideWaist, dpP1, BSideHip)
            End If

            dpP1.x = BSideHip.x - 1 / 4 : dpP1.y = BSideHip.y
            DrawNotch(BSideHip, dpP1)
            AddLineBP(BSideHip, BSideHem)
        End If

        ' The hem shapes receive both dart tips, the side dart's hem point and all four waist dart
        ' points, with the centre back and side seam hems.
        NineteenLateGownHemShapes(BCfHem, BCenterHem, SideBDartPoint, WaistLeftDart, WaistRightDart,
                                  SideWaistRightDart, SideWaistLeftDart, CenterTopDartPoint, SideTopDartPoint, BSideHem)
    End Sub
#End Region

End Module
