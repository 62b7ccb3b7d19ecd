''' <summary>
''' Draws the front and back lining pieces of a jacket skirt, as straight or flared patterns, on the
''' active CAD drawing. Four dispatcher routines choose by udtStyle.HemlineSweep: value 2 takes the
''' flared path and every other value falls through to the straight path. The straight routines
''' compute the side-hip and hem points. They pick a side-seam shape from where the hem lies
''' relative to the dart end and the hipline, then hand off to hem-shape routines that draw the
''' hemline and its seam allowance. All routines share the module-level points below as scratch and
''' as carriers between calls, so a later call can see values an earlier one wrote.
''' </summary>
Module modJacketLiningSkirts
    ''' <summary>
    ''' Hem points on the princess dart line: the princess straight routines copy X from the dart
    ''' point and Y from the computed lining hem.
    ''' </summary>
    Private FCenterHem, BCenterHem As Point2d
    Private FSideWaist As Point2d
    ''' <summary>
    ''' Scratch points reused by almost every drawing step; each use sets the coordinates it needs
    ''' just before the call that reads them.
    ''' </summary>
    Private dpP0, dpP1 As Point2d
    ''' <summary>
    ''' Lower end of the front princess dart, placed at the dart's X and LFDartLength below the
    ''' waist.
    ''' </summary>
    Private FLDartPoint As Point2d
    ''' <summary>
    ''' Flare start points on the front and back side seams, plus the front side point on the
    ''' hipline, which DrawLiningFrontSkirt or the princess front routine sets before it is read.
    ''' </summary>
    Private FMidHip, BMidHip, FSideHip As Point2d
    ''' <summary>
    ''' HemAllowance is written by the hemline-seam routines as a copy of SeamAll; LegLength holds
    ''' the length of the side-seam segment about to be rotated for flare.
    ''' </summary>
    Private HemAllowance, LegLength As Double
    ''' <summary>
    ''' Centre-front hem point, handed to CalcFrontSkirtHemline before the flared routine reads it.
    ''' </summary>
    Private CfHem As Point2d
    Private CbHem As Point2d
    ''' <summary>
    ''' Flare rotation returned by INCHtoRAD from udtSetting.HemFlare for the current leg; its sign
    ''' is chosen by body side at each use.
    ''' </summary>
    Private dAngle As Double
    ''' <summary>
    ''' Side hem point; the flared routines overwrite it with the rotated leg end, so after a flared
    ''' draw it holds the flared hem corner.
    ''' </summary>
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private BSideHip As Point2d
    ''' <summary>
    ''' Offset points along the side seam, used only by DrawLiningFlaredFrontHemline.
    ''' </summary>
    Private P0, P1 As Point2d

    ''' <summary>
    ''' Sets the front side-hip point FHip to the left of centre front at hip depth, then picks the
    ''' skirt shape. Example: FHip 10 and HipDepth 8 give FSideHip (-10, -8). Only HemlineSweep 2
    ''' takes the flared route and returns early. Values 0, 1 and any other value end in
    ''' LiningStraightSkirtFront, which reads the FSideHip set here.
    ''' </summary>
    Friend Sub DrawLiningFrontSkirt(ByRef FacingBotPt As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
        FSideHip.X = -FHip 'Point on hip line
        FSideHip.Y = -udtSetting.HipDepth
        Select Case udtStyle.HemlineSweep
            Case 0 'Measured shape
            Case 1 'Straight skirt in 3 angles
            Case 2 'Hipline sweep for Fullness
                ' The module fields are passed by reference, so the CfHem and FSideHem computed
                ' here are the same variables that LiningFlaredSkirtFront then reads and moves.
                Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                LiningFlaredSkirtFront(FacingBotPt, CfHem, FSideWaist, FSideHip, FSideHem)
                Exit Sub
        End Select
        LiningStraightSkirtFront(FacingBotPt, FSideWaist)
    End Sub

    ''' <summary>
    ''' Back counterpart: the side-hip X is measured from the back edge at -gdBodyWidth, so
    ''' gdBodyWidth 20 and BHip 9 give BSideHip.X = -11. As at the front, only HemlineSweep 2 draws
    ''' a flared back.
    ''' </summary>
    Friend Sub DrawLiningBackSkirt(ByRef BSideWaist As Point2d, ByVal BHip As Double)
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        Select Case udtStyle.HemlineSweep
            Case 0 'Measured shape

            Case 1 'Straight skirt in 3 angles

            Case 2 'Hipline sweep for Fullness
                Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                LiningFlaredSkirtBack(CbHem, BSideWaist, BSideHip, BSideHem)
                Exit Sub
        End Select
        LiningStraightSkirtBack(BSideWaist)
    End Sub

    ''' <summary>
    ''' Princess front dispatcher. It computes no points itself and passes the dart and waist points
    ''' through to the sheath princess routines: flared for HemlineSweep 2, straight otherwise.
    ''' </summary>
    Friend Sub DrawLiningPrincessFrontSkirt(ByRef FUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
        Select Case udtStyle.HemlineSweep
            Case 0 'Measured shape
            Case 1 'Straight skirt in 3 angles
            Case 2 'Hipline sweep for Fullness
                Call SheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                Exit Sub
        End Select
        Call SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
    End Sub

    ''' <summary>
    ''' Back dispatcher. The flared call receives the waist darts left then right, while the
    ''' straight call receives them right then left; keep each order when editing.
    ''' </summary>
    Friend Sub DrawLiningPrincessBackSkirt(ByRef BUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)
        Select Case udtStyle.HemlineSweep
            Case 0 'Measured shape
            Case 1 'Straight skirt in 3 angles
            Case 2 'Hipline sweep for Fullness
                Call SheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart, BSideWaist, BHip)
                Exit Sub
        End Select
        Call SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
    End Sub

    ''' <summary>
    ''' Draws the front lining side seam for a straight skirt, then its hem. Y is 0 at the waist and
    ''' grows more negative with depth. The seam shape depends on where the computed side hem lands:
    ''' at or above the dart end (Y &gt;= -LFDartLength), exactly on the hipline, above the hipline,
    ''' or below it. In the first three cases one segment joins waist to hem. Below the hipline the
    ''' seam bends at FSideHip and continues, straight or as a box pleat, to the hem.
    ''' </summary>
    Friend Sub LiningStraightSkirtFront(ByRef FacingBotPt As Point2d, ByRef FSideWaist As Point2d)

        ' All side-seam geometry goes to the side-front layer and colour;
        ' LiningSkirtFrontHemShapes switches layers itself for the hem.
        gActiveCAD.SetLayer(-1, 177) 'ssFacingSide
        gActiveCAD.SetColor(-1, colFacingSideFront)
        ' WaistFit 3 makes the side seam vertical from the waist down, replacing the FHip-based X
        ' set by DrawLiningFrontSkirt.
        If (udtStyle.WaistFit = 3) Then
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth
        End If
        ' Computes CfHem and FSideHem from the current side-hip point; the branches below test
        ' FSideHem.Y.
        Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
        ' Short-skirt case: the hem is at or above the dart end. Example: LFDartLength 5 and a hem
        ' Y of -4 take this branch.
        If FSideHem.Y >= -udtSetting.LFDartLength Then
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                ' For WaistFit 1 or 2, CalcFrontSideHemInt receives the waist, hip and hem points
                ' before drawing; other fits keep the hem point as computed.
                Call CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            End If
            ' giFBodySide mirrors the piece. On side 0 the seam is straight when the waist lies
            ' left of the hem (smaller X); on side 1 it is straight when the waist lies right of
            ' it. Otherwise the seam is an arc through a point 0.25 above the hem, unless the two
            ' X values are within 0.1. Values other than 0 and 1 draw no side seam here.
            Select Case giFBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X < FSideHem.X Then
                            Call AddLineBP(FSideWaist, FSideHem)
                        Else
                            ' Example: waist X -9.95 and hem X -10.0 differ by 0.05, which is
                            ' under the 0.1 tolerance, so a straight line is used instead of an
                            ' arc.
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                Call AddLineBP(FSideWaist, FSideHem)
                            Else
                                dpP1.X = FSideHem.X
                                dpP1.Y = FSideHem.Y + 0.25
                                Call AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        End If
                    Else
                        ' Fits other than 1 and 2 get a straight waist-to-hem line on either body
                        ' side.
                        Call AddLineBP(FSideWaist, FSideHem)
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X > FSideHem.X Then
                            Call AddLineBP(FSideWaist, FSideHem)
                        Else
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                Call AddLineBP(FSideWaist, FSideHem)
                            Else
                                dpP1.X = FSideHem.X
                                dpP1.Y = FSideHem.Y + 0.25
                                Call AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        End If
                    Else
                        Call AddLineBP(FSideWaist, FSideHem)
                    End If
            End Select
        ElseIf FSideHem.Y = -udtSetting.HipDepth Then
            ' Hem exactly on the hipline, tested by exact floating-point equality; copying
            ' FSideHip.Y keeps the hem and hip heights identical.
            FSideHem.Y = FSideHip.Y
            Select Case giFBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X < FSideHem.X Then
                            Call AddLineBP(FSideWaist, FSideHem)
                        Else
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                Call AddLineBP(FSideWaist, FSideHem)
                            Else
                                dpP1.X = FSideHem.X
                                dpP1.Y = FSideHem.Y + 0.25
                                Call AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        End If
                    Else
                        Call AddLineBP(FSideWaist, FSideHem)
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X > FSideHem.X Then
                            Call AddLineBP(FSideWaist, FSideHem)
                        Else
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                Call AddLineBP(FSideWaist, FSideHem)
                            Else
                                dpP1.X = FSideHem.X
                                dpP1.Y = FSideHem.Y + 0.25
                                Call AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        End If
                    Else
                        Call AddLineBP(FSideWaist, FSideHem)
                    End If
                ' Any other body side draws nothing in this branch.
                Case Else

            End Select
        ElseIf FSideHem.Y > -udtSetting.HipDepth Then
            ' Hem between the dart end and the hipline: drawn the same way as the short case.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                Call CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            End If
            Select Case giFBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X < FSideHem.X Then
                            Call AddLineBP(FSideWaist, FSideHem)
                        Else
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                Call AddLineBP(FSideWaist, FSideHem)
                            Else
                                dpP1.X = FSideHem.X
                                dpP1.Y = FSideHem.Y + 0.25
                                Call AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        End If
                    Else
                        Call AddLineBP(FSideWaist, FSideHem)
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X > FSideHem.X Then
                            Call AddLineBP(FSideWaist, FSideHem)
                        Else
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                Call AddLineBP(FSideWaist, FSideHem)
                            Else
                                dpP1.X = FSideHem.X
                                dpP1.Y = FSideHem.Y + 0.25
                                Call AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        End If
                    Else
                        Call AddLineBP(FSideWaist, FSideHem)
                    End If
            End Select
        Else
            ' Hem below the hipline: the seam runs waist to hip first, with the arc control point
            ' 0.25 above the hip point.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Select Case giFBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X < FSideHip.X Then
                            Call AddLineBP(FSideWaist, FSideHip)
                        Else
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                Call AddLineBP(FSideWaist, FSideHip)
                            Else
                                Call AddArcBP(FSideWaist, dpP1, FSideHip)
                            End If
                        End If
                    Else
                        Call AddLineBP(FSideWaist, FSideHip)
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If FSideWaist.X > FSideHip.X Then
                            Call AddLineBP(FSideWaist, FSideHip)
                        Else
                            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                Call AddLineBP(FSideWaist, FSideHip)
                            Else
                                Call AddArcBP(FSideWaist, dpP1, FSideHip)
                            End If
                        End If
                    Else
                        Call AddLineBP(FSideWaist, FSideHip)
                    End If
            End Select
            ' Below the hip, the lower seam is either the box-pleat construction or a plain
            ' straight line from hip to hem.
            If udtStyle.SsBoxPleat Then
                Call DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                Call AddLineBP(FSideHip, FSideHem)
            End If
        End If
        ' The hem is drawn after the side seam, using CfHem and FSideHem as computed and possibly
        ' adjusted above.
        Call LiningSkirtFrontHemShapes(FacingBotPt, CfHem, FSideHem)

    End Sub

    ''' <summary>
    ''' Back lining side seam for a straight skirt. It mirrors LiningStraightSkirtFront with the X
    ''' comparisons reversed, so on giBBodySide 0 the seam is straight when the waist lies right of
    ''' the hem. It uses a local centre-back hem, finishes through SkirtBackHemShapes, and adds a
    ''' kick pleat at the side hem depth when requested.
    ''' </summary>
    Friend Sub LiningStraightSkirtBack(ByRef BSideWaist As Point2d)
        gActiveCAD.SetLayer(-1, 139) 'ssFacingBack
        gActiveCAD.SetColor(-1, colFacingBack)
        If udtStyle.WaistFit = 3 Then
            BSideHip.X = BSideWaist.X
            BSideHip.Y = -udtSetting.HipDepth
        End If
        ' For garment type 1 a marking runs along the hipline from the back edge at -gdBodyWidth
        ' to the side hip.
        If giGarmentType = 1 Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideHip.Y
            Call DrawMarkings(dpP0, BSideHip)
        End If
        Dim CbLiningHem As Point2d
        ' CbLiningHem is local, so the CbHem field is untouched by the straight back path.
        Call CalcBackSkirtHemline(CbLiningHem, BSideHip, BSideHem)

        Select Case udtStyle.CbBackStyle
            Case 2
        End Select

        ' The back short-skirt case tests against LBDartLength instead of the front dart length.
        If BSideHem.Y >= -udtSetting.LBDartLength Then
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                Call CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            End If

            ' Here the WaistFit test wraps the body-side choice; with fits other than 1 or 2 a
            ' straight line is drawn whatever the body side.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                Select Case giBBodySide
                    Case 0
                        If BSideWaist.X > BSideHem.X Then
                            Call AddLineBP(BSideWaist, BSideHem)
                        Else
                            If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                Call AddLineBP(BSideWaist, BSideHem)
                            Else
                                dpP1.X = BSideHem.X
                                dpP1.Y = BSideHem.Y + 0.25
                                Call AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        End If
                    Case 1
                        If BSideWaist.X < BSideHem.X Then
                            Call AddLineBP(BSideWaist, BSideHem)
                        Else
                            If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                Call AddLineBP(BSideWaist, BSideHem)
                            Else
                                dpP1.X = BSideHem.X
                                dpP1.Y = BSideHem.Y + 0.25
                                Call AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        End If
                End Select
            Else
                Call AddLineBP(BSideWaist, BSideHem)
            End If
        ElseIf BSideHem.Y = -udtSetting.HipDepth Then
            ' Hip-level hem: BSideHem.Y is copied from BSideHip.Y before drawing.
            BSideHem.Y = BSideHip.Y
            Select Case giBBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X > BSideHem.X Then
                            Call AddLineBP(BSideWaist, BSideHem)
                        Else
                            If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                Call AddLineBP(BSideWaist, BSideHem)
                            Else
                                dpP1.X = BSideHem.X
                                dpP1.Y = BSideHem.Y + 0.25
                                Call AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        End If
                    Else
                        Call AddLineBP(BSideWaist, BSideHem)
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X < BSideHem.X Then
                            Call AddLineBP(BSideWaist, BSideHem)
                        Else
                            If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                Call AddLineBP(BSideWaist, BSideHem)
                            Else
                                dpP1.X = BSideHem.X
                                dpP1.Y = BSideHem.Y + 0.25
                                Call AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        End If
                    Else
                        Call AddLineBP(BSideWaist, BSideHem)
                    End If
                Case Else
            End Select
        ElseIf BSideHem.Y > -udtSetting.HipDepth Then
            ' Hem above the hipline but below the dart end: drawn the same way as the short case.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                Call CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            End If
            Select Case giBBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X > BSideHem.X Then
                            Call AddLineBP(BSideWaist, BSideHem)
                        Else
                            If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                Call AddLineBP(BSideWaist, BSideHem)
                            Else
                                dpP1.X = BSideHem.X
                                dpP1.Y = BSideHem.Y + 0.25
                                Call AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        End If
                    Else
                        Call AddLineBP(BSideWaist, BSideHem)
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X < BSideHem.X Then
                            Call AddLineBP(BSideWaist, BSideHem)
                        Else
                            If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                Call AddLineBP(BSideWaist, BSideHem)
                            Else
                                dpP1.X = BSideHem.X
                                dpP1.Y = BSideHem.Y + 0.25
                                Call AddArcBP(BSideWaist, dpP1, BSideHem)
                            End If
                        End If
                    Else
                        Call AddLineBP(BSideWaist, BSideHem)
                    End If
            End Select
        Else
            ' Below the hipline the comparison is against dpP1.X, which equals BSideHip.X, and
            ' there is no 0.1 straight-line tolerance.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Select Case giBBodySide
                Case 0
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X > dpP1.X Then
                            Call AddLineBP(BSideWaist, BSideHip)
                        Else
                            Call AddArcBP(BSideWaist, dpP1, BSideHip)
                        End If
                    Else
                        Call AddLineBP(BSideWaist, BSideHip)
                    End If
                Case 1
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        If BSideWaist.X < dpP1.X Then
                            Call AddLineBP(BSideWaist, BSideHip)
                        Else
                            Call AddArcBP(BSideWaist, dpP1, BSideHip)
                        End If
                    Else
                        Call AddLineBP(BSideWaist, BSideHip)
                    End If
            End Select
            ' The lower back seam is a straight hip-to-hem line; this routine has no box-pleat
            ' option.
            Call AddLineBP(BSideHip, BSideHem)
        End If

        ' The hem and kick pleat are drawn after the side seam, with the pleat placed at the final
        ' BSideHem.Y.
        Call SkirtBackHemShapes(CbLiningHem, BSideHem)
        If udtStyle.BKickPleat Then
            Call DrawBackKickPleat(BSideHem.Y)
        End If

    End Sub

    ''' <summary>
    ''' Draws a flared front lining side seam, the hem lines and, when SeamAll is positive, the hem
    ''' seam allowance. The flare begins FlareDepth below the waist: at the waist itself (0), on the
    ''' waist-to-hip curve, at the hip, or on the straight hip-to-hem line. From that start point a
    ''' vertical leg down to hem level is rotated by an angle derived from HemFlare, and the rotated
    ''' end replaces FSideHem. The point parameters are ByRef and alias the module fields when
    ''' called from DrawLiningFrontSkirt.
    ''' </summary>
    Friend Sub LiningFlaredSkirtFront(ByRef FacingBotPt As Point2d, ByRef CfHem As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)
        Dim Start, Mid As Double

        ' Start is used for the neckline-29 line below.
        Call GetExtensions(Start, Mid)
        'Draw Side Seam
        gActiveCAD.SetLayer(-1, 177) 'ssFacingSide
        gActiveCAD.SetColor(-1, colFacingSideFront)
        ' FlareDepth 0: the whole waist-to-hem seam is rotated from the waist, keeping its length.
        ' Body side 1 takes the positive angle and any other side the negative one.
        If udtSetting.FlareDepth = 0 Then
            dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)  ' applied to side seam line
            LegLength = LINELENGTH(FSideWaist, FSideHem)
            ' FSideHem serves as both the direction point and the output of LinePt.
            Call LinePt(FSideWaist, FSideHem, LegLength, If(giFBodySide = 1, dAngle, -dAngle), FSideHem)
            Call AddLineBP(FSideWaist, FSideHem)
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 'Draw flare above hipline
            ' Flare above the hipline: LocatePtArc is given the waist-to-hip arc (control point
            ' 0.25 above the hip) and FlareDepth to find FMidHip, and only the arc up to FMidHip
            ' is drawn.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FMidHip)
            dpP1.X = FMidHip.X
            dpP1.Y = FMidHip.Y + 0.25
            Call AddArcBP(FSideWaist, dpP1, FMidHip)
            ' dpP1 drops straight down from FMidHip to hem level; that vertical leg is what gets
            ' rotated. Example: FMidHip at (-9.8, -5) and hem Y -24 give a leg of length 19.
            dpP1.X = FMidHip.X
            dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)  ' applied to side seam line 
            ' Body sides other than 0 and 1 leave FSideHem unrotated, but the line is still drawn
            ' to it.
            Select Case giFBodySide
                Case 0
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    Call LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
                Case 1
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    Call LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            Call AddLineBP(FMidHip, FSideHem)
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            ' Flare exactly at the hipline: the full waist-to-hip arc is drawn, and the leg starts
            ' at FSideHip.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call AddArcBP(FSideWaist, dpP1, FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(FSideHip, dpP1, udtSetting.HemFlare)  ' applied to side seam line
            Select Case giFBodySide
                Case 0
                    LegLength = LINELENGTH(FSideHip, dpP1)
                    Call LinePt(FSideHip, dpP1, LegLength, -dAngle, FSideHem)
                Case 1
                    LegLength = LINELENGTH(FSideHip, dpP1)
                    Call LinePt(FSideHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            Call AddLineBP(FSideHip, FSideHem)
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            ' Flare below the hip: a full arc to the hip, then a straight run of FlareDepth -
            ' HipDepth toward the unflared hem to find FMidHip. Example: FlareDepth 11 and
            ' HipDepth 8 put FMidHip 3 along that line.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call AddArcBP(FSideWaist, dpP1, FSideHip)
            Call Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FMidHip)
            Call AddLineBP(FSideHip, FMidHip)
            dpP1.X = FMidHip.X
            dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare) ' applied to side seam line
            Select Case giFBodySide
                Case 0
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    Call LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
                Case 1
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    Call LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            Call AddLineBP(FMidHip, FSideHem)
        End If

        'Draw FCenter hemline
        gActiveCAD.SetLayer(-1, 129)
        ' The centre-front hem runs from CfHem to the facing's bottom point on the front facing
        ' layer.
        gActiveCAD.SetColor(-1, colFacingFront)
        Call DrawHemline(CfHem, FacingBotPt)
        ' Front neckline style 29 adds a line from (Start, 0) down to the centre-front hem.
        If udtStyle.FNeckline = 29 Then
            dpP0.X = Start
            dpP0.Y = 0
            Call AddLineBP(dpP0, CfHem)
        End If

        'Draw SideFront hemline
        gActiveCAD.SetLayer(-1, 177)
        gActiveCAD.SetColor(-1, colFacingSideFront)
        ' The side-front hem is a curve from the facing bottom, through a control point 0.25 left
        ' of it, to the flared side hem.
        dpP1.X = FacingBotPt.X - 0.25
        dpP1.Y = FacingBotPt.Y
        Call DrawHemlineCurve(FacingBotPt, dpP1, FSideHem)

        'Draw Seam at hemline
        If (udtSetting.SeamAll > 0) Then
            ' HemAllowance is passed by reference and set to SeamAll inside the callee. The callee
            ' also replaces FSideWaist and FSideHem, so these points are offset after this call.
            Call DrawLiningFlaredFrontHemline(FacingBotPt, FSideWaist, FSideHem, CfHem.Y, HemAllowance)
        End If

    End Sub

    ''' <summary>
    ''' Back version of the flared side seam; the angle signs are the opposite of the front's (body
    ''' side 0 positive). It also records the back hemline length and adds a kick pleat at the
    ''' centre-back hem depth.
    ''' </summary>
    Friend Sub LiningFlaredSkirtBack(ByRef CbHem As Point2d, ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        If udtSetting.FlareDepth = 0 Then
            dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare) ' applied to side seam line
            Select Case giBBodySide
                Case 0
                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    ' BSideHem is both direction point and output, as at the front.
                    Call LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                Case 1
                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    Call LinePt(BSideWaist, BSideHem, LegLength, -dAngle, BSideHem)
            End Select
            Call AddLineBP(BSideWaist, BSideHem)
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BMidHip)
            dpP1.X = BMidHip.X
            dpP1.Y = BMidHip.Y + 0.25
            Call AddArcBP(BSideWaist, dpP1, BMidHip)
            dpP1.X = BMidHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare) ' applied to side seam line
            Select Case giBBodySide
                Case 0
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    Call LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
                Case 1
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    Call LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            Call AddLineBP(BMidHip, BSideHem)
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then ' flare starts at hip
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Call AddArcBP(BSideWaist, dpP1, BSideHip)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare) ' applied to side seam line
            Select Case giBBodySide
                Case 0
                    LegLength = LINELENGTH(BSideHip, dpP1)
                    Call LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
                Case 1
                    LegLength = LINELENGTH(BSideHip, dpP1)
                    Call LinePt(BSideHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            Call AddLineBP(BSideHip, BSideHem)
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Call AddArcBP(BSideWaist, dpP1, BSideHip)
            Call Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BMidHip)
            Call AddLineBP(BSideHip, BMidHip)
            dpP1.X = BMidHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare) 'applied to side seam line
            LegLength = LINELENGTH(BMidHip, dpP1)
            ' Same sign rule as the other branches, written inline.
            Call LinePt(BMidHip, dpP1, LegLength, If(giBBodySide = 1, -dAngle, dAngle), BSideHem)
            Call AddLineBP(BMidHip, BSideHem)
        End If
        'Draw CB hemline and side seam hemline
        dpP1.X = CbHem.X + 3
        dpP1.Y = CbHem.Y
        Call DrawHemlineCurve(CbHem, dpP1, BSideHem)
        ' gdBHemline stores the curve's length plus the separate extension gdBHemlineExt, computed
        ' from the final rotated BSideHem.
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        'Draw Seam at hemline
        If (udtSetting.SeamAll > 0) Then
            ' The back hem seam is delegated to the sheath routine, with the centre-back hem Y as
            ' the finished length.
            Call DrawSheathFlaredBackHemline(BSideWaist, BSideHem, CbHem.Y)
        End If
        If udtStyle.BKickPleat Then
            Call DrawBackKickPleat(CbHem.Y)
        End If

    End Sub
    ''' <summary>
    ''' Straight princess front lining. It computes the side hip and hem points, the centre-panel
    ''' hem FCenterHem and the lower dart end FLDartPoint. It draws the side-front panel's side seam
    ''' by the same four hem-depth cases as the non-princess version, then passes all points to
    ''' SkirtFrontPrincessHemShapes. There is no body-side switch, so the comparisons match body
    ''' side 0.
    ''' </summary>
    Friend Sub LiningPrincessStraightSkirtFront(ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef DartPoint As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
        ' WaistFit 3 presets both side points to the waist X, with the hem at Y 0, before the
        ' hemline calculation runs.
        If udtStyle.WaistFit = 3 Then
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = FSideWaist.X
            FSideHem.Y = 0.0
        Else
            FSideHip.X = -FHip 'Point on hip line
            FSideHip.Y = -udtSetting.HipDepth
        End If
        Dim CfLiningHem As Point2d
        Call CalcFrontSkirtHemline(CfLiningHem, FSideHip, FSideHem)
        ' The centre panel hem sits directly below the dart point at lining hem depth. Example:
        ' dart X -4 and lining hem Y -24 give FCenterHem (-4, -24).
        FCenterHem.X = DartPoint.X
        FCenterHem.Y = CfLiningHem.Y
        FLDartPoint.X = DartPoint.X
        FLDartPoint.Y = -udtSetting.LFDartLength

        gActiveCAD.SetLayer(-1, 177) 'ssFacingSide
        gActiveCAD.SetColor(-1, colFacingSideFront)
        If FSideHem.Y >= -udtSetting.LFDartLength Then
            ' Here CalcFrontSideHemInt runs for every WaistFit, not only 1 and 2.
            Call CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If FSideWaist.X < FSideHem.X Then
                    Call AddLineBP(FSideWaist, FSideHem)
                Else
                    If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        Call AddLineBP(FSideWaist, FSideHem)
                    Else
                        dpP1.X = FSideHem.X
                        dpP1.Y = FSideHem.Y + 0.25
                        Call AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                End If
            Else
                Call AddLineBP(FSideWaist, FSideHem)
            End If
        ElseIf FSideHem.Y = -udtSetting.HipDepth Then
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If FSideWaist.X < FSideHem.X Then
                    Call AddLineBP(FSideWaist, FSideHem)
                Else
                    If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        Call AddLineBP(FSideWaist, FSideHem)
                    Else
                        dpP1.X = FSideHem.X
                        dpP1.Y = FSideHem.Y + 0.25
                        Call AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                End If
            Else
                Call AddLineBP(FSideWaist, FSideHem)
            End If
        ElseIf FSideHem.Y > -udtSetting.HipDepth Then
            Call CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If FSideWaist.X < FSideHem.X Then
                    Call AddLineBP(FSideWaist, FSideHem)
                Else
                    If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        Call AddLineBP(FSideWaist, FSideHem)
                    Else
                        dpP1.X = FSideHem.X
                        dpP1.Y = FSideHem.Y + 0.25
                        Call AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                End If
            Else
                Call AddLineBP(FSideWaist, FSideHem)
            End If
        Else
            ' Hem below the hip: a two-part seam through FSideHip, continued by a box pleat or a
            ' straight line.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If FSideWaist.X < FSideHem.X Then
                    Call AddLineBP(FSideWaist, FSideHip)
                Else
                    If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        Call AddLineBP(FSideWaist, FSideHip)
                    Else
                        Call AddArcBP(FSideWaist, dpP1, FSideHip)
                    End If
                End If
            Else
                Call AddLineBP(FSideWaist, FSideHip)
            End If
            If udtStyle.SsBoxPleat Then
                Call DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                Call AddLineBP(FSideHip, FSideHem)
            End If
        End If
        ' The local CfLiningHem, not the CfHem field, supplies the centre-front hem.
        Call SkirtFrontPrincessHemShapes(CfLiningHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)

    End Sub

    ''' <summary>
    ''' Straight princess back lining. It mirrors the front princess routine on the side-back layer,
    ''' with the back comparisons reversed (straight when the waist lies right of the hem). It draws
    ''' the kick pleat first on the back layer, then switches to layer 178 for the side seam.
    ''' BLDartPoint is ByRef and its Y is overwritten with -LBDartLength, so the caller sees the
    ''' dart end moved.
    ''' </summary>
    Friend Sub LiningPrincessStraightSkirtBack(ByRef BLDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)

        If udtStyle.WaistFit = 3 Then
            BSideHip.X = BSideWaist.X
            BSideHip.Y = -udtSetting.HipDepth
            BSideHem.X = BSideWaist.X
            BSideHem.Y = 0.0
        Else
            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = -udtSetting.HipDepth
        End If

        Dim CbLiningHem As Point2d
        Call CalcBackSkirtHemline(CbLiningHem, BSideHip, BSideHem)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        If udtStyle.BKickPleat Then
            Call DrawBackKickPleat(BSideHem.Y)
        End If
        ' BCenterHem takes the dart X here; only the Y of BLDartPoint changes below.
        BCenterHem.X = BLDartPoint.X
        BCenterHem.Y = CbLiningHem.Y
        BLDartPoint.X = BLDartPoint.X
        BLDartPoint.Y = -udtSetting.LBDartLength
        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)
        If BSideHem.Y >= -udtSetting.LBDartLength Then
            Call CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If BSideWaist.X > BSideHem.X Then
                Call AddLineBP(BSideWaist, BSideHip)
            Else
                If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                    Call AddLineBP(BSideWaist, BSideHip)
                Else
                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 0.25
                    Call AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            End If
        ElseIf BSideHem.Y = -udtSetting.HipDepth Then
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If BSideWaist.X > BSideHem.X Then
                    Call AddLineBP(BSideWaist, BSideHip)
                Else
                    If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                        Call AddLineBP(BSideWaist, BSideHip)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        Call AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                End If
            Else
                Call AddLineBP(BSideWaist, BSideHem)
            End If
        ElseIf BSideHem.Y > -udtSetting.HipDepth Then
            Call CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If BSideWaist.X > BSideHem.X Then
                    Call AddLineBP(BSideWaist, BSideHip)
                Else
                    If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                        Call AddLineBP(BSideWaist, BSideHip)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        Call AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                End If
            Else
                Call AddLineBP(BSideWaist, BSideHem)
            End If
        Else
            ' Below the hipline, waist to hip is straight when the waist lies right of the hip or
            ' the fit is WaistFit 3; otherwise it is an arc through a point 0.25 above the hip.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            If (BSideWaist.X) > dpP1.X Then
                Call AddLineBP(BSideWaist, BSideHip)
            Else
                If udtStyle.WaistFit = 3 Then
                    Call AddLineBP(BSideWaist, BSideHip)
                Else
                    Call AddArcBP(BSideWaist, dpP1, BSideHip)
                End If
            End If
            ' A notch is placed at the side hip, aimed 0.25 to its left, before the straight
            ' hip-to-hem seam.
            dpP1.X = BSideHip.X - 0.25
            dpP1.Y = BSideHip.Y
            Call DrawNotch(BSideHip, dpP1)
            Call AddLineBP(BSideHip, BSideHem)
        End If

        ' The waist darts are passed left then right to the back hem routine.
        Call SkirtBackPrincessHemShapes(CbLiningHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)

    End Sub
    ''' <summary>
    ''' Draws the front lining hemline from the centre or facing bottom to the side hem and stores
    ''' its length in gdFHemline. It adds the straight hem seam allowance when every condition at
    ''' the end holds. CfHem is ByRef and is moved for UClosure 11, so the caller's point changes.
    ''' </summary>
    Friend Sub LiningSkirtFrontHemShapes(ByRef FacingBotPt As Point2d, ByRef CfHem As Point2d, ByRef FSideHem As Point2d)
        Dim FNeckX, Temp As Double

        ' FNeckX is the first value from GetExtensions for closure 11, and the negative bust-point
        ' measurement otherwise.
        Select Case udtStyle.UClosure
            Case 11
                Call GetExtensions(FNeckX, Temp)
            Case Else
                FNeckX = -udtMeas.BustPoint
        End Select

        'Draw Facing Hemline
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' HemShape 6 starts the hemline at the facing bottom; other shapes start at X 0 on the
        ' centre-front hem level.
        If udtStyle.HemShape = 6 Then
            dpP0.X = FacingBotPt.X
            dpP0.Y = FacingBotPt.Y
        Else
            dpP0.X = 0
            dpP0.Y = CfHem.Y
        End If

        ' A centre-front extension gives an arc from the start point, through (-0.25, hem Y), to
        ' the side hem; its length plus gdFHemlineExt becomes gdFHemline.
        If udtSetting.CfExtension <> 0 Then
            dpP1.X = -0.25
            dpP1.Y = CfHem.Y
            Call AddArcBP(dpP0, dpP1, FSideHem)
            gdFHemline = LENGTHOFARC(FSideHem, dpP1, CfHem) + gdFHemlineExt
        Else
            ' The hem treatment is matched by its text, so only the exact string None selects this
            ' path.
            If udtStyleText.HemlineTreatment = "None" Then
                If udtStyle.HemShape = 6 Then
                    gActiveCAD.SetLayer(-1, 177)
                    gActiveCAD.SetColor(-1, colFacingSideFront)
                    Call AddLineBP(FacingBotPt, FSideHem)
                Else
                    Select Case udtStyle.UClosure
                        ' Closure 11 draws a line from (FNeckX, 0) down to a hem point mirrored to
                        ' X -FNeckX and lowered by FrontHemDepth, then on to the side hem.
                        ' Example: FNeckX 3, hem Y -24 and FrontHemDepth 1 move CfHem to (-3,
                        ' -25).
                        Case 11
                            dpP0.X = FNeckX
                            dpP0.Y = 0
                            CfHem.X = -FNeckX
                            CfHem.Y = CfHem.Y - udtSetting.FrontHemDepth
                            Call AddLineBP(dpP0, CfHem)
                            dpP0.X = -FNeckX
                            dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                            Call AddLineBP(CfHem, FSideHem)
                        Case Else
                            ' Other closures draw two hemline pieces meeting at the facing bottom,
                            ' each on its own layer.
                            gActiveCAD.SetLayer(-1, 129)
                            gActiveCAD.SetColor(-1, colFacingFront)
                            Call DrawHemline(dpP0, FacingBotPt)
                            gActiveCAD.SetLayer(-1, 177)
                            gActiveCAD.SetColor(-1, colFacingSideFront)
                            Call DrawHemline(FacingBotPt, FSideHem)
                    End Select
                End If
            Else
                Call AddLineBP(dpP0, FSideHem)
            End If
            ' The stored length is the straight distance from the side hem to CfHem, taken after
            ' any closure-11 move.
            gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
        End If

        'Draw Seam at hemline
        If udtStyle.UClosure <> 11 Then
            If (udtSetting.SeamAll > 0) Then
                If udtStyleText.HemlineTreatment = "None" Then
                    If udtSetting.CfExtension = 0 Then
                        If Not udtStyleText.HemShape = "Rounded" Then
                            Call DrawLiningStraightFrontHemline(FacingBotPt, FSideHem)
                        End If
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Draws the straight hem allowance for the front facing and side-front pieces as offset lines.
    ''' Each piece's hem is copied HemAllowance lower, and its edges at the facing bottom are
    ''' extended down on either side, SeamAll away from it. It also sets the module HemAllowance to
    ''' SeamAll. Example: SeamAll 0.625 and FacingBotPt (-4, -24) give a front line from (-4.625,
    ''' -24.625) to (0, FSideHem.Y - 0.625).
    ''' </summary>
    Friend Sub DrawLiningStraightFrontHemline(ByRef FacingBotPt As Point2d, ByRef FSideHem As Point2d)

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        HemAllowance = udtSetting.SeamAll

        dpP0.X = FacingBotPt.X - udtSetting.SeamAll
        dpP0.Y = FacingBotPt.Y - HemAllowance
        dpP1.X = 0
        dpP1.Y = FSideHem.Y - HemAllowance
        Call DrawHemlineSeam(dpP0, dpP1)

        ' Vertical edge of the front piece, SeamAll left of the facing bottom.
        dpP0.X = FacingBotPt.X - udtSetting.SeamAll
        dpP0.Y = FacingBotPt.Y
        dpP1.X = FacingBotPt.X - udtSetting.SeamAll
        dpP1.Y = FacingBotPt.Y - HemAllowance
        Call DrawHemlineSeam(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 177)
        gActiveCAD.SetColor(-1, colFacingSideFront)
        ' The side-front allowance starts SeamAll inside the side hem and ends SeamAll right of
        ' the facing bottom.
        dpP0.X = FSideHem.X - udtSetting.SeamAll
        dpP0.Y = FSideHem.Y - HemAllowance
        dpP1.X = FacingBotPt.X + udtSetting.SeamAll
        dpP1.Y = FacingBotPt.Y - HemAllowance
        Call DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = FacingBotPt.X + udtSetting.SeamAll
        dpP0.Y = FacingBotPt.Y
        dpP1.X = FacingBotPt.X + udtSetting.SeamAll
        dpP1.Y = FacingBotPt.Y - HemAllowance
        Call DrawHemlineSeam(dpP0, dpP1)

        ' With a box pleat the side edge is not extended.
        If Not udtStyle.SsBoxPleat Then
            dpP0.X = FSideHem.X - udtSetting.SeamAll
            dpP0.Y = FSideHem.Y
            dpP1.X = FSideHem.X - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
        End If

    End Sub
    ''' <summary>
    ''' Straight hem allowance for the princess front: the centre panel runs from CfHem to SeamAll
    ''' short of FCenterHem, and the side-front panel from SeamAll past FCenterHem to the side hem.
    ''' A local HemAllowance hides the module field, so the field is not changed.
    ''' </summary>
    Friend Sub DrawLiningStraightPrincessFrontHemline(ByRef CfHem As Point2d, ByRef FSideHem As Point2d, ByRef FCenterHem As Point2d)
        Dim HemAllowance As Double

        HemAllowance = udtSetting.SeamAll
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' Centre panel lines are drawn only when HemShape is not 6 and the wrap shape text is
        ' Straight; they use DrawHemline, while the side panel uses DrawHemlineSeam.
        If Not udtStyle.HemShape = 6 Then
            Select Case udtStyleText.SkirtWrapShape
                Case "Straight"
                    If Not udtStyle.SsBoxPleat Then
                        dpP0.X = FCenterHem.X - udtSetting.SeamAll
                        dpP0.Y = FCenterHem.Y
                        dpP1.X = FCenterHem.X - udtSetting.SeamAll
                        dpP1.Y = FCenterHem.Y - HemAllowance
                        Call DrawHemline(dpP0, dpP1)
                    End If
                    dpP0.X = CfHem.X
                    dpP0.Y = CfHem.Y - HemAllowance
                    dpP1.X = FCenterHem.X - udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    Call DrawHemline(dpP0, dpP1)
            End Select
        End If
        gActiveCAD.SetLayer(-1, 177)
        gActiveCAD.SetColor(-1, colFacingSideFront)
        ' The side panel allowance is drawn only when there is no centre-front extension.
        If udtSetting.CfExtension = 0 Then
            If Not udtStyle.SsBoxPleat Then
                dpP0.X = FCenterHem.X + udtSetting.SeamAll
                dpP0.Y = FCenterHem.Y
                dpP1.X = FCenterHem.X + udtSetting.SeamAll
                dpP1.Y = FCenterHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
            End If

            dpP0.X = FCenterHem.X + udtSetting.SeamAll
            dpP0.Y = FSideHem.Y - HemAllowance
            dpP1.X = FSideHem.X - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)

            If Not udtStyle.SsBoxPleat Then
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHem.X - udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
            End If
            ' The last segment closes the allowance from SeamAll inside the side hem out to the
            ' side hem X.
            dpP0.X = FSideHem.X - udtSetting.SeamAll
            dpP0.Y = FSideHem.Y - HemAllowance
            dpP1.X = FSideHem.X
            dpP1.Y = FSideHem.Y - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
        End If

    End Sub

    ''' <summary>
    ''' Draws the flared front hem allowance. The front facing part is a straight offset by SeamAll.
    ''' For the side-front piece, each side seam end is moved SeamAll sideways by turning a
    ''' SeamAll-long step through gdRAngle, and FArmDepth and SideHem are replaced with the moved
    ''' points. Because they are ByRef, the caller's side waist and side hem move too. HemAllowance
    ''' is also ByRef and is set to SeamAll for the caller.
    ''' </summary>
    Friend Sub DrawLiningFlaredFrontHemline(ByRef FacingBotPt As Point2d, ByRef FArmDepth As Point2d, ByRef SideHem As Point2d, ByRef FinLength As Double, ByRef HemAllowance As Double)

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        HemAllowance = udtSetting.SeamAll
        dpP0.X = 0
        ' FinLength is the finished hem Y, so the centre line sits HemAllowance below it.
        dpP0.Y = FinLength - HemAllowance
        dpP1.X = FacingBotPt.X - udtSetting.SeamAll
        dpP1.Y = FacingBotPt.Y - HemAllowance
        Call DrawHemlineSeam(dpP0, dpP1)
        dpP0.X = FacingBotPt.X - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = FacingBotPt.X - udtSetting.SeamAll
        dpP1.Y = FacingBotPt.Y - HemAllowance
        Call DrawHemlineSeam(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 177)
        gActiveCAD.SetColor(-1, colFacingSideFront)
        ' P0 lies SeamAll from FArmDepth toward SideHem, and P1 lies SeamAll from SideHem toward
        ' FArmDepth; they give the directions for the next two steps.
        Call Locate(FArmDepth, SideHem, udtSetting.SeamAll, P0) 'd
        Call Locate(SideHem, FArmDepth, udtSetting.SeamAll, P1) 'e

        ' Each step starts along the opposite direction of the seam and uses the opposite sign, so
        ' both ends turn to the same side of the seam line.
        Call LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, FArmDepth)
        Call LinePt(SideHem, P1, udtSetting.SeamAll, gdRAngle, SideHem)

        ' The negative distance puts P0 on the far side of the shifted side hem from FArmDepth;
        ' the side allowance runs from SideHem to it.
        Call Locate(SideHem, FArmDepth, -HemAllowance, P0)
        Call DrawHemlineSeam(SideHem, P0)

        dpP0.X = FacingBotPt.X + udtSetting.SeamAll
        dpP0.Y = FinLength - HemAllowance
        dpP1.X = FacingBotPt.X
        dpP1.Y = FinLength - HemAllowance
        ' A curve joins the offset facing edge at allowance level to P0, through a control point
        ' at the facing bottom's X.
        Call DrawHemlineSeamCurve(dpP0, dpP1, P0)


        ' Vertical edge of the side-front piece, SeamAll right of the facing bottom, from
        ' FinLength down to HemAllowance below the facing bottom.
        dpP0.X = FacingBotPt.X + udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = FacingBotPt.X + udtSetting.SeamAll
        dpP1.Y = FacingBotPt.Y - HemAllowance
        Call DrawHemlineSeam(dpP0, dpP1)

    End Sub
End Module
