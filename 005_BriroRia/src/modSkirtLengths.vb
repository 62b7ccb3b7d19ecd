' Draws the hem-allowance outlines at the bottom of skirt and lower-body pattern pieces into the
' active CAD drawing, with one routine for each front or back variant: straight, princess panel,
' flared gored, flared princess, unfitted and action pleat. Each routine reads the global garment
' type, component, style and setting state. Before drawing each piece it sets that piece's layer
' and colour through gActiveCAD, so the order of the SetLayer/SetColor calls and the drawing calls
' matters. The hem depth below the finished hem point is either udtSetting.HemWidth or
' udtSetting.SeamAll, chosen from the hemline treatment, hem shape, garment type and component.
' Hem lines are drawn at Y values smaller than the hem point by that depth. The module-level
' points and HemAllowance are shared scratch state that the routines overwrite.
Option Strict Off
Option Explicit On
Module modSkirtLengths
    ''' <summary>
    ''' Hem depth below the finished hem, set by most routines to HemWidth or SeamAll. Because it is
    ''' module-level, a routine that does not assign it uses the value left by the last call that
    ''' did.
    ''' </summary>
    Private HemAllowance As Double
    ''' <summary>
    ''' dpP0/dpP1, P0–P3, Int1 and Int2 are scratch points reused by every routine here. Each
    ''' routine fills the fields it needs before drawing, so values left over from another call
    ''' should not be read.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private Int1 As Point2d
    Private Int2 As Point2d

    ''' <summary>
    ''' Draws the front hem for a straight piece whose side seam meets the hem at FSideHem. It first
    ''' chooses HemAllowance, then, according to giFBodySide, draws a short vertical seam-allowance
    ''' line and a horizontal hem line that runs to the centre front at X = 0.
    ''' </summary>
    Friend Sub DrawStraightFrontHemline(ByVal FSideHem As Point2d)

        ' Types 2, 4, 7 and 14 use the narrow SeamAll depth for sweatshirts or any hemline
        ' treatment, and the full HemWidth otherwise. Types 3 and 8 use HemWidth for components 1
        ' and 2 only when ULength is 0, and always use it for component 5.
        Select Case giGarmentType
            Case 2, 4, 7, 14
                Select Case udtStyleText.UStyle
                    Case "Sweatshirt"
                        HemAllowance = udtSetting.SeamAll
                    Case Else
                        If udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
                            HemAllowance = udtSetting.SeamAll
                        Else
                            HemAllowance = udtSetting.HemWidth
                        End If
                End Select
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2
                        If udtStyle.ULength = 0 Then
                            HemAllowance = udtSetting.HemWidth
                        Else
                            HemAllowance = udtSetting.SeamAll
                        End If
                    Case 5
                        HemAllowance = udtSetting.HemWidth
                End Select
            ' Types 5 and 6, unmatched types, and type 3/8 components other than 1, 2 and 5 leave
            ' HemAllowance unchanged, so the value from the last routine that set it is used.
            Case 5

            Case 6

        End Select
        '**********************************************************************************************
        Select Case giFBodySide
            ' Side 0 puts the seam-allowance line SeamAll to the left of the side hem point.
            ' Example: FSideHem = (8, 24), SeamAll 0.5 and HemAllowance 1.5 give a vertical line
            ' from (7.5, 24) to (7.5, 22.5) and a hem line from (7.5, 22.5) to (0, 22.5).
            Case 0

                ' Box pleats and side plackets skip only the vertical seam line; the horizontal
                ' hem line below is still drawn.
                If udtStyle.SsBoxPleat Or udtStyleText.UStyle = "Side Placket" Then
                    'No need to draw seam yet
                Else
                    dpP0.X = FSideHem.X - udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y
                    dpP1.X = FSideHem.X - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - HemAllowance
                dpP1.X = 0
                dpP1.Y = FSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            ' Side 1 mirrors side 0 with the offset to the right. Here the lower style's Side
            ' Placket also suppresses the vertical line, which side 0 does not check. Any other
            ' giFBodySide draws nothing.
            Case 1

                If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Or udtStyleText.UStyle = "Side Placket" Then
                    'No need to draw seam yet
                Else
                    dpP0.X = FSideHem.X + udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y
                    dpP1.X = FSideHem.X + udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.X = FSideHem.X + udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - HemAllowance
                dpP1.X = 0
                dpP1.Y = FSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
        End Select

    End Sub

    ''' <summary>
    ''' Back counterpart of DrawStraightFrontHemline. It chooses the depth the same way, then draws
    ''' the hem line toward the centre back at X = -gdBodyWidth.
    ''' </summary>
    Friend Sub DrawStraightBackHemline(ByVal BSideHem As Point2d)

        Select Case giGarmentType
            ' Unlike the front, garment type 1 is included here. For untreated non-sweatshirt
            ' hems, component 2 and hem shapes 3 and 4 also take the narrow SeamAll depth.
            Case 1, 2, 4, 7, 14
                Select Case udtStyleText.UStyle
                    Case "Sweatshirt"
                        HemAllowance = udtSetting.SeamAll
                    Case Else
                        If udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
                            HemAllowance = udtSetting.SeamAll
                        Else
                            If giComponentFlag = 2 Then
                                HemAllowance = udtSetting.SeamAll
                            Else
                                Select Case udtStyle.HemShape
                                    Case 3, 4
                                        HemAllowance = udtSetting.SeamAll
                                    Case Else
                                        HemAllowance = udtSetting.HemWidth
                                End Select
                            End If
                        End If
                End Select
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2
                        If udtStyle.ULength = 0 Then
                            HemAllowance = udtSetting.HemWidth
                        Else
                            HemAllowance = udtSetting.SeamAll
                        End If
                    ' For component 5 of types 3 and 8, only hem shape 3 is narrow; every other
                    ' shape gets HemWidth.
                    Case 5
                        Select Case udtStyle.HemShape
                            Case 3
                                HemAllowance = udtSetting.SeamAll
                            Case Else
                                HemAllowance = udtSetting.HemWidth
                        End Select
                End Select
            ' Types 5, 6 and every unmatched type leave HemAllowance as the previous call left it.
            Case 5

            Case 6

            Case Else   'single skirt
        End Select
        '**********************************************************************************************
        Select Case giBBodySide
            ' The back offsets are the reverse of the front's: side 0 puts the seam line SeamAll
            ' to the right of BSideHem and side 1 puts it to the left. Example: BSideHem = (-8,
            ' 24), SeamAll 0.5 and HemAllowance 1.5 give a hem line from (-7.5, 22.5) to
            ' (-gdBodyWidth, 22.5).
            Case 0

                If udtStyle.SsBoxPleat Or udtStyleText.UStyle = "Side Placket" Then
                    'No need to draw seam yet
                Else
                    dpP0.X = BSideHem.X + udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y
                    dpP1.X = BSideHem.X + udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.X = BSideHem.X + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y - HemAllowance
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            Case 1

                If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Or udtStyleText.UStyle = "Side Placket" Then
                    'No need to draw seam yet
                Else
                    dpP0.X = BSideHem.X - udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y
                    dpP1.X = BSideHem.X - udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.X = BSideHem.X - udtSetting.SeamAll
                dpP0.Y = BSideHem.Y - HemAllowance
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
        End Select

    End Sub

    ''' <summary>
    ''' Draws the hem for a three-piece straight front: centre front, side front and side-side
    ''' front. It switches layer and colour before each piece. The points are passed ByRef but only
    ''' read. Hem is HemWidth for types 1, 2, 4 and 14, SeamAll for type 3/8 component 1, and
    ''' HemWidth for component 5.
    ''' </summary>
    Friend Sub DrawStraightPrincessPanelFrontHemline(ByRef CfHem As Point2d, ByRef FCenterHem As Point2d, ByRef FPanelHem As Point2d, ByRef FSideHem As Point2d)

        ' Hem starts at 0. For types 5, 6, 7 and unmatched components, every hem line therefore
        ' lies on the hem points themselves, and the active layer is left unchanged.
        Dim Hem As Double

        Select Case giGarmentType
            Case 1, 2, 4, 14
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                Hem = udtSetting.HemWidth
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 100)
                        gActiveCAD.SetColor(-1, colUFront)
                        Hem = udtSetting.SeamAll
                    Case 5
                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                        Hem = udtSetting.HemWidth
                End Select
            Case 5

            Case 6

            Case 7

        End Select

        ' Centre front piece: its vertical seam line sits SeamAll inside the panel seam at
        ' FCenterHem. Only box pleats suppress it.
        If udtStyle.SsBoxPleat Then
            'No need to draw seam yet
        Else
            dpP0.X = FCenterHem.X - udtSetting.SeamAll
            dpP0.Y = FCenterHem.Y
            dpP1.X = FCenterHem.X - udtSetting.SeamAll
            dpP1.Y = FCenterHem.Y - Hem
            DrawHemlineSeam(dpP0, dpP1)
        End If

        ' This hem line takes its Y from CfHem and its right end from FCenterHem, so it meets the
        ' lower end of the seam line above only when CfHem.Y equals FCenterHem.Y.
        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y - Hem
        dpP1.X = FCenterHem.X - udtSetting.SeamAll
        dpP1.Y = CfHem.Y - Hem
        DrawHemlineSeam(dpP0, dpP1)
        '*************************************************************************************************

        Select Case giGarmentType
            Case 1, 2, 4, 14
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 102)
                        gActiveCAD.SetColor(-1, colUSFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 109)
                        gActiveCAD.SetColor(-1, colLSFront)
                End Select
            Case 5

            Case 6

            Case 7

        End Select

        ' From here on, the lower style's Side Placket also suppresses the seam lines.
        If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Then
            'No need to draw seam yet
        Else
            dpP0.X = FCenterHem.X + udtSetting.SeamAll
            dpP0.Y = FCenterHem.Y
            dpP1.X = FCenterHem.X + udtSetting.SeamAll
            dpP1.Y = FCenterHem.Y - Hem
            DrawHemlineSeam(dpP0, dpP1)
        End If

        ' The side front hem spans from SeamAll right of the centre panel seam to SeamAll left of
        ' the side panel seam, at FPanelHem's level.
        dpP0.X = FCenterHem.X + udtSetting.SeamAll
        dpP0.Y = FPanelHem.Y - Hem
        dpP1.X = FPanelHem.X - udtSetting.SeamAll
        dpP1.Y = FPanelHem.Y - Hem
        DrawHemlineSeam(dpP0, dpP1)

        If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Then
            'No need to draw seam yet
        Else
            dpP0.X = FPanelHem.X - udtSetting.SeamAll
            dpP0.Y = FPanelHem.Y
            dpP1.X = FPanelHem.X - udtSetting.SeamAll
            dpP1.Y = FPanelHem.Y - Hem
            DrawHemlineSeam(dpP0, dpP1)
        End If

        ' Continues the hem across the last SeamAll, so the drawn hem reaches FPanelHem.X itself
        ' rather than stopping at the seam-allowance line.
        dpP0.X = FPanelHem.X - udtSetting.SeamAll
        dpP0.Y = FPanelHem.Y - Hem
        dpP1.X = FPanelHem.X
        dpP1.Y = FPanelHem.Y - Hem
        DrawHemlineSeam(dpP0, dpP1)
        '*************

        Select Case giGarmentType
            Case 1, 2, 4, 14
                gActiveCAD.SetLayer(-1, 103)
                gActiveCAD.SetColor(-1, colUSSFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 103)
                        gActiveCAD.SetColor(-1, colUSSFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 110)
                        gActiveCAD.SetColor(-1, colLSSFront)
                End Select
            Case 5

            Case 6

            Case 7

        End Select

        If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Then
            'No need to draw seam yet
        Else
            dpP0.X = FPanelHem.X + udtSetting.SeamAll
            dpP0.Y = FPanelHem.Y
            dpP1.X = FPanelHem.X + udtSetting.SeamAll
            dpP1.Y = FPanelHem.Y - Hem
            DrawHemlineSeam(dpP0, dpP1)
        End If

        ' The side-side hem runs from SeamAll right of the panel seam to SeamAll left of the side
        ' seam, at FSideHem's level.
        dpP0.X = FPanelHem.X + udtSetting.SeamAll
        dpP0.Y = FSideHem.Y - Hem
        dpP1.X = FSideHem.X - udtSetting.SeamAll
        dpP1.Y = FSideHem.Y - Hem
        DrawHemlineSeam(dpP0, dpP1)

        If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Then
            'No need to draw seam yet
        Else
            dpP0.X = FSideHem.X - udtSetting.SeamAll
            dpP0.Y = FSideHem.Y
            dpP1.X = FSideHem.X - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - Hem
            DrawHemlineSeam(dpP0, dpP1)
        End If

        ' As at the panel seam, the hem is extended across the last SeamAll to reach FSideHem.X.
        dpP0.X = FSideHem.X - udtSetting.SeamAll
        dpP0.Y = FSideHem.Y - Hem
        dpP1.X = FSideHem.X
        dpP1.Y = FSideHem.Y - Hem
        DrawHemlineSeam(dpP0, dpP1)


    End Sub

    ''' <summary>
    ''' Back counterpart of the straight princess front. The same three pieces are drawn outward
    ''' from the centre back with every X offset sign reversed, and Hem is chosen the same way for
    ''' each garment type and component.
    ''' </summary>
    Friend Sub DrawStraightPrincessPanelBackHemline(ByRef CbHem As Point2d, ByRef BCenterHem As Point2d, ByRef BPanelHem As Point2d, ByRef BSideHem As Point2d)

        Dim Hem As Double

        Select Case giGarmentType
            Case 1, 2, 4, 14
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                Hem = udtSetting.HemWidth
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 104)
                        gActiveCAD.SetColor(-1, colUBack)
                        Hem = udtSetting.SeamAll
                    Case 5
                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                        Hem = udtSetting.HemWidth
                End Select
            Case 5

            Case 6

            Case 7

        End Select

        ' The centre back hem runs from CbHem to SeamAll right of BCenterHem, and is drawn before
        ' its seam line.
        dpP0.X = CbHem.X
        dpP0.Y = CbHem.Y - Hem
        dpP1.X = BCenterHem.X + udtSetting.SeamAll
        dpP1.Y = CbHem.Y - Hem
        DrawHemlineSeam(dpP0, dpP1)

        If udtStyle.SsBoxPleat Then
            'No need to draw seam yet
        Else
            dpP0.X = BCenterHem.X + udtSetting.SeamAll
            dpP0.Y = BCenterHem.Y
            dpP1.X = BCenterHem.X + udtSetting.SeamAll
            dpP1.Y = BCenterHem.Y - Hem
            DrawHemlineSeam(dpP0, dpP1)
        End If

        ' Only types 2, 4, 3 and 8 switch layer here. For types 1 and 14, the side back lines stay
        ' on the centre back layer 104 set above.
        Select Case giGarmentType
            Case 2, 4
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 105)
                        gActiveCAD.SetColor(-1, colUSBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 113)
                        gActiveCAD.SetColor(-1, colLSBack)
                End Select
        End Select

        ' Both side back seam lines share one condition and take their Y from BPanelHem, including
        ' the line placed at the centre panel seam.
        If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Then
            'No need to draw seam yet
        Else
            dpP0.X = BCenterHem.X - udtSetting.SeamAll
            dpP0.Y = BPanelHem.Y
            dpP1.X = BCenterHem.X - udtSetting.SeamAll
            dpP1.Y = BPanelHem.Y - Hem
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BPanelHem.X + udtSetting.SeamAll
            dpP0.Y = BPanelHem.Y
            dpP1.X = BPanelHem.X + udtSetting.SeamAll
            dpP1.Y = BPanelHem.Y - Hem
            DrawHemlineSeam(dpP0, dpP1)
        End If

        dpP0.X = BCenterHem.X - udtSetting.SeamAll
        dpP0.Y = BPanelHem.Y - Hem
        dpP1.X = BPanelHem.X + udtSetting.SeamAll
        dpP1.Y = BPanelHem.Y - Hem
        DrawHemlineSeam(dpP0, dpP1)
        '*************************************************************************************************

        Select Case giGarmentType
            Case 2, 4
                gActiveCAD.SetLayer(-1, 106)
                gActiveCAD.SetColor(-1, colUSSBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1
                        gActiveCAD.SetLayer(-1, 106)
                        gActiveCAD.SetColor(-1, colUSSBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 114)
                        gActiveCAD.SetColor(-1, colLSSBack)
                End Select
        End Select

        ' The seam line for the side-side back's panel edge is placed SeamAll left of BPanelHem.
        If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Then
            'No need to draw seam yet
        Else
            dpP0.X = BPanelHem.X - udtSetting.SeamAll
            dpP0.Y = BSideHem.Y
            dpP1.X = BPanelHem.X - udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - Hem
            DrawHemlineSeam(dpP0, dpP1)
        End If

        ' The side-side back hem ends at the seam-allowance line beside BSideHem, SeamAll toward
        ' positive X.
        dpP0.X = BPanelHem.X - udtSetting.SeamAll
        dpP0.Y = BSideHem.Y - Hem
        dpP1.X = BSideHem.X + udtSetting.SeamAll
        dpP1.Y = BSideHem.Y - Hem
        DrawHemlineSeam(dpP0, dpP1)

        If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Then
            'No need to draw seam yet
        Else
            dpP0.X = BSideHem.X + udtSetting.SeamAll
            dpP0.Y = BSideHem.Y
            dpP1.X = BSideHem.X + udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - Hem
            DrawHemlineSeam(dpP0, dpP1)
        End If


    End Sub

    ''' <summary>
    ''' Draws hem allowances for a flared gored front, where gore seams slant between the hip and
    ''' hem points. Seam lines are therefore built from offsets along each seam rather than by
    ''' shifting X. The centre gore's lines are drawn only for wrap shape 1; the side front and side
    ''' gores are always drawn.
    ''' </summary>
    Friend Sub DrawFlaredGoredFrontHemline(ByRef CfHem As Point2d, ByRef CenterHip As Point2d, ByRef SideFrontHip As Point2d, ByRef SideHip As Point2d, ByRef CenterHem As Point2d, ByRef SideFrontHem As Point2d, ByRef SideHem As Point2d)

        ' These locals are rebuilt for each seam in turn: centre, side front, then side.
        Dim HemEnd As Point2d, SeamHip As Point2d, SeamHem As Point2d

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, UFRONT)
                gActiveCAD.SetColor(-1, colUFront)
            Case 5
                gActiveCAD.SetLayer(-1, LFRONT)
                gActiveCAD.SetColor(-1, colLFront)
        End Select

        ' Not binds looser than =, so the test is (HemShape <> 1) Or (HemlineTreatment > 0). For
        ' example, hem shape 1 with no treatment gets HemWidth, while hem shape 2 or any treatment
        ' gets SeamAll.
        If Not udtStyle.HemShape = 1 Or udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        ' SeamHem and SeamHip are derived from the hem end and the hip end of the centre seam,
        ' using SeamAll and opposite gdRAngle signs. The direction from the start point is
        ' reversed between the two pairs of calls, so the opposite sign keeps both results on the
        ' same side of the seam.
        Locate(CenterHem, CenterHip, udtSetting.SeamAll, SeamHem)
        LinePt(CenterHem, SeamHem, udtSetting.SeamAll, gdRAngle, SeamHem)

        Locate(CenterHip, CenterHem, udtSetting.SeamAll, SeamHip)
        LinePt(CenterHip, SeamHip, udtSetting.SeamAll, -gdRAngle, SeamHip)

        ' HemEnd is placed along the line through SeamHem and SeamHip at a negative HemAllowance
        ' distance. Its Y is replaced below.
        Locate(SeamHem, SeamHip, -HemAllowance, HemEnd)
        ' For a two-gore type 8, the centre front end of the hem starts SeamAll right of CfHem and
        ' heads toward (0, CfHem.Y + 10). The 10 only gives Locate a direction, and that short
        ' edge is drawn only for wrap shape 1. All other cases put P0 directly below CfHem by
        ' HemAllowance.
        Select Case giGarmentType
            Case 8
                If udtStyle.NumGores = 2 Then
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y + 10
                    dpP1.X = CfHem.X + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y
                    Locate(dpP1, dpP0, -HemAllowance, P0)
                    If udtStyle.SkirtWrapShape = 1 Then DrawHemlineSeam(dpP1, P0)
                Else
                    P0.X = CfHem.X
                    P0.Y = CfHem.Y - HemAllowance
                End If
            Case Else
                P0.X = CfHem.X
                P0.Y = CfHem.Y - HemAllowance
        End Select

        ' Setting HemEnd to P0's level makes the centre hem line horizontal. Int1 and Int2 below
        ' copy the same Y, so all three gore hems share one level.
        HemEnd.Y = P0.Y

        ' Only wrap shape 1 draws the centre gore's seam and hem lines. Other shapes still compute
        ' HemEnd, because the side gores take their level from it.
        If udtStyle.SkirtWrapShape = 1 Then
            DrawHemlineSeam(SeamHem, HemEnd)
            DrawHemlineSeam(P0, HemEnd)
        End If
        '*******************************

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, USFRONT)
                gActiveCAD.SetColor(-1, colUSFront)
            Case 5
                gActiveCAD.SetLayer(-1, LSFRONT)
                gActiveCAD.SetColor(-1, colLSFront)
        End Select

        ' Side front seam: the gdRAngle signs are flipped relative to the centre seam, which puts
        ' this seam's allowance on its other side.
        Locate(SideFrontHem, SideFrontHip, udtSetting.SeamAll, SeamHem)
        LinePt(SideFrontHem, SeamHem, udtSetting.SeamAll, -gdRAngle, SeamHem)

        Locate(SideFrontHip, SideFrontHem, udtSetting.SeamAll, SeamHip)
        LinePt(SideFrontHip, SeamHip, udtSetting.SeamAll, gdRAngle, SeamHip)

        Locate(SeamHem, SeamHip, -HemAllowance, Int1)
        Int1.Y = HemEnd.Y
        DrawHemlineSeam(SeamHem, Int1)

        ' Side seam at SideHem/SideHip, with the same signs as the centre seam.
        Locate(SideHem, SideHip, udtSetting.SeamAll, SeamHem)
        LinePt(SideHem, SeamHem, udtSetting.SeamAll, gdRAngle, SeamHem)

        Locate(SideHip, SideHem, udtSetting.SeamAll, SeamHip)
        LinePt(SideHip, SeamHip, udtSetting.SeamAll, -gdRAngle, SeamHip)

        Locate(SeamHem, SeamHip, -HemAllowance, Int2)
        Int2.Y = HemEnd.Y

        DrawHemlineSeam(SeamHem, Int2)
        ' Joins the two seam-line ends into the side gore's level hem line.
        DrawHemlineSeam(Int1, Int2)

    End Sub

    ''' <summary>
    ''' Back counterpart of the flared gored front. The rotation signs are mirrored, and the centre
    ''' back lines are drawn whatever the wrap shape.
    ''' </summary>
    Friend Sub DrawFlaredGoredBackHemline(ByRef CbHem As Point2d, ByRef CenterHip As Point2d, ByRef SideBackHip As Point2d, ByRef SideHip As Point2d, ByRef CenterHem As Point2d, ByRef SideBackHem As Point2d, ByRef SideHem As Point2d)

        Dim HemEnd As Point2d, SeamHip As Point2d, SeamHem As Point2d
        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, UBACK)
                gActiveCAD.SetColor(-1, colUBack)
            Case 5
                gActiveCAD.SetLayer(-1, LBACK)
                gActiveCAD.SetColor(-1, colLBack)
        End Select

        If Not udtStyle.HemShape = 1 Or udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        ' Hem shape 6 overrides the rule above. For example, shape 6 first gets SeamAll because it
        ' is not 1, then HemWidth here, whether or not a treatment is set.
        If udtStyle.HemShape = 6 Then
            HemAllowance = udtSetting.HemWidth
        End If


        Locate(CenterHem, CenterHip, udtSetting.SeamAll, SeamHem)
        LinePt(CenterHem, SeamHem, udtSetting.SeamAll, -gdRAngle, SeamHem)

        Locate(CenterHip, CenterHem, udtSetting.SeamAll, SeamHip)
        LinePt(CenterHip, SeamHip, udtSetting.SeamAll, gdRAngle, SeamHip)

        Locate(SeamHem, SeamHip, -HemAllowance, HemEnd)

        ' Type 8 with two or four gores slants the centre back end from SeamAll left of CbHem
        ' toward (-gdBodyWidth, CbHem.Y + 10) and always draws that edge; the front does this only
        ' for two gores.
        Select Case giGarmentType
            Case 8
                If udtStyle.NumGores = 2 Or udtStyle.NumGores = 4 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = CbHem.Y + 10
                    dpP1.X = CbHem.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y
                    Locate(dpP1, dpP0, -HemAllowance, P0)
                    DrawHemlineSeam(dpP1, P0)
                Else
                    P0.X = CbHem.X
                    P0.Y = CbHem.Y - HemAllowance
                End If
            Case Else
                P0.X = CbHem.X
                P0.Y = CbHem.Y - HemAllowance
        End Select

        HemEnd.Y = P0.Y
        DrawHemlineSeam(SeamHem, HemEnd)
        DrawHemlineSeam(P0, HemEnd)
        '*******************************

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, USIDEBACK)
                gActiveCAD.SetColor(-1, colUSBack)
            Case 5
                gActiveCAD.SetLayer(-1, LSIDEBACK)
                gActiveCAD.SetColor(-1, colLSBack)
        End Select

        ' Side back seam, built like the front's side front seam with mirrored signs; Int1 is
        ' levelled with HemEnd.
        Locate(SideBackHem, SideBackHip, udtSetting.SeamAll, SeamHem)
        LinePt(SideBackHem, SeamHem, udtSetting.SeamAll, gdRAngle, SeamHem)

        Locate(SideBackHip, SideBackHem, udtSetting.SeamAll, SeamHip)
        LinePt(SideBackHip, SeamHip, udtSetting.SeamAll, -gdRAngle, SeamHip)

        Locate(SeamHem, SeamHip, -HemAllowance, Int1)
        Int1.Y = HemEnd.Y
        DrawHemlineSeam(SeamHem, Int1)


        ' Side seam; Int2 is levelled the same way, and then Int1 and Int2 are joined into the
        ' side back hem.
        Locate(SideHem, SideHip, udtSetting.SeamAll, SeamHem)
        LinePt(SideHem, SeamHem, udtSetting.SeamAll, -gdRAngle, SeamHem)

        Locate(SideHip, SideHem, udtSetting.SeamAll, SeamHip)
        LinePt(SideHip, SeamHip, udtSetting.SeamAll, gdRAngle, SeamHip)

        Locate(SeamHem, SeamHip, -HemAllowance, Int2)
        Int2.Y = HemEnd.Y
        DrawHemlineSeam(SeamHem, Int2)

        DrawHemlineSeam(Int1, Int2)

    End Sub

    ''' <summary>
    ''' Draws hems for a flared princess front: centre front, side front between the centre seam and
    ''' the panel seam, and side-side front between the panel seam and the side seam. The points are
    ''' ByVal, so the caller's points are not changed. Unlike the gored version, only the centre
    ''' front hem is forced to a fixed level.
    ''' </summary>
    Friend Sub DrawFlaredPrincessPanelFrontHemline(ByVal CfHem As Point2d, ByVal CenterHip As Point2d, ByVal SideFrontHip As Point2d, ByVal SideHip As Point2d, ByVal PanelHip As Point2d, ByVal CenterHem As Point2d, ByVal SideFrontHem As Point2d, ByVal SideHem As Point2d, ByVal PanelHem As Point2d, ByVal SidePanelHem As Point2d)

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, UFRONT)
                gActiveCAD.SetColor(-1, colUFront)
            Case 5
                gActiveCAD.SetLayer(-1, LFRONT)
                gActiveCAD.SetColor(-1, colLFront)
        End Select

        If Not udtStyle.HemShape = 1 Or udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        ' P0 and P1 are offset points on the centre seam near the hem and the hip. Int1 lies on
        ' the line through them at -HemAllowance and is then dropped to CfHem.Y - HemAllowance, so
        ' the centre hem line is horizontal.
        Locate(CenterHem, CenterHip, udtSetting.SeamAll, P0)
        LinePt(CenterHem, P0, udtSetting.SeamAll, gdRAngle, P0)

        Locate(CenterHip, CenterHem, udtSetting.SeamAll, P1)
        LinePt(CenterHip, P1, udtSetting.SeamAll, -gdRAngle, P1)

        Locate(P0, P1, -HemAllowance, Int1)
        Int1.Y = CfHem.Y - HemAllowance
        DrawHemlineSeam(P0, Int1)

        ' P0 is reused as the centre front end of the hem once its seam role is done.
        P0.X = CfHem.X
        P0.Y = CfHem.Y - HemAllowance

        DrawHemlineSeam(P0, Int1)
        '************************************************************************************************

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, USFRONT)
                gActiveCAD.SetColor(-1, colUSFront)
            Case 5
                gActiveCAD.SetLayer(-1, LSFRONT)
                gActiveCAD.SetColor(-1, colLSFront)
        End Select

        Locate(SideFrontHem, SideFrontHip, udtSetting.SeamAll, P0)
        LinePt(SideFrontHem, P0, udtSetting.SeamAll, -gdRAngle, P0)

        Locate(SideFrontHip, SideFrontHem, udtSetting.SeamAll, P1)
        LinePt(SideFrontHip, P1, udtSetting.SeamAll, gdRAngle, P1)

        ' Int1 keeps the Y from Locate here, and Int2 does the same below, so the side front hem
        ' from Int1 to Int2 slopes if the two seams give different levels.
        Locate(P0, P1, -HemAllowance, Int1)

        DrawHemlineSeam(P0, Int1)

        Locate(PanelHem, PanelHip, udtSetting.SeamAll, P0)
        LinePt(PanelHem, P0, udtSetting.SeamAll, gdRAngle, P0)

        Locate(PanelHip, PanelHem, udtSetting.SeamAll, P1)
        LinePt(PanelHip, P1, udtSetting.SeamAll, -gdRAngle, P1)

        Locate(P0, P1, -HemAllowance, Int2)

        DrawHemlineSeam(P0, Int2)
        DrawHemlineSeam(Int1, Int2)
        '*************************************************************************************************

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, USSFRONT)
                gActiveCAD.SetColor(-1, colUSSFront)
            Case 5
                gActiveCAD.SetLayer(-1, LSSFRONT)
                gActiveCAD.SetColor(-1, colLSSFront)
        End Select

        ' The side-side panel seam runs from SidePanelHem to PanelHip, sharing the hip point with
        ' the side front's panel seam.
        Locate(SidePanelHem, PanelHip, udtSetting.SeamAll, P0)
        LinePt(SidePanelHem, P0, udtSetting.SeamAll, -gdRAngle, P0)

        Locate(PanelHip, SidePanelHem, udtSetting.SeamAll, P1)
        LinePt(PanelHip, P1, udtSetting.SeamAll, gdRAngle, P1)

        Locate(P0, P1, -HemAllowance, Int1)

        DrawHemlineSeam(P0, Int1)

        ' The side seam's hem-end offset is taken directly SeamAll left of SideHem rather than
        ' through Locate and LinePt.
        P0.X = SideHem.X - udtSetting.SeamAll
        P0.Y = SideHem.Y

        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, -gdRAngle, P1)

        ' Only the Y of this Locate result is kept. Int2.X is then set 0.25 left of P0, and Int2
        ' is placed HemAllowance from P0 toward that point and levelled with Int1. Example: P0 =
        ' (12, 24) and a first Int2.Y of 22.5 give the direction point (11.75, 22.5).
        Locate(P0, P1, -HemAllowance, Int2)

        Int2.X = P0.X - 0.25
        Locate(P0, Int2, HemAllowance, Int2)
        Int2.Y = Int1.Y

        DrawHemlineSeam(P0, Int2)
        DrawHemlineSeam(Int1, Int2)

    End Sub

    ''' <summary>
    ''' Back mirror of the flared princess front. Rotation signs and the 0.25 nudge are reversed,
    ''' hem shape 6 forces HemWidth, and the side back panel's Int2 is levelled with Int1, which the
    ''' front leaves unlevelled.
    ''' </summary>
    Friend Sub DrawFlaredPrincessPanelBackHemline(ByVal CbHem As Point2d, ByVal CenterHip As Point2d, ByVal SideBackHip As Point2d, ByVal SideHip As Point2d, ByVal PanelHip As Point2d, ByVal CenterHem As Point2d, ByVal SideBackHem As Point2d, ByVal SideHem As Point2d, ByVal PanelHem As Point2d, ByVal SidePanelHem As Point2d)

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, UBACK)
                gActiveCAD.SetColor(-1, colUBack)
            Case 5
                gActiveCAD.SetLayer(-1, LBACK)
                gActiveCAD.SetColor(-1, colLBack)
        End Select

        If Not udtStyle.HemShape = 1 Or udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        ' Shape 6 takes HemWidth even though the rule above gives SeamAll for every shape other
        ' than 1.
        If udtStyle.HemShape = 6 Then HemAllowance = udtSetting.HemWidth

        Locate(CenterHem, CenterHip, udtSetting.SeamAll, P0)
        LinePt(CenterHem, P0, udtSetting.SeamAll, -gdRAngle, P0)

        Locate(CenterHip, CenterHem, udtSetting.SeamAll, P1)
        LinePt(CenterHip, P1, udtSetting.SeamAll, gdRAngle, P1)

        Locate(P0, P1, -HemAllowance, Int1)
        Int1.Y = CbHem.Y - HemAllowance
        DrawHemlineSeam(P0, Int1)

        P0.X = CbHem.X
        P0.Y = CbHem.Y - HemAllowance

        DrawHemlineSeam(P0, Int1)
        '*************************************************************************************************

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, USIDEBACK)
                gActiveCAD.SetColor(-1, colUSBack)
            Case 5
                gActiveCAD.SetLayer(-1, LSIDEBACK)
                gActiveCAD.SetColor(-1, colLSBack)
        End Select

        ' Side back piece: its centre seam edge uses SideBackHem/SideBackHip with the signs
        ' swapped relative to the centre back seam.
        Locate(SideBackHem, SideBackHip, udtSetting.SeamAll, P0)
        LinePt(SideBackHem, P0, udtSetting.SeamAll, gdRAngle, P0)

        Locate(SideBackHip, SideBackHem, udtSetting.SeamAll, P1)
        LinePt(SideBackHip, P1, udtSetting.SeamAll, -gdRAngle, P1)

        Locate(P0, P1, -HemAllowance, Int1)

        DrawHemlineSeam(P0, Int1)

        Locate(PanelHem, PanelHip, udtSetting.SeamAll, P0)
        LinePt(PanelHem, P0, udtSetting.SeamAll, -gdRAngle, P0)

        Locate(PanelHip, PanelHem, udtSetting.SeamAll, P1)
        LinePt(PanelHip, P1, udtSetting.SeamAll, gdRAngle, P1)

        Locate(P0, P1, -HemAllowance, Int2)
        Int2.Y = Int1.Y

        DrawHemlineSeam(P0, Int2)
        DrawHemlineSeam(Int1, Int2)
        '************************************************************************************************

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, USSBACK)
                gActiveCAD.SetColor(-1, colUSSBack)
            Case 5
                gActiveCAD.SetLayer(-1, LSSBACK)
                gActiveCAD.SetColor(-1, colLSSBack)
        End Select

        Locate(SidePanelHem, PanelHip, udtSetting.SeamAll, P0)
        LinePt(SidePanelHem, P0, udtSetting.SeamAll, gdRAngle, P0)

        Locate(PanelHip, SidePanelHem, udtSetting.SeamAll, P1)
        LinePt(PanelHip, P1, udtSetting.SeamAll, -gdRAngle, P1)

        Locate(P0, P1, -HemAllowance, Int1)

        DrawHemlineSeam(P0, Int1)

        ' As on the front, the side seam offset is taken directly, here SeamAll right of SideHem.
        P0.X = SideHem.X + udtSetting.SeamAll
        P0.Y = SideHem.Y

        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, gdRAngle, P1)

        Locate(P0, P1, -HemAllowance, Int2)

        ' The 0.25 nudge goes toward positive X, so Int2 is placed HemAllowance from P0 in that
        ' direction before being levelled with Int1.
        Int2.X = P0.X + 0.25
        Locate(P0, Int2, HemAllowance, Int2)
        Int2.Y = Int1.Y

        DrawHemlineSeam(P0, Int2)
        DrawHemlineSeam(Int1, Int2)

    End Sub

    ''' <summary>
    ''' Draws the lower front hem for an unfitted waist skirt with its side seam at X = SidePt and
    ''' its hem at Y = FinLength, always using HemWidth as the depth. The front piece runs to X = 0,
    ''' and the side front piece runs out to FSideHip.
    ''' </summary>
    Friend Sub DrawWaistUnfittedFrontHemline(ByRef SidePt As Double, ByRef FSideHip As Point2d, ByRef FinLength As Double)

        gActiveCAD.SetLayer(-1, LFRONT)
        gActiveCAD.SetColor(-1, colLFront)
        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = 0
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, LSFRONT)
        gActiveCAD.SetColor(-1, colLSFront)

        ' Hemline sweep 3 flares the side front edge: SideP moves out 0.85, and the caller's
        ' FSideHip.X moves out 1 because it is ByRef, so another call on the same variable moves
        ' it again. Example: FSideHip.X = 10 and SeamAll 0.5 give SideP 10.85 and an edge from
        ' (10.5, FinLength) to (10.35, FinLength - HemWidth). Other sweeps give a vertical edge at
        ' 9.5.
        Dim SideP As Double
        If udtStyle.HemlineSweep = 3 Then
            SideP = FSideHip.X + 0.85
            FSideHip.X = FSideHip.X + 1
        Else
            SideP = FSideHip.X
        End If

        ' The side front piece's own seam line sits SeamAll right of SidePt, across the side seam
        ' from the front piece's line.
        dpP0.X = SidePt + udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = SideP
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = SidePt + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = FSideHip.X - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SideP - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        ' Extends the hem across the last SeamAll to SideP, so the hem meets the flared edge's
        ' outer point.
        dpP0.X = SideP - udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = SideP
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)


    End Sub

    ''' <summary>
    ''' Back counterpart of the unfitted front. The back piece's lines run to X = -gdBodyWidth and
    ''' are skipped entirely for the Inset Hem lower style; the side back piece is always drawn. The
    ''' sweep 3 shift is toward negative X and likewise changes the caller's BSideHip.
    ''' </summary>
    Friend Sub DrawWaistUnfittedBackHemline(ByRef SidePt As Double, ByRef BSideHip As Point2d, ByRef FinLength As Double)

        gActiveCAD.SetLayer(-1, LBACK)
        gActiveCAD.SetColor(-1, colLBack)

        If udtStyleText.LStyle = "Inset Hem" Then
        Else
            dpP0.X = SidePt + udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = SidePt + udtSetting.SeamAll
            dpP1.Y = FinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = SidePt + udtSetting.SeamAll
            dpP0.Y = FinLength - udtSetting.HemWidth
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
        End If

        gActiveCAD.SetLayer(-1, LSIDEBACK)
        gActiveCAD.SetColor(-1, colLSBack)

        Dim SideP As Double
        ' Example: BSideHip.X = -10 with sweep 3 gives SideP -10.85 and BSideHip.X -11, so with
        ' SeamAll 0.5 the edge runs from (-10.5, FinLength) to (-10.35, FinLength - HemWidth).
        If udtStyle.HemlineSweep = 3 Then
            SideP = BSideHip.X - 0.85
            BSideHip.X = BSideHip.X - 1
        Else
            SideP = BSideHip.X
        End If

        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = SideP + udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = BSideHip.X + udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SideP + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)


    End Sub

    ''' <summary>
    ''' Outlines the hem of a back piece with an action pleat and records the back hem length in
    ''' gdBHemline. The side back piece, from BCenterHem to BSideHem, is drawn first, then the
    ''' centre back piece, from CbHem to BCenterHem. Each gets its own layer for types 2 and 8;
    ''' other types draw both on whatever layer is active.
    ''' </summary>
    Friend Sub SkirtBackActionPleatHemShapes(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, ByVal MidBSideWaist As Point2d, ByVal BSideHem As Point2d)

        Select Case giGarmentType
            Case 2, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, USIDEBACK)
                        gActiveCAD.SetColor(-1, colUSBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, LSIDEBACK)
                        gActiveCAD.SetColor(-1, colLSBack)
                End Select
        End Select

        ' The pleat line from BCenterHem to MidBSideWaist is added once on the side back layer and
        ' again on the centre back layer below.
        AddLineBP(BCenterHem, MidBSideWaist)

        ' With a centre back extension, the side back hem becomes an arc through a point 0.25
        ' right of BCenterHem, and gdBHemline is its arc length plus gdHemLength and
        ' gdBHemlineExt. The last line of this routine recomputes gdBHemline only when there is no
        ' extension, so this value stands.
        If udtSetting.CbExtension <> 0 Then
            dpP1.X = BCenterHem.X + 0.25
            dpP1.Y = BCenterHem.Y
            AddArcBP(BCenterHem, dpP1, BSideHem)
            gdBHemline = LENGTHOFARC(BCenterHem, dpP1, BSideHem) + gdHemLength + gdBHemlineExt
        Else
            ' Without an extension, any hemline treatment adds a plain line. ULength 4 adds one
            ' except for component 5, which gets no hem line here. Every other length draws it
            ' with DrawHemlineSeam.
            If udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
                AddLineBP(BSideHem, BCenterHem)
            Else
                Select Case udtStyle.ULength
                    Case 4
                        If Not giComponentFlag = 5 Then
                            AddLineBP(BSideHem, BCenterHem)
                        End If
                    Case Else
                        DrawHemlineSeam(BSideHem, BCenterHem)
                End Select
            End If
        End If

        Select Case giGarmentType
            Case 2, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, UBACK)
                        gActiveCAD.SetColor(-1, colUBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, LBACK)
                        gActiveCAD.SetColor(-1, colLBack)
                End Select
        End Select

        AddLineBP(BCenterHem, MidBSideWaist)

        ' The centre back hem follows the same three-way choice, with no extension case.
        If udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
            AddLineBP(CbHem, BCenterHem)
        Else
            Select Case udtStyle.ULength
                Case 4
                    If Not giComponentFlag = 5 Then
                        AddLineBP(CbHem, BCenterHem)
                    End If
                Case Else
                    DrawHemlineSeam(CbHem, BCenterHem)
            End Select

        End If

        ' The separate princess back hem is added only when there is a seam allowance and the
        ' treatment text is None, and never for type 1. Type 2 needs component 5 or ULength 0;
        ' every other type always gets it.
        If udtSetting.SeamAll > 0 Then

            If udtStyleText.HemlineTreatment = "None" Then

                If Not (giGarmentType = 1) Then
                    Select Case giGarmentType
                        Case 2
                            If giComponentFlag = 5 Then
                                DrawStraightPrincessBackHemline(CbHem, BSideHem, BCenterHem)
                            Else
                                Select Case udtStyle.ULength
                                    Case 0
                                        DrawStraightPrincessBackHemline(CbHem, BSideHem, BCenterHem)
                                End Select
                            End If
                        Case Else
                            DrawStraightPrincessBackHemline(CbHem, BSideHem, BCenterHem)
                    End Select
                End If
            End If
        End If

        ' Without an extension, gdBHemline is taken from BSideHem to CbHem plus gdBHemlineExt,
        ' replacing any value it held before this call.
        If udtSetting.CbExtension = 0 Then gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

    End Sub

    ''' <summary>
    ''' Draws the hem of a flared back with an action pleat, always at HemWidth depth. The centre
    ''' back piece gets a level hem from CbHem to SeamAll right of CenterHem plus its seam line. The
    ''' side back piece gets a seam line SeamAll left of CenterHem and a curved hem out to its side
    ''' seam.
    ''' </summary>
    Friend Sub DrawFlaredActionPleatBackHemline(ByVal CbHem As Point2d, ByVal CenterHem As Point2d, ByVal SideWaist As Point2d, ByVal SideHem As Point2d)
        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, UBACK)
                gActiveCAD.SetColor(-1, colUBack)
            Case 5
                gActiveCAD.SetLayer(-1, LBACK)
                gActiveCAD.SetColor(-1, colLBack)
        End Select

        P0.X = CbHem.X
        P0.Y = CbHem.Y - udtSetting.HemWidth
        P1.X = CenterHem.X + udtSetting.SeamAll
        P1.Y = CenterHem.Y - udtSetting.HemWidth
        P2.X = CenterHem.X + udtSetting.SeamAll
        P2.Y = CenterHem.Y
        DrawHemlineSeam(P0, P1)
        DrawHemlineSeam(P2, P1)

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, USIDEBACK)
                gActiveCAD.SetColor(-1, colUSBack)
            Case 5
                gActiveCAD.SetLayer(-1, LSIDEBACK)
                gActiveCAD.SetColor(-1, colLSBack)
        End Select

        ' P2 is reused for the side back piece. P3 is the lower end of its pleat-side seam line
        ' and the start of the hem curve.
        P3.X = CenterHem.X - udtSetting.SeamAll
        P3.Y = CenterHem.Y - udtSetting.HemWidth
        P2.X = CenterHem.X - udtSetting.SeamAll
        P2.Y = CenterHem.Y
        AddLineBP(P3, P2)

        ' Side seam offset points are built as in the flared gored routines, and Int2 is placed
        ' along them at -HemWidth from P0.
        Locate(SideHem, SideWaist, udtSetting.SeamAll, P0)
        LinePt(SideHem, P0, udtSetting.SeamAll, -gdRAngle, P0)

        Locate(SideWaist, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideWaist, P1, udtSetting.SeamAll, gdRAngle, P1)
        Locate(P0, P1, -udtSetting.HemWidth, Int2)
        DrawHemlineSeam(P0, Int2)

        ' The curve passes through the point directly below CenterHem at HemWidth depth, joining
        ' P3 to Int2.
        dpP1.X = CenterHem.X
        dpP1.Y = CenterHem.Y - udtSetting.HemWidth

        DrawHemlineSeamCurve(P3, dpP1, Int2)


    End Sub

    ''' <summary>
    ''' Same geometry as DrawWaistUnfittedFrontHemline: the lower front piece runs to X = 0, then
    ''' the side front piece is drawn. Hemline sweep 3 pushes SideP out 0.85 and the caller's
    ''' FSideHip.X out 1.
    ''' </summary>
    Friend Sub DrawStraightSideFrontHemline(ByRef SidePt As Double, ByRef FSideHip As Point2d, ByRef FinLength As Double)

        gActiveCAD.SetLayer(-1, LFRONT)
        gActiveCAD.SetColor(-1, colLFront)
        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = 0
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, LSFRONT)
        gActiveCAD.SetColor(-1, colLSFront)

        Dim SideP As Double
        If udtStyle.HemlineSweep = 3 Then
            SideP = FSideHip.X + 0.85
            FSideHip.X = FSideHip.X + 1
        Else
            SideP = FSideHip.X
        End If

        dpP0.X = SidePt + udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = SideP
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = SidePt + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = FSideHip.X - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SideP - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = SideP - udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = SideP
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)


    End Sub

    ''' <summary>
    ''' Same geometry as DrawWaistUnfittedBackHemline, except that the back piece's lines are
    ''' skipped for the Inset Panel lower style rather than Inset Hem.
    ''' </summary>
    Friend Sub DrawStraightSideBackHemline(ByRef SidePt As Double, ByRef BSideHip As Point2d, ByRef FinLength As Double)

        gActiveCAD.SetLayer(-1, LBACK)
        gActiveCAD.SetColor(-1, colLBack)

        If udtStyleText.LStyle = "Inset Panel" Then
        Else
            dpP0.X = SidePt + udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = SidePt + udtSetting.SeamAll
            dpP1.Y = FinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = SidePt + udtSetting.SeamAll
            dpP0.Y = FinLength - udtSetting.HemWidth
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
        End If

        gActiveCAD.SetLayer(-1, LSIDEBACK)
        gActiveCAD.SetColor(-1, colLSBack)

        ' Sweep 3 moves SideP 0.85 and the caller's BSideHip.X 1 toward negative X. Both changes
        ' persist in the caller's variable, as in the unfitted version.
        Dim SideP As Double
        If udtStyle.HemlineSweep = 3 Then
            SideP = BSideHip.X - 0.85
            BSideHip.X = BSideHip.X - 1
        Else
            SideP = BSideHip.X
        End If

        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = SideP + udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = BSideHip.X + udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SideP + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)


    End Sub

End Module
