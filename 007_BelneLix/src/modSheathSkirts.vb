''' <summary>
''' Draws the skirt part of sheath patterns on the active CAD drawing: plain, princess and
''' princess-panel skirts, each in a front and a back version, either straight or flared. Six Draw…
''' routines choose a drawing routine from HemShape, giGarmentType, ULength and HemlineSweep. Each
''' drawing routine sets a layer and colour, works out hem points through CalcFrontSkirtHemline or
''' CalcBackSkirtHemline, then adds side seams, dart legs and hemlines with AddLineBP, AddArcBP and
''' DrawHemline. Points and lengths pass between routines through the module's private fields.
''' Several of those fields are also bound to ByRef parameters of the same name, so a callee that
''' writes its parameter updates the shared field. Y values are negative below the waist; front
''' pieces are measured from X = 0 and back pieces from X = -gdBodyWidth, and hem lengths go into
''' gdFHemline and gdBHemline.
''' </summary>
Module modSheathSkirts
    ''' <summary>
    ''' These are working points shared by all routines in the module. Most routines set the ones
    ''' they use before reading them. Some set only the X of a point, or read a field that an
    ''' earlier routine filled. So when any of these is read, whatever was last stored in it counts,
    ''' and the order in which routines run matters.
    ''' </summary>
    Private FDartPt, BDartPt, FCenterHem, BCenterHem As Point2d
    Private SideFrontHem, SideBackHem As Point2d
    Private SideFLDartPoint, SideBLDartPoint As Point2d
    ''' <summary>
    ''' dpP0 and dpP1 are scratch points used throughout as arc guide points, line ends and rotation
    ''' targets. A value carries over from one step to the next only where a step deliberately reads
    ''' what the step before it stored.
    ''' </summary>
    Private FSideWaist, dpP0, dpP1 As Point2d
    Private FLDartPoint As Point2d
    Private BLDartPoint As Point2d
    Private FMidHip, BMidHip As Point2d
    Private FSideHip As Point2d
    ''' <summary>
    ''' BackFinLength and FrontFinLength hold the hem level as a negative Y; for example, FinLength
    ''' 22 gives -22. The flared princess routines move them further down by CbExtension or
    ''' CfExtension, and the hem ends of the centre pieces are placed at that level.
    ''' </summary>
    Private BackFinLength As Double
    Private HemAllowance As Double
    Private LegLength As Double
    Private FWaist As Double
    Private CfHem, CbHem As Point2d
    ''' <summary>
    ''' dAngle is the flare tilt returned by INCHtoRAD. The flared princess routines set it while
    ''' drawing the outer piece and then reuse it for the centre piece, so it must be computed
    ''' before the centre-piece block runs.
    ''' </summary>
    Private dAngle As Double
    Private SideHem, FSideHem As Point2d
    Private SideHip As Point2d
    Private BSideHem As Point2d
    Private BSideHip As Point2d
    ''' <summary>
    ''' P0 and P1 are the inner corners of the hem-allowance outline built by the two waist-level
    ''' straight skirt routines.
    ''' </summary>
    Private P0, P1 As Point2d
    Private FrontFinLength As Double
    Private FHip As Double
    Private BHip As Double
    Private BWaist As Double

''' <summary>
''' Entry point for a plain sheath front skirt. It first puts the hip corner FSideHip at hip depth,
''' mirrored by giFBodySide: side 0 gets X = -FHip and side 1 gets X = +FHip. With FHip 9.5 and
''' HipDepth 8 this gives (-9.5, -8) or (9.5, -8). FSideWaist is ByRef, so the Math.Abs on side 1
''' also changes the caller's point. A giFBodySide value other than 0 or 1 leaves FSideHip as an
''' earlier routine left it.
''' </summary>
Friend Sub DrawSheathFrontSkirt(ByRef FSideWaist As Point2d, FHip As Double)

    Select Case giFBodySide
        Case 0
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
        Case 1
            FSideWaist.X = Math.Abs(FSideWaist.X)
            FSideHip.X = FHip
            FSideHip.Y = -udtSetting.HipDepth
    End Select

    ' HemShape 2 hands the whole piece to the shirt-tail routines and returns at once, so none of
    ' the straight or flared logic below runs for that hem shape.
    Select Case udtStyle.HemShape
        Case 2
            Select Case giFBodySide
                Case 0
                    SheathShirtTailHemShapeFront(FSideWaist, FHip)
                Case 1
                    SheathShirtTailRightHemShapeFront(FSideWaist, FHip)
            End Select
            Exit Sub
    End Select

    ' Garment type 3 with ULength 4 always gets the straight skirt, whatever the sweep. Every
    ' other combination follows HemlineSweep: 1 and 3 draw straight, 2 draws flared, and any other
    ' value draws nothing for this piece.
    Select Case giGarmentType
        Case 3
            Select Case udtStyle.ULength
                Case 4
                    SheathStraightSkirtFront(FSideWaist)
                Case Else
                    With udtStyle
                        Select Case .HemlineSweep
                            Case 1, 3
                                SheathStraightSkirtFront(FSideWaist)
                            Case 2
                                ' The flared routine expects CfHem and FSideHem to be placed
                                ' already, so the hemline calculation has to come first. That
                                ' calculation reads FSideHip, which the Select at the top of this
                                ' method must have set.
                                CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                                SheathFlaredSkirtFront(CfHem, FSideWaist, FSideHip, FSideHem)
                        End Select
                    End With
            End Select
        Case Else
            With udtStyle
                Select Case .HemlineSweep
                    Case 1, 3
                        SheathStraightSkirtFront(FSideWaist)
                    Case 2
                        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                        SheathFlaredSkirtFront(CfHem, FSideWaist, FSideHip, FSideHem)
                End Select
            End With
    End Select

End Sub

''' <summary>
''' Back counterpart of DrawSheathFrontSkirt. The hip corner is measured from X = -gdBodyWidth: side
''' 0 moves BHip toward X = 0 and side 1 moves BHip away from it. With gdBodyWidth 20 and BHip 10
''' the hip X is -10 on side 0 and -30 on side 1. Unlike the front version, BSideWaist is not
''' changed here.
''' </summary>
Friend Sub DrawSheathBackSkirt(ByRef BSideWaist As Point2d, ByVal BHip As Double)

    Select Case giBBodySide
        Case 0
            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = -udtSetting.HipDepth
        Case 1
            BSideHip.X = -(gdBodyWidth + BHip)
            BSideHip.Y = -udtSetting.HipDepth
    End Select

    ' Shirt-tail hems are drawn by their own side-specific routines, and the method returns before
    ' any sweep logic runs.
    Select Case udtStyle.HemShape
        Case 2
            Select Case giBBodySide
                Case 0
                    SheathShirtTailHemShapeBack(BSideWaist, BHip)
                Case 1
                    SheathShirtTailRightHemShapeBack(BSideWaist, BHip)
            End Select
            Exit Sub
    End Select

    ' The routing matches the front. Garment type 3 with ULength 4 is always straight. Otherwise
    ' HemlineSweep 1 or 3 is straight, and 2 is flared after CbHem and BSideHem have been worked
    ' out from BSideHip.
    Select Case giGarmentType
        Case 3
            Select Case udtStyle.ULength
                Case 4
                    SheathStraightSkirtBack(BSideWaist)
                Case Else
                    With udtStyle
                        Select Case .HemlineSweep
                            Case 1, 3
                                SheathStraightSkirtBack(BSideWaist)
                            Case 2
                                CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                                SheathFlaredSkirtBack(CbHem, BSideWaist, BSideHip, BSideHem)
                        End Select
                    End With
            End Select
        Case Else
            With udtStyle
                Select Case .HemlineSweep
                    Case 1, 3
                        SheathStraightSkirtBack(BSideWaist)
                    Case 2
                        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                        SheathFlaredSkirtBack(CbHem, BSideWaist, BSideHip, BSideHem)
                End Select
            End With
    End Select

End Sub

''' <summary>
''' Routes a princess-seamed front skirt. The dart point and both waist dart ends are passed on, so
''' the chosen routine can draw the pieces on either side of the dart. Unlike the plain dispatcher,
''' any HemlineSweep other than 1 or 3 goes to the flared routine. FSideHip is not set here, because
''' the straight and flared princess routines place it themselves.
''' </summary>
Friend Sub DrawSheathPrincessFrontSkirt(ByRef FUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef FSideWaist As Point2d, FHip As Double)

    Select Case udtStyle.HemShape
        Case 2
            SheathPrincessShirtTailHemShapeFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            Exit Sub
    End Select

    Select Case giGarmentType
        Case 3
            Select Case udtStyle.ULength
                Case 4
                    SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
                Case Else
                    With udtStyle
                        Select Case .HemlineSweep
                            Case 1, 3
                                SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
                            Case Else
                                SheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                        End Select
                    End With
            End Select
        Case Else
            With udtStyle
                Select Case .HemlineSweep
                    Case 1, 3
                        SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
                    Case Else
                        SheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                End Select
            End With
    End Select

End Sub

''' <summary>
''' Back version of the princess routing. The flared routine declares its parameters as (dart point,
''' WaistLeftDart, WaistRightDart, …), so the left dart end is passed before the right one to match
''' those names. The straight routine takes the right end before the left.
''' </summary>
Friend Sub DrawSheathPrincessBackSkirt(ByRef BUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)

    Select Case udtStyle.HemShape
        Case 2
            SheathPrincessShirtTailHemShapeBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
            Exit Sub
    End Select

    Select Case giGarmentType
        Case 3
            Select Case udtStyle.ULength
                Case 4
                    SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                Case Else
                    With udtStyle
                        Select Case .HemlineSweep
                            Case 1, 3
                                SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                            Case Else
                                SheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart, BSideWaist, BHip)
                        End Select
                    End With
            End Select
        Case Else
            With udtStyle
                Select Case .HemlineSweep
                    Case 1, 3
                        SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                    Case Else
                        SheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart, BSideWaist, BHip)
                End Select
            End With
    End Select

End Sub

''' <summary>
''' Routes the princess-panel front skirt. This skirt carries a second dart, SideFUDartPoint with
''' its own waist ends, for the extra panel. Garment type 3 always draws straight here, with no
''' HemShape or ULength check. Other garment types follow HemlineSweep: 1 or 3 draws straight and
''' anything else draws flared.
''' </summary>
Friend Sub DrawSheathPrincessPanelFrontSkirt(ByRef FUDartPoint As Point2d, ByRef SideFUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef SideWaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef SideWaistLeftDart As Point2d, ByRef FSideWaist As Point2d, FHip As Double)

    Select Case giGarmentType
        Case 3
            SheathPrincessPanelStraightSkirtFront(WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, FUDartPoint, SideFUDartPoint, FSideWaist, FHip)
        Case Else
            With udtStyle
                Select Case .HemlineSweep
                    Case 1, 3
                        SheathPrincessPanelStraightSkirtFront(WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, FUDartPoint, SideFUDartPoint, FSideWaist, FHip)
                    Case Else
                        SheathPrincessPanelFlaredSkirtFront(FUDartPoint, SideFUDartPoint, WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, FSideWaist, FHip)
                End Select
            End With
    End Select

End Sub

''' <summary>
''' Back version of the panel routing. As with the princess back, the flared call lists
''' WaistLeftDart before WaistRightDart to match the parameter order of the routine it calls.
''' </summary>
Friend Sub DrawSheathPrincessPanelBackSkirt(ByRef BUDartPoint As Point2d, ByRef SideBUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef SideWaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef SideWaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)

    Select Case giGarmentType
        Case 3
            SheathPrincessPanelStraightSkirtBack(BUDartPoint, SideBUDartPoint, WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, BSideWaist, BHip)
        Case Else
            With udtStyle
                Select Case .HemlineSweep
                    Case 1, 3
                        SheathPrincessPanelStraightSkirtBack(BUDartPoint, SideBUDartPoint, WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, BSideWaist, BHip)
                    Case Else
                        SheathPrincessPanelFlaredSkirtBack(BUDartPoint, SideBUDartPoint, WaistLeftDart, WaistRightDart, SideWaistRightDart, SideWaistLeftDart, BSideWaist, BHip)
                End Select
            End With
    End Select

End Sub

''' <summary>
''' Draws the straight plain front: the side seam from waist to hem, the hem shape, and an optional
''' crotch tuck and kick pleat. It needs FSideHip to hold the hip corner from DrawSheathFrontSkirt.
''' From that it works out CfHem and FSideHem, then picks the shape of the side seam from where the
''' hem falls relative to the dart length and the hip depth. The Side Placket style skips all of
''' this and uses the placket routine instead.
''' </summary>
Friend Sub SheathStraightSkirtFront(ByRef FSideWaist As Point2d)

    If udtStyleText.UStyle = "Side Placket" Then
        SheathStraightSkirtFrontForSidePlacket(FSideWaist, 100, colUFront)
        Exit Sub
    Else
        ' The layer and colour are chosen before anything is drawn. Garment types 3 and 8 use
        ' layer 100 for component flags 1 to 3 and layer 108 for flag 5. Any other flag value
        ' leaves the layer and colour that were already active.
        Select Case giGarmentType
            Case 1, 2, 4, 7
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, 100)
                        gActiveCAD.SetColor(-1, colUFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                End Select
        End Select
        With udtStyle
            ' WaistFit 3 drops the hip curve by putting the hip corner straight below the waist.
            ' For garment type 3 with ULength 3, both the caller's FSideWaist (ByRef) and the hip
            ' X are replaced by gdpFSideWaist.X, so the waist point itself moves as well.
            If .WaistFit = 3 Then
                If giGarmentType = 3 And .ULength = 3 Then
                    FSideWaist.X = gdpFSideWaist.X
                    FSideHip.X = gdpFSideWaist.X
                Else
                    FSideHip.X = FSideWaist.X
                End If
                FSideHip.Y = -udtSetting.HipDepth
            End If
        End With
        ' CfHem and FSideHem are worked out from the hip corner. Every branch below tests
        ' FSideHem.Y, so this call must come after the hip adjustments above.
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
        With udtSetting
            ' Markings along the hip line, from X = 0 to the hip corner, are added only for
            ' garment type 1, and only when the hem falls below hip depth (for example a hem Y of
            ' -20 with HipDepth 8).
            If FSideHem.Y < -.HipDepth Then
                If giGarmentType = 1 Then
                    dpP0.X = 0#
                    dpP0.Y = FSideHip.Y
                    DrawMarkings(dpP0, FSideHip)
                End If
            End If
        End With
        With udtSetting
            ' The four branches sort the hem level. With LFDartLength 4 and HipDepth 8: a hem Y of
            ' -3 is at or above the dart end, -8 is exactly at hip depth, -6 lies between the dart
            ' end and the hip, and -20 is below the hip. In the last case the seam becomes a
            ' waist-to-hip shape followed by a straight line from hip to hem.
            If FSideHem.Y >= -.LFDartLength Then
                With udtStyle
                    If .WaistFit = 1 Or .WaistFit = 2 Then
                        ' CalcFrontSideHemInt receives the waist, hip and hem points and may
                        ' update FSideHem before the seam is drawn. It runs only for WaistFit 1 or
                        ' 2; WaistFit 3 keeps the hem straight below the waist.
                        CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
                    End If
                End With
                ' On side 0 the pattern extends toward negative X. A waist that already lies
                ' further out than the hem (FSideWaist.X smaller), or within 0.1 of it, gets a
                ' straight line. Otherwise an arc is drawn through a guide point 0.25 above the
                ' hem; for example, waist X -7.5 and hem X -9.5 give a guide at (-9.5, hem Y +
                ' 0.25). The Y check skips a line whose two ends share a level.
                Select Case giFBodySide
                    Case 0
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
                                If FSideWaist.X < FSideHem.X Then
                                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                Else
                                    dpP1.X = FSideHem.X
                                    dpP1.Y = FSideHem.Y + 0.25
                                    AddArcBP(FSideWaist, dpP1, FSideHem)
                                End If
                            Else
                                If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                            End If
                        End With
                    ' Side 1 mirrors side 0 across X = 0, so the straight-line test flips to
                    ' FSideWaist.X greater than FSideHem.X. The 0.1 tolerance and the 0.25 guide
                    ' stay the same.
                    Case 1
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
                                If FSideWaist.X > FSideHem.X Then
                                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                Else
                                    dpP1.X = FSideHem.X
                                    dpP1.Y = FSideHem.Y + 0.25
                                    AddArcBP(FSideWaist, dpP1, FSideHem)
                                End If
                            Else
                                If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                            End If
                        End With
                End Select
            ElseIf FSideHem.Y = -.HipDepth Then
                ' Hem exactly at hip depth: FSideHem is used as it is, without a
                ' CalcFrontSideHemInt call. The seam runs straight from waist to hem or curves
                ' through the guide point, using the same per-side test.
                Select Case giFBodySide
                    Case 0
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
                                If FSideWaist.X < FSideHem.X Then
                                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                Else
                                    dpP1.X = FSideHem.X
                                    dpP1.Y = FSideHem.Y + 0.25
                                    AddArcBP(FSideWaist, dpP1, FSideHem)
                                End If
                            Else
                                If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                            End If
                        End With
                    Case 1
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
                                If FSideWaist.X > FSideHem.X Then
                                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                Else
                                    dpP1.X = FSideHem.X
                                    dpP1.Y = FSideHem.Y + 0.25
                                    AddArcBP(FSideWaist, dpP1, FSideHem)
                                End If
                            Else
                                If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                            End If
                        End With
                End Select
            ElseIf FSideHem.Y > -.HipDepth Then
                ' Hem between the dart end and the hip: the steps match the first branch. For
                ' fitted waists FSideHem is updated first, then a line or an arc is chosen.
                With udtStyle
                    If .WaistFit = 1 Or .WaistFit = 2 Then
                        CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
                    End If
                End With
                Select Case giFBodySide
                    Case 0
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
                                If FSideWaist.X < FSideHem.X Then
                                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                Else
                                    dpP1.X = FSideHem.X
                                    dpP1.Y = FSideHem.Y + 0.25
                                    AddArcBP(FSideWaist, dpP1, FSideHem)
                                End If
                            Else
                                If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                            End If
                        End With
                    Case 1
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
                                If FSideWaist.X > FSideHem.X Then
                                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                Else
                                    dpP1.X = FSideHem.X
                                    dpP1.Y = FSideHem.Y + 0.25
                                    AddArcBP(FSideWaist, dpP1, FSideHem)
                                End If
                            Else
                                If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                            End If
                        End With
                End Select
            Else
                ' Hem below the hip: the guide point sits 0.25 above the hip corner. The
                ' waist-to-hip part is drawn first as a line or an arc under the same per-side
                ' rule, and the hip-to-hem part follows.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                Select Case giFBodySide
                    Case 0
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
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
                        End With
                    Case 1
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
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
                        End With
                End Select
                With udtStyle
                    ' With a side box pleat, the straight hip-to-hem segment is replaced by the
                    ' pleat drawing, and side 0 and side 1 each call a different pleat routine.
                    If .SsBoxPleat Then
                        Select Case giFBodySide
                            Case 0
                                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
                            Case 1
                                DrawPrincessSkirtFrontSideBoxPleat(FSideHip, FSideHem)
                        End Select
                    Else
                        AddLineBP(FSideHip, FSideHem)
                    End If
                End With
            End If
        End With
        ' For the hem shape, garment type 3 with ULength 4 always uses SkirtFrontHemShapes.
        ' Otherwise a TrainStyle text of "Cut On" draws a cut-on train between CfHem and FSideHem,
        ' and any other text uses the normal hem shapes.
        Select Case giGarmentType
            Case 3
                With udtStyle
                    If .ULength = 4 Then
                        SkirtFrontHemShapes(CfHem, FSideHem)
                    Else

                        Select Case udtStyleText.TrainStyle
                            Case "Cut On"
                                CutOnTrainStraightFront(CfHem, FSideHem)
                            Case Else
                                SkirtFrontHemShapes(CfHem, FSideHem)
                        End Select
                    End If
                End With
            Case Else
                Select Case udtStyleText.TrainStyle
                    Case "Cut On"
                        CutOnTrainStraightFront(CfHem, FSideHem)
                    Case Else
                        SkirtFrontHemShapes(CfHem, FSideHem)
                End Select
        End Select

        With udtMeas
            ' Seated figures get a crotch tuck across the hip line, from X = 0 to the hip corner,
            ' when the finished length is more than hip depth plus 4. With HipDepth 8, FinLength
            ' must be above 12. Garment type 3 with ULength 4 never gets the tuck.
            If .SeatedFigure = True And Not udtStyle.ULength = 4 Then
                With udtSetting
                    If .FinLength > .HipDepth + 4 Then
                        dpP0.X = 0#
                        dpP0.Y = FSideHip.Y
                        DrawSkirtCrotchTuck(dpP0, FSideHip)
                    End If
                End With
            End If
        End With

        With udtStyle
            ' The front kick pleat is drawn last, after the hem and tuck, with 0 passed in as its
            ' level.
            If .FKickPleat = True Then Call DrawFrontKickPleat(0#)
        End With
    End If

End Sub

''' <summary>
''' Back counterpart of SheathStraightSkirtFront. It writes the centre hem into a local CenterHem
''' rather than into CbHem. The hip Y comes from BSideHip as DrawSheathBackSkirt set it, and for
''' WaistFit 3 only the hip X is set here. The kick pleat uses the final BSideHem.Y, so it has to
''' come after the side seam and hem steps.
''' </summary>
Friend Sub SheathStraightSkirtBack(ByRef BSideWaist As Point2d)

    Dim CenterHem As Point2d

    If udtStyleText.UStyle = "Side Placket" Then
        SheathStraightSkirtBackForSidePlacket(BSideWaist, 104, colUBack)
        Exit Sub
    Else
        ' The layer choice matches the front, with 104/colUBack and 112/colLBack. A component flag
        ' not listed keeps the layer that is already active.
        Select Case giGarmentType
            Case 1, 2, 4, 7
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, 104)
                        gActiveCAD.SetColor(-1, colUBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                End Select
        End Select
        With udtStyle
            If .WaistFit = 3 Then
                If giGarmentType = 3 And .ULength = 3 Then
                    BSideWaist.X = gdpBSideWaist.X
                    BSideHip.X = gdpBSideWaist.X
                Else
                    BSideHip.X = BSideWaist.X
                End If
            End If
        End With

        ' CenterHem is local to this method. CalcBackSkirtHemline fills it along with BSideHem,
        ' and it is then only passed on to the hem-shape routines.
        CalcBackSkirtHemline(CenterHem, BSideHip, BSideHem)
        With udtSetting
            If BSideHem.Y < -.HipDepth Then
                If giGarmentType = 1 Then
                    ' Markings run from X = -gdBodyWidth to the hip corner. As on the front, they
                    ' are added only for garment type 1 when the hem lies below hip depth.
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BSideHip.Y
                    DrawMarkings(dpP0, BSideHip)
                End If
            End If
        End With

        With udtSetting
            If BSideHem.Y >= -.LBDartLength Then
                With udtStyle
                    If .WaistFit = 1 Or .WaistFit = 2 Then
                        CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
                    End If
                End With
                With udtStyle
                    If .WaistFit = 1 Or .WaistFit = 2 Then
                        ' On back side 0 the straight-line case is BSideWaist.X greater than
                        ' BSideHem.X, the reverse of front side 0. This side runs from
                        ' -gdBodyWidth toward X = 0, so "further out" means a larger X.
                        Select Case giBBodySide
                            Case 0
                                If BSideWaist.X > BSideHem.X Then
                                    If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                    If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                Else
                                    dpP1.X = BSideHem.X
                                    dpP1.Y = BSideHem.Y + 0.25
                                    AddArcBP(BSideWaist, dpP1, BSideHem)
                                End If
                            Case 1
                                If BSideWaist.X < BSideHem.X Then
                                    If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                    If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                Else
                                    dpP1.X = BSideHem.X
                                    dpP1.Y = BSideHem.Y + 0.25
                                    AddArcBP(BSideWaist, dpP1, BSideHem)
                                End If
                        End Select
                    Else
                        If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                    End If
                End With
            ElseIf BSideHem.Y = -.HipDepth Then
                ' Before the seam is drawn, the hem Y is set to the hip Y. When BSideHip.Y already
                ' equals -HipDepth, which is what the branch test found for the hem, the value
                ' does not change.
                BSideHem.Y = BSideHip.Y
                Select Case giBBodySide
                    Case 0
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
                                If BSideWaist.X > BSideHem.X Then
                                    If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                    If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                Else
                                    dpP1.X = BSideHem.X
                                    dpP1.Y = BSideHem.Y + 0.25
                                    AddArcBP(BSideWaist, dpP1, BSideHem)
                                End If
                            Else
                                If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                            End If
                        End With
                    Case 1
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
                                If BSideWaist.X < BSideHem.X Then
                                    If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                    If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                Else
                                    dpP1.X = BSideHem.X
                                    dpP1.Y = BSideHem.Y + 0.25
                                    AddArcBP(BSideWaist, dpP1, BSideHem)
                                End If
                            Else
                                If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                            End If
                        End With
                End Select
            ElseIf BSideHem.Y > -.HipDepth Then
                With udtStyle
                    If .WaistFit = 1 Or .WaistFit = 2 Then
                        CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
                    End If
                End With
                Select Case giBBodySide
                    Case 0
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
                                If BSideWaist.X > BSideHem.X Then
                                    If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                    If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                Else
                                    dpP1.X = BSideHem.X
                                    dpP1.Y = BSideHem.Y + 0.25
                                    AddArcBP(BSideWaist, dpP1, BSideHem)
                                End If
                            Else
                                If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                            End If
                        End With
                    Case 1
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
                                If BSideWaist.X < BSideHem.X Then
                                    If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                    If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                Else
                                    dpP1.X = BSideHem.X
                                    dpP1.Y = BSideHem.Y + 0.25
                                    AddArcBP(BSideWaist, dpP1, BSideHem)
                                End If
                            Else
                                If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                            End If
                        End With
                End Select
            Else
                ' Below the hip, the back compares the waist with the guide X, which equals
                ' BSideHip.X, and has no 0.1 tolerance case. A waist exactly at the hip X
                ' therefore gets an arc rather than a line.
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                Select Case giBBodySide
                    Case 0
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
                                If BSideWaist.X > dpP1.X Then
                                    AddLineBP(BSideWaist, BSideHip)
                                Else
                                    AddArcBP(BSideWaist, dpP1, BSideHip)
                                End If
                            Else
                                AddLineBP(BSideWaist, BSideHip)
                            End If
                        End With
                    Case 1
                        With udtStyle
                            If .WaistFit = 1 Or .WaistFit = 2 Then
                                If BSideWaist.X < dpP1.X Then
                                    AddLineBP(BSideWaist, BSideHip)
                                Else
                                    AddArcBP(BSideWaist, dpP1, BSideHip)
                                End If
                            Else
                                AddLineBP(BSideWaist, BSideHip)
                            End If
                        End With
                End Select
                With udtStyle
                    If .SsBoxPleat Then
                        ' The back uses one box-pleat routine for both body sides.
                        DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
                    Else
                        AddLineBP(BSideHip, BSideHem)
                    End If
                End With
            End If
        End With

        Select Case giGarmentType
            Case 3
                With udtStyle
                    If .ULength = 4 Then
                        SkirtBackHemShapes(CenterHem, BSideHem)
                    Else
                        Select Case udtStyleText.TrainStyle
                            Case "Cut On"
                                CutOnTrainStraightBack(CenterHem, BSideHem)
                            Case Else
                                SkirtBackHemShapes(CenterHem, BSideHem)
                        End Select
                    End If
                End With
            Case Else
                Select Case udtStyleText.TrainStyle
                    Case "Cut On"
                        CutOnTrainStraightBack(CenterHem, BSideHem)
                    Case Else
                        SkirtBackHemShapes(CenterHem, BSideHem)
                End Select
        End Select

        ' For garment type 3 the back kick pleat is drawn only with component flag 5. Other
        ' garment types draw it whenever BKickPleat is set, at the level of the side hem.
        Select Case giGarmentType
            Case 3
                If giComponentFlag = 5 Then
                    With udtStyle
                        If .BKickPleat = True Then DrawBackKickPleat(BSideHem.Y)
                    End With
                End If
            Case Else
                With udtStyle
                    If .BKickPleat = True Then DrawBackKickPleat(BSideHem.Y)
                End With

        End Select
    End If

End Sub

''' <summary>
''' Draws the straight front for the Side Placket style on the layer and colour passed in. The hip
''' corner goes straight below the waist at hip depth and the hem is worked out from it. The side
''' edge comes from DrawMarkings and DrawFrontSideVent, not AddLineBP. FSideWaist is ByVal, so any
''' change to it stays local, while the module's FSideHip, CfHem and FSideHem are overwritten.
''' </summary>
Friend Sub SheathStraightSkirtFrontForSidePlacket(ByVal FSideWaist As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, LayerColor)

    With udtSetting
        FSideHip.X = FSideWaist.X
        FSideHip.Y = -.HipDepth
    End With
    CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

    DrawMarkings(FSideWaist, FSideHem)

    ' The vent routine receives FSideHem.Y as its level, and is always passed layer 100 and
    ' colUFront, whatever iLayerNum and LayerColor were.
    DrawFrontSideVent(FSideHem.Y, FSideWaist, FSideHip, FSideHem, 100, colUFront)

    SkirtFrontHemShapes(CfHem, FSideHem)

    With udtStyle
        If .FKickPleat = True Then Call DrawFrontKickPleat(0#)
    End With

End Sub

''' <summary>
''' Back version of the side-placket straight skirt. Only BSideHip.X is set here, so the hip Y is
''' whatever an earlier routine stored, normally -HipDepth from DrawSheathBackSkirt. The hemline
''' calculation fills CbHem and BSideHem, and the kick pleat is placed at BSideHem.Y.
''' </summary>
Friend Sub SheathStraightSkirtBackForSidePlacket(ByVal BSideWaist As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

    gActiveCAD.SetLayer(-1, iLayerNum)
    gActiveCAD.SetColor(-1, LayerColor)

    BSideHip.X = BSideWaist.X
    CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
    DrawMarkings(BSideWaist, BSideHem)
    DrawBackSideVent(BSideHem.Y, BSideWaist, BSideHip, BSideHem, 104, colUBack)
    SkirtBackHemShapes(CbHem, BSideHem)
    With udtStyle
        If .BKickPleat = True Then DrawBackKickPleat(BSideHem.Y)
    End With

End Sub

''' <summary>
''' Draws a flared plain front side seam and hemline. The parameters are ByRef, and
''' DrawSheathFrontSkirt passes the module fields of the same names, so writes to FSideHem here also
''' change the shared field. The seam shape depends on FlareDepth compared with HipDepth: the flare
''' starts at the waist, at a point on the hip curve, at the hip, or at a point below the hip. In
''' each case the lower leg is tilted by HemFlare converted by INCHtoRAD.
''' </summary>
Friend Sub SheathFlaredSkirtFront(ByRef CfHem As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)

    Dim dy, dax As Double
    ' dy starts at 0 and is passed to GetExtensions together with dax. Whatever dy holds
    ' afterwards is used only as the top X of the FNeckline 29 line further down.
    dy = 0
    GetExtensions(dy, dax)
    Select Case giGarmentType
        Case 1, 2, 4, 7
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
        Case 3, 8
            Select Case giComponentFlag
                Case 1, 2, 3
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)
                Case 5
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
            End Select
    End Select

    With udtSetting
        ' FlareDepth 0 flares the whole side seam from the waist. LegLength holds the waist-to-hem
        ' distance, and LinePt receives that length and the signed angle and writes the tilted hem
        ' point back into FSideHem. Side 0 passes -dAngle and side 1 passes +dAngle, so the two
        ' sides tilt as mirror images.
        If .FlareDepth = 0# Then
            dAngle = INCHtoRAD(FSideWaist, FSideHem, .HemFlare)
            Select Case giFBodySide
                Case 0
                    LegLength = LINELENGTH(FSideWaist, FSideHem)
                    LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                Case 1
                    LegLength = LINELENGTH(FSideWaist, FSideHem)
                    LinePt(FSideWaist, FSideHem, LegLength, dAngle, FSideHem)
            End Select
            If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
        ' Flare starting above the hip: LocatePtArc finds FMidHip at FlareDepth along the
        ' waist-to-hip curve, and the curve is drawn only as far as FMidHip. The leg from FMidHip
        ' to a point straight below it at hem level is then tilted.
        ElseIf .FlareDepth < .HipDepth Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, .FlareDepth, FMidHip)
            dpP1.X = FMidHip.X
            dpP1.Y = FMidHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FMidHip)

            dpP1.X = FMidHip.X
            dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(FMidHip, dpP1, .HemFlare)
            Select Case giFBodySide
                Case 0
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
                Case 1
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            AddLineBP(FMidHip, FSideHem)
        ' Flare starting at the hip: the full waist-to-hip curve is drawn, and the leg turns about
        ' FSideHip.
        ElseIf .FlareDepth = .HipDepth Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(FSideHip, dpP1, .HemFlare)
            Select Case giFBodySide
                Case 0
                    LegLength = LINELENGTH(FSideHip, dpP1)
                    LinePt(FSideHip, dpP1, LegLength, -dAngle, FSideHem)
                Case 1
                    LegLength = LINELENGTH(FSideHip, dpP1)
                    LinePt(FSideHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            AddLineBP(FSideHip, FSideHem)
        ' Flare starting below the hip: after the curve, Locate puts FMidHip at FlareDepth -
        ' HipDepth along the hip-to-hem line (FlareDepth 11 with HipDepth 8 gives 3). That
        ' straight part is drawn, and the tilt turns about FMidHip.
        ElseIf .FlareDepth > .HipDepth Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            Locate(FSideHip, FSideHem, .FlareDepth - .HipDepth, FMidHip)
            AddLineBP(FSideHip, FMidHip)
            dpP1.X = FMidHip.X
            dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(FMidHip, dpP1, .HemFlare)
            Select Case giFBodySide
                Case 0
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
                Case 1
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            AddLineBP(FMidHip, FSideHem)
        End If
    End With

    ' A numeric TrainStyle of 1 draws the cut-on train in place of the plain hemline, and that
    ' path skips the neckline line and the seam-allowance hem. Otherwise the hem curve runs from
    ' CfHem through a guide 3 units toward the side seam, and its arc length plus gdFHemlineExt
    ' becomes gdFHemline.
    Select Case udtStyle.TrainStyle
        Case 1
            CutOnTrainFlaredFront(CfHem, FSideHip, FSideHem)
        Case Else
            Select Case giFBodySide
                Case 0
                    dpP1.X = CfHem.X - 3
                    dpP1.Y = CfHem.Y
                    DrawHemlineCurve(CfHem, dpP1, FSideHem)
                    gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

                Case 1
                    dpP1.X = CfHem.X + 3
                    dpP1.Y = CfHem.Y
                    DrawHemlineCurve(CfHem, dpP1, FSideHem)
                    gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
            End Select
            With udtStyle
                ' FNeckline 29 adds a line from (dy, 0) down to CfHem.
                If .FNeckline = 29 Then
                    dpP0.X = dy
                    dpP0.Y = 0
                    AddLineBP(dpP0, CfHem)
                End If
            End With

            With udtSetting
                ' The hem-allowance outline is drawn only when a seam allowance is set, and it
                ' uses CfHem.Y as the hem level.
                If .SeamAll > 0 Then
                    DrawSheathFlaredFrontHemline(FSideWaist, FSideHem, CfHem.Y)
                End If
            End With
    End Select

End Sub

''' <summary>
''' Back version of SheathFlaredSkirtFront, with the same four FlareDepth cases. The tilt signs are
''' the reverse of the front (side 0 uses +dAngle, side 1 uses -dAngle), and so is the 3-unit hem
''' guide offset. The back kick pleat is drawn at CbHem.Y, and only on the path without a train.
''' </summary>
Friend Sub SheathFlaredSkirtBack(ByRef CbHem As Point2d, ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)

    Select Case giGarmentType
        Case 1, 2, 4, 7
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
        Case 3, 8
            Select Case giComponentFlag
                Case 1, 2, 3
                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                Case 5
                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
            End Select
    End Select

    With udtSetting
        If .FlareDepth = 0# Then
            dAngle = INCHtoRAD(BSideWaist, BSideHem, .HemFlare)
            Select Case giBBodySide
                Case 0
                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                Case 1
                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    LinePt(BSideWaist, BSideHem, LegLength, -dAngle, BSideHem)
            End Select
            If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
        ElseIf .FlareDepth < .HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, .FlareDepth, BMidHip)
            dpP1.X = BMidHip.X
            dpP1.Y = BMidHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BMidHip)
            dpP1.X = BMidHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BMidHip, dpP1, .HemFlare)
            Select Case giBBodySide
                Case 0
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
                Case 1
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BMidHip, BSideHem)
        ElseIf .FlareDepth = .HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, .HemFlare)
            Select Case giBBodySide
                Case 0
                    LegLength = LINELENGTH(BSideHip, dpP1)
                    LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
                Case 1
                    LegLength = LINELENGTH(BSideHip, dpP1)
                    LinePt(BSideHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BSideHip, BSideHem)
        ElseIf .FlareDepth > .HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
            Locate(BSideHip, BSideHem, .FlareDepth - .HipDepth, BMidHip)
            AddLineBP(BSideHip, BMidHip)
            dpP1.X = BMidHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BMidHip, dpP1, .HemFlare)
            Select Case giBBodySide
                Case 0
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
                Case 1
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BMidHip, BSideHem)
        End If
    End With
    Select Case udtStyle.TrainStyle
        Case 1
            CutOnTrainFlaredBack(CbHem, BSideHip, BSideHem)
        Case Else
            Select Case giBBodySide
                Case 0
                    dpP1.X = CbHem.X + 3
                    dpP1.Y = CbHem.Y
                    DrawHemlineCurve(CbHem, dpP1, BSideHem)
                    gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
                Case 1
                    dpP1.X = CbHem.X - 3
                    dpP1.Y = CbHem.Y
                    DrawHemlineCurve(CbHem, dpP1, BSideHem)
                    gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
            End Select
            With udtSetting
                If .SeamAll > 0 Then
                    DrawSheathFlaredBackHemline(BSideWaist, BSideHem, CbHem.Y)
                End If
            End With
            With udtStyle
                If .BKickPleat = True Then DrawBackKickPleat(CbHem.Y)
            End With
    End Select

End Sub

''' <summary>
''' Draws a straight princess front: the side seam and hem of the piece between the side seam and
''' the dart. The dart lines and the centre piece's hem go to SkirtFrontPrincessHemShapes. The
''' method sets FSideHip itself and places FLDartPoint below the given dart point at LFDartLength.
''' It also works out FCenterHem, where the dart line meets the hem, before anything is drawn.
''' </summary>
Friend Sub SheathPrincessStraightSkirtFront(ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef DartPoint As Point2d, ByRef FSideWaist As Point2d, FHip As Double)

    Dim CenterHem As Point2d

    If udtStyleText.UStyle = "Side Placket" Then
        SheathStraightSkirtFrontForSidePlacket(FSideWaist, 100, colUFront)
        Exit Sub
    Else
        ' For WaistFit 3 the hip and hem both start straight below the waist, with the hem Y set
        ' to 0 before CalcFrontSkirtHemline runs. Other fits put the hip at X = -FHip on the hip
        ' line and leave FSideHem as an earlier routine left it.
        With udtStyle
            If .WaistFit = 3 Then
                FSideHip.X = FSideWaist.X
                FSideHip.Y = -udtSetting.HipDepth
                FSideHem.X = FSideWaist.X
                FSideHem.Y = 0
            Else
                FSideHip.X = -FHip
                FSideHip.Y = -udtSetting.HipDepth
            End If
        End With
        CalcFrontSkirtHemline(CenterHem, FSideHip, FSideHem)

        ' FLDartPoint takes its X from the dart point and its Y from LFDartLength; for example,
        ' LFDartLength 4 gives Y = -4.
        FLDartPoint.X = DartPoint.X
        FLDartPoint.Y = -udtSetting.LFDartLength
        ' Garment type 3 with ULength 4 chooses by FWaistStyle. A dart (1) ends the dart line at
        ' the centre hem level. Shape seams (2, 3) get the hem end from GetFrontDartPointHemInt,
        ' and its gbFDartHemInt flag decides whether the dart point moves to 0.5 above FDartPt.
        ' Any other FWaistStyle leaves FCenterHem unchanged here.
        If giGarmentType = 3 And udtStyle.ULength = 4 Then
            Select Case udtStyle.FWaistStyle
                Case 1    'Dart
                    FCenterHem.X = FLDartPoint.X
                    FCenterHem.Y = CenterHem.Y

                    ' When the hem lies above the dart end, the dart point is lifted to 0.5 above
                    ' the hem. For example, CenterHem.Y -3 with LFDartLength 4 moves FLDartPoint.Y
                    ' from -4 to -2.5.
                    If CenterHem.Y > -udtSetting.LFDartLength Then
                        FLDartPoint.Y = CenterHem.Y + 0.5
                    End If
                Case 2, 3 'Shape Seams
                    GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CenterHem, FSideHem, FDartPt)
                    FCenterHem.X = FLDartPoint.X
                    FCenterHem.Y = FDartPt.Y
                    If gbFDartHemInt = True Then
                        FLDartPoint.Y = FDartPt.Y + 0.5
                    End If
            End Select
        Else
            FCenterHem.X = FLDartPoint.X
            FCenterHem.Y = CenterHem.Y
            If CenterHem.Y > -udtSetting.LFDartLength Then
                FLDartPoint.Y = CenterHem.Y + 0.5
            End If
        End If

        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength
                    Case 4
                        gActiveCAD.SetLayer(-1, 102)
                        gActiveCAD.SetColor(-1, colUSFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, 109)
                        gActiveCAD.SetColor(-1, colLSFront)
                End Select
            Case Else
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
        End Select

        With udtSetting
            ' These are the same four hem-level cases as the plain straight skirt, but without the
            ' giFBodySide split: only the side 0 comparison is used. The first and third cases
            ' call CalcFrontSideHemInt for every waist fit, not only for fits 1 and 2.
            If FSideHem.Y >= -.LFDartLength Then
                CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
                With udtStyle
                    If .WaistFit = 1 Or .WaistFit = 2 Then
                        If FSideWaist.X < FSideHem.X Then
                            If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                            If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    End If
                End With
            ElseIf FSideHem.Y = -.HipDepth Then
                With udtStyle
                    If .WaistFit = 1 Or .WaistFit = 2 Then
                        If FSideWaist.X < FSideHem.X Then
                            If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                            If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    End If
                End With
            ElseIf FSideHem.Y > -.HipDepth Then
                CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
                With udtStyle
                    If .WaistFit = 1 Or .WaistFit = 2 Then
                        If FSideWaist.X < FSideHem.X Then
                            If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                            If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    End If
                End With
            Else
                ' Below the hip, the line-or-arc test reads FSideHem.X, while the segment it draws
                ' ends at FSideHip. The guide sits 0.25 above the hip corner.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                With udtStyle
                    If .WaistFit = 1 Or .WaistFit = 2 Then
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
                End With

                With udtStyle
                    If .SsBoxPleat Then
                        DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
                    Else
                        AddLineBP(FSideHip, FSideHem)
                    End If
                End With
            End If
        End With

        With udtMeas
            ' The seated-figure tuck here also touches the centre piece. On layer 100 or 108 it
            ' draws a dart centre line along the hip line from X = 0 to the dart, plus two
            ' markings 0.5 above and 0.5 below it. It then returns to layer 102 or 109 for the
            ' tuck from the dart to the hip corner.
            If .SeatedFigure = True And Not udtStyle.ULength = 4 Then
                With udtSetting
                    If .FinLength > .HipDepth + 4 Then
                        Select Case giGarmentType
                            Case 3
                                Select Case udtStyle.ULength
                                    Case 4
                                        gActiveCAD.SetLayer(-1, 100)
                                        gActiveCAD.SetColor(-1, colUFront)
                                    Case Else
                                        gActiveCAD.SetLayer(-1, 108)
                                        gActiveCAD.SetColor(-1, colLFront)
                                End Select
                            Case Else
                                gActiveCAD.SetLayer(-1, 100)
                                gActiveCAD.SetColor(-1, colUFront)
                        End Select
                        dpP0.X = 0#
                        dpP0.Y = FSideHip.Y
                        dpP1.X = FLDartPoint.X
                        dpP1.Y = FSideHip.Y
                        DrawDartCenter(dpP0, dpP1)
                        dpP0.X = FLDartPoint.X
                        dpP0.Y = FSideHip.Y + 0.5
                        dpP1.X = 0#
                        dpP1.Y = FSideHip.Y + 0.5
                        DrawMarkings(dpP0, dpP1)
                        dpP0.X = FLDartPoint.X
                        dpP0.Y = FSideHip.Y - 0.5
                        dpP1.X = 0#
                        dpP1.Y = FSideHip.Y - 0.5
                        DrawMarkings(dpP0, dpP1)
                        Select Case giGarmentType
                            Case 3
                                Select Case udtStyle.ULength
                                    Case 4
                                        gActiveCAD.SetLayer(-1, 102)
                                        gActiveCAD.SetColor(-1, colUSFront)
                                    Case Else
                                        gActiveCAD.SetLayer(-1, 109)
                                        gActiveCAD.SetColor(-1, colLSFront)
                                End Select
                            Case Else
                                gActiveCAD.SetLayer(-1, 102)
                                gActiveCAD.SetColor(-1, colUSFront)
                        End Select
                        dpP0.X = FLDartPoint.X
                        dpP0.Y = FSideHip.Y
                        DrawSkirtCrotchTuck(dpP0, FSideHip)
                    End If
                End With
            End If
        End With

        ' For hem shapes, garment type 3 with ULength 4 always uses SkirtFrontPrincessHemShapes. A
        ' numeric TrainStyle of 1 draws the cut-on train and then the hem shapes. For garment type
        ' 3 that happens only when ULength is 3, so other lengths draw neither.
        Select Case giGarmentType
            Case 3
                With udtStyle
                    If .ULength = 4 Then
                        SkirtFrontPrincessHemShapes(CenterHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                    Else
                        Select Case udtStyle.TrainStyle
                            Case 1
                                If giGarmentType = 3 And udtStyle.ULength = 3 Then
                                    CutOnTrainPrincessFront(CenterHem, FCenterHem, FSideHem)
                                    SkirtFrontPrincessHemShapes(CenterHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                                End If
                            Case Else
                                SkirtFrontPrincessHemShapes(CenterHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                        End Select
                    End If
                End With
            Case Else
                Select Case udtStyle.TrainStyle
                    Case 1
                        CutOnTrainPrincessFront(CenterHem, FCenterHem, FSideHem)
                        SkirtFrontPrincessHemShapes(CenterHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                    Case Else
                        SkirtFrontPrincessHemShapes(CenterHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                End Select
        End Select
    End If

End Sub

''' <summary>
''' Back version of the straight princess skirt. The first parameter is named BLDartPoint and so
''' hides the module field of that name. Its Y is rewritten to -LBDartLength, and because it is
''' ByRef the change reaches the caller. The piece beside the dart goes on layer 105 or 113 and also
''' gets a notch at the hip.
''' </summary>
Friend Sub SheathPrincessStraightSkirtBack(ByRef BLDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)

    Dim CenterHem As Point2d

    If udtStyleText.UStyle = "Side Placket" Then
        SheathStraightSkirtBackForSidePlacket(BSideWaist, 104, colUBack)
        Exit Sub
    Else
        With udtStyle
            If .WaistFit = 3 Then
                BSideHip.X = BSideWaist.X
                BSideHip.Y = -udtSetting.HipDepth
                BSideHem.X = BSideWaist.X
                BSideHem.Y = 0

            Else
                BSideHip.X = -(gdBodyWidth - BHip)
                BSideHip.Y = -udtSetting.HipDepth
            End If
        End With

        ' The hemline is worked out for every garment type. For garment type 3 with component flag
        ' 5, the kick pleat is drawn here at level 0 unless LStyle is 6. Other garment types
        ' switch to layer 104 and draw it at BSideHem.Y. Either way this happens before the layer
        ' changes to 105 for the piece beside the dart.
        Select Case giGarmentType
            Case 3
                Select Case giComponentFlag
                    Case 1, 2, 3
                        CalcBackSkirtHemline(CenterHem, BSideHip, BSideHem)
                    Case 5
                        CalcBackSkirtHemline(CenterHem, BSideHip, BSideHem)
                        With udtStyle
                            If Not .LStyle = 6 Then
                                If .BKickPleat = True Then DrawBackKickPleat(0)
                            End If
                        End With
                End Select
            Case Else
                CalcBackSkirtHemline(CenterHem, BSideHip, BSideHem)
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                With udtStyle
                    If .BKickPleat = True Then DrawBackKickPleat(BSideHem.Y)
                End With
        End Select

        BLDartPoint.X = BLDartPoint.X
        BLDartPoint.Y = -udtSetting.LBDartLength
        ' As on the front, shape-seam waists take the dart line's hem end from
        ' GetBackDartPointHemInt, here using WaistLeftDart. The dart point is lifted to 0.5 above
        ' BDartPt when gbBDartHemInt is set.
        If giGarmentType = 3 And udtStyle.ULength = 4 Then
            Select Case udtStyle.BWaistStyle
                Case 1    'Dart
                    BCenterHem.X = BLDartPoint.X
                    BCenterHem.Y = CenterHem.Y

                    If CenterHem.Y > -udtSetting.LBDartLength Then
                        BLDartPoint.Y = CenterHem.Y + 0.5
                    End If
                Case 2, 3 'Shape Seams
                    GetBackDartPointHemInt(WaistLeftDart, BLDartPoint, CenterHem, BSideHem, BDartPt)
                    BCenterHem.X = BLDartPoint.X
                    BCenterHem.Y = BDartPt.Y
                    If gbBDartHemInt = True Then
                        BLDartPoint.Y = BDartPt.Y + 0.5
                    End If
            End Select
        Else
            BCenterHem.X = BLDartPoint.X
            BCenterHem.Y = CenterHem.Y
            If CenterHem.Y > -udtSetting.LBDartLength Then
                BLDartPoint.Y = CenterHem.Y + 0.5
            End If
        End If

        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength
                    Case 4
                        gActiveCAD.SetLayer(-1, 105)
                        gActiveCAD.SetColor(-1, colUSBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, 113)
                        gActiveCAD.SetColor(-1, colLSBack)
                End Select
            Case Else
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
        End Select

        With udtSetting
            If BSideHem.Y >= -.LBDartLength Then
                CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
                With udtStyle
                    If .WaistFit = 1 Or .WaistFit = 2 Then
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
                        If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                    End If
                End With
            ElseIf BSideHem.Y = -.HipDepth Then
                ' At hip depth, the straight and near-vertical cases draw to BSideHip, while the
                ' arc case draws to BSideHem.
                With udtStyle
                    If .WaistFit = 1 Or .WaistFit = 2 Then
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
                        If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                    End If
                End With
            ElseIf BSideHem.Y > -.HipDepth Then
                CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
                With udtStyle
                    If .WaistFit = 1 Or .WaistFit = 2 Then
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
                        If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                    End If
                End With
            Else
                ' Below the hip, a waist whose X is greater than the guide X gets a line.
                ' Otherwise WaistFit 3 gets a line and the other fits get an arc through the guide
                ' 0.25 above the hip.
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                With udtStyle
                    If BSideWaist.X > dpP1.X Then
                        AddLineBP(BSideWaist, BSideHip)
                    Else
                        If .WaistFit = 3 Then
                            AddLineBP(BSideWaist, BSideHip)
                        Else
                            AddArcBP(BSideWaist, dpP1, BSideHip)
                        End If
                    End If
                End With

                ' A notch is drawn from the hip corner to a point 0.25 toward smaller X at the
                ' same level.
                dpP1.X = BSideHip.X - 0.25
                dpP1.Y = BSideHip.Y
                DrawNotch(BSideHip, dpP1)

                With udtStyle
                    If .SsBoxPleat Then
                        DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
                    Else
                        AddLineBP(BSideHip, BSideHem)
                    End If
                End With
            End If
        End With

        Select Case giGarmentType
            Case 3
                With udtStyle
                    If .ULength = 4 Then
                        SkirtBackPrincessHemShapes(CenterHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                    Else
                        Select Case udtStyle.TrainStyle
                            Case 1
                                If giGarmentType = 3 And udtStyle.ULength = 3 Then
                                    CutOnTrainPrincessBack(CenterHem, BCenterHem, BSideHem)
                                    SkirtBackPrincessHemShapes(CenterHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                                End If
                            Case Else
                                ' For garment type 3 with ULength 3, the LStyle text "Yoked" and
                                ' no train, no hem shapes are drawn for this piece.
                                If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
                                Else
                                    SkirtBackPrincessHemShapes(CenterHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)

                                End If
                        End Select
                    End If
                End With
            Case Else
                Select Case udtStyle.TrainStyle
                    Case 1
                        CutOnTrainPrincessBack(CenterHem, BCenterHem, BSideHem)
                        SkirtBackPrincessHemShapes(CenterHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                    Case Else
                        SkirtBackPrincessHemShapes(CenterHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                End Select
        End Select
    End If

End Sub

''' <summary>
''' Draws a flared princess front as two pieces. First comes the piece between the side seam and the
''' dart, on layer 102 or 109, with its side seam, dart leg and hem curve. Then the centre piece
''' goes on layer 100 or 108, with the other dart leg and its hem. Each seam tilts by HemFlare / 3,
''' so HemFlare 3 hands 1 to INCHtoRAD. Exceptions go to GeneralError with this method's name.
''' </summary>
Friend Sub SheathPrincessFlaredSkirtFront(ByRef DartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)

    Dim SideFLDartPoint1, SideFLDartPoint0 As Point2d

    Try
        ' The hem level starts at -FinLength and moves down by CfExtension after the hemline call.
        ' The princess hems therefore sit at -FinLength - CfExtension; for example, FinLength 22
        ' and CfExtension 1 give -23.
        FrontFinLength = -udtSetting.FinLength
        FLDartPoint.X = DartPoint.X
        FLDartPoint.Y = -udtSetting.LFDartLength

        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        ' FSideHem starts straight below the hip at Y 0, and CalcFrontSkirtHemline then places it.
        FSideHem.X = -FHip
        FSideHem.Y = 0

        Select Case giGarmentType
            Case 1, 2, 4, 7
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, 102)
                        gActiveCAD.SetColor(-1, colUSFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 109)
                        gActiveCAD.SetColor(-1, colLSFront)
                End Select
        End Select

        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
        FrontFinLength = FrontFinLength - udtSetting.CfExtension
        SideFrontHem.X = FLDartPoint.X
        SideFrontHem.Y = FrontFinLength
        ' If the hem lies at or above the dart point, the dart point rises by 0.5. For example,
        ' FrontFinLength -3 with FLDartPoint.Y -3.5 moves the dart point to -3.
        If SideFrontHem.Y >= FLDartPoint.Y Then
            FLDartPoint.Y = FLDartPoint.Y + 0.5
        End If

        With udtSetting
            ' Select Case takes the first case that matches. FlareDepth 0 is therefore handled
            ' before the "less than HipDepth" test, and a value equal to HipDepth falls to Case
            ' .HipDepth because the earlier test is strict.
            Select Case .FlareDepth
                ' With no flare depth, the side seam and the dart leg both flare from their tops:
                ' the side seam turns by -dAngle and the dart leg from FLDartPoint by +dAngle. The
                ' leg from WaistLeftDart down to the dart point is drawn for every garment type
                ' except 3.
                Case 0
                    SideFLDartPoint0.X = FLDartPoint.X
                    SideFLDartPoint0.Y = FLDartPoint.Y
                    SideFLDartPoint1.X = FSideWaist.X
                    SideFLDartPoint1.Y = FSideWaist.Y

                    dpP1.X = FSideWaist.X
                    dpP1.Y = SideFrontHem.Y
                    dAngle = INCHtoRAD(FSideWaist, dpP1, .HemFlare / 3)
                    Select Case giGarmentType
                        Case 3
                        Case Else
                            AddLineBP(WaistLeftDart, FLDartPoint)
                    End Select
                    FilledRectangleMarking(FLDartPoint)

                    LegLength = LINELENGTH(FSideHem, FSideWaist)
                    LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    LegLength = LINELENGTH(SideFLDartPoint0, SideFrontHem)
                    LinePt(SideFLDartPoint0, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(SideFLDartPoint0, SideFrontHem)
                ' Flare starting above the hip: the side seam curve stops at SideFLDartPoint1,
                ' which lies FlareDepth along the waist-to-hip curve. The side seam tilts from
                ' there, and the dart leg tilts from the dart point with the opposite sign.
                Case Is < .HipDepth
                    SideFLDartPoint0.X = FLDartPoint.X
                    SideFLDartPoint0.Y = FLDartPoint.Y

                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    LocatePtArc(FSideWaist, dpP1, FSideHip, .FlareDepth, SideFLDartPoint1)
                    dpP1.X = SideFLDartPoint1.X
                    dpP1.Y = SideFLDartPoint1.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, SideFLDartPoint1)

                    dpP1.X = SideFLDartPoint1.X
                    dpP1.Y = SideFrontHem.Y
                    dAngle = INCHtoRAD(SideFLDartPoint1, dpP1, .HemFlare / 3)

                    LegLength = LINELENGTH(SideFLDartPoint1, dpP1)
                    LinePt(SideFLDartPoint1, dpP1, LegLength, -dAngle, FSideHem)
                    AddLineBP(SideFLDartPoint1, FSideHem)

                    If .FlareDepth >= .LFDartLength Then
                        SideFLDartPoint0.X = FLDartPoint.X
                        SideFLDartPoint0.Y = FLDartPoint.Y
                        LegLength = LINELENGTH(SideFLDartPoint0, SideFrontHem)
                        LinePt(SideFLDartPoint0, SideFrontHem, LegLength, dAngle, SideFrontHem)
                        Select Case giGarmentType
                            Case 3
                            Case Else
                                AddLineBP(WaistLeftDart, FLDartPoint)
                        End Select
                        AddLineBP(SideFLDartPoint0, SideFrontHem)
                        FilledRectangleMarking(FLDartPoint)

                    Else
                        SideFLDartPoint0.X = FLDartPoint.X
                        SideFLDartPoint0.Y = FLDartPoint.Y


                        LegLength = LINELENGTH(SideFLDartPoint0, SideFrontHem)
                        LinePt(SideFLDartPoint0, SideFrontHem, LegLength, dAngle, SideFrontHem)
                        Select Case giGarmentType
                            Case 3
                            Case Else
                                AddLineBP(WaistLeftDart, FLDartPoint)
                        End Select
                        AddLineBP(SideFLDartPoint0, SideFrontHem)
                        FilledRectangleMarking(FLDartPoint)
                    End If
                ' Flare starting at the hip: the side seam tilts from FSideHip. When FlareDepth is
                ' at least LFDartLength, the dart leg first drops straight from FLDartPoint to hip
                ' level and tilts from there; otherwise it tilts from the dart point.
                Case .HipDepth
                    SideFLDartPoint0.X = FLDartPoint.X
                    SideFLDartPoint0.Y = -.LFDartLength

                    SideFLDartPoint1.X = FSideHip.X
                    SideFLDartPoint1.Y = FSideHip.Y

                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)

                    dpP1.X = SideFLDartPoint1.X
                    dpP1.Y = SideFrontHem.Y
                    dAngle = INCHtoRAD(SideFLDartPoint1, dpP1, .HemFlare / 3)

                    LegLength = LINELENGTH(SideFLDartPoint1, dpP1)
                    LinePt(SideFLDartPoint1, dpP1, LegLength, -dAngle, FSideHem)
                    AddLineBP(SideFLDartPoint1, FSideHem)

                    If .FlareDepth >= .LFDartLength Then
                        SideFLDartPoint0.Y = FSideHip.Y
                        LegLength = LINELENGTH(SideFLDartPoint0, SideFrontHem)
                        LinePt(SideFLDartPoint0, SideFrontHem, LegLength, dAngle, SideFrontHem)
                        Select Case giGarmentType
                            Case 3
                            Case Else
                                AddLineBP(WaistLeftDart, FLDartPoint)
                        End Select
                        AddLineBP(FLDartPoint, SideFLDartPoint0)
                        AddLineBP(SideFLDartPoint0, SideFrontHem)
                        FilledRectangleMarking(FLDartPoint)

                    Else
                        SideFLDartPoint0.Y = FLDartPoint.Y
                        LegLength = LINELENGTH(SideFLDartPoint0, SideFrontHem)
                        LinePt(SideFLDartPoint0, SideFrontHem, LegLength, dAngle, SideFrontHem)
                        Select Case giGarmentType
                            Case 3
                            Case Else
                                AddLineBP(WaistLeftDart, FLDartPoint)
                        End Select
                        AddLineBP(SideFLDartPoint0, SideFrontHem)
                        FilledRectangleMarking(FLDartPoint)
                    End If
                ' Flare starting below the hip: the side seam continues FlareDepth - HipDepth
                ' below the hip before it tilts. The dart leg drops from FLDartPoint to that same
                ' level (SideFLDartPoint0) before its tilted part begins.
                Case Is > .HipDepth
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                    Locate(FSideHip, FSideHem, .FlareDepth - .HipDepth, SideFLDartPoint1)
                    AddLineBP(FSideHip, SideFLDartPoint1)

                    dpP1.X = SideFLDartPoint1.X
                    dpP1.Y = SideFrontHem.Y
                    dAngle = INCHtoRAD(SideFLDartPoint1, dpP1, .HemFlare / 3)

                    LegLength = LINELENGTH(SideFLDartPoint1, dpP1)
                    LinePt(SideFLDartPoint1, dpP1, LegLength, -dAngle, FSideHem)
                    AddLineBP(SideFLDartPoint1, FSideHem)
                    AddLineBP(WaistLeftDart, FLDartPoint)
                    FilledRectangleMarking(FLDartPoint)

                    SideFLDartPoint0.X = FLDartPoint.X
                    SideFLDartPoint0.Y = SideFLDartPoint1.Y
                    AddLineBP(FLDartPoint, SideFLDartPoint0)

                    LegLength = LINELENGTH(SideFLDartPoint0, SideFrontHem)
                    LinePt(SideFLDartPoint0, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(SideFLDartPoint0, SideFrontHem)
            End Select
        End With

        ' The hem curve of the outer piece runs from FSideHem to SideFrontHem, through a guide
        ' point 3 units from SideFrontHem at hem level.
        dpP1.X = SideFrontHem.X - 3
        dpP1.Y = FrontFinLength
        DrawHemlineCurve(FSideHem, dpP1, SideFrontHem)
        ' The side-panel hem length plus gdFHemlineExt. The centre-panel hem is added further
        ' below.
        gdFHemline = LENGTHOFARC(SideFrontHem, dpP1, FSideHem) + gdFHemlineExt
        Select Case giGarmentType
            Case 1, 2, 4, 7
                ' The layer switches to 100 or 108 here, so everything drawn after this point
                ' belongs to the centre piece rather than the outer one.
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, 100)
                        gActiveCAD.SetColor(-1, colUFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                End Select
        End Select

        ' The centre piece's dart leg starts at WaistRightDart. When FlareDepth exceeds
        ' LFDartLength, it first drops to SideFLDartPoint0 as the Select above left it. The hem
        ' end FCenterHem is tilted by -dAngle, the angle left by the outer piece.
        With udtSetting
            If .FlareDepth = 0 Then
                Select Case giGarmentType
                    Case 3
                    Case Else
                        AddLineBP(WaistRightDart, FLDartPoint)
                End Select
                FilledRectangleMarking(FLDartPoint)
                FCenterHem.X = FLDartPoint.X
                FCenterHem.Y = FrontFinLength
                LegLength = LINELENGTH(FLDartPoint, FCenterHem)
                LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(FLDartPoint, FCenterHem)
            ElseIf .FlareDepth <= .LFDartLength Then
                Select Case giGarmentType
                    Case 3
                    Case Else
                        AddLineBP(WaistRightDart, FLDartPoint)
                End Select
                FilledRectangleMarking(FLDartPoint)

                FCenterHem.X = FLDartPoint.X
                FCenterHem.Y = FrontFinLength
                LegLength = LINELENGTH(FLDartPoint, FCenterHem)
                LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(FLDartPoint, FCenterHem)
            Else
                Select Case giGarmentType
                    Case 3
                    Case Else
                        AddLineBP(WaistRightDart, FLDartPoint)
                End Select
                FilledRectangleMarking(FLDartPoint)
                AddLineBP(FLDartPoint, SideFLDartPoint0)
                FCenterHem.X = SideFLDartPoint0.X
                FCenterHem.Y = FrontFinLength
                LegLength = LINELENGTH(SideFLDartPoint0, FCenterHem)
                LinePt(SideFLDartPoint0, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(SideFLDartPoint0, FCenterHem)
            End If
        End With

        ' TrainStyle 1 draws the cut-on train for both pieces. Otherwise the centre hem is a
        ' straight DrawHemline from CfHem to FCenterHem, and its length is added to the total for
        ' the outer piece.
        Select Case udtStyle.TrainStyle
            Case 1
                CutOnTrainFlaredPrincessFront(CfHem, FCenterHem, SideFrontHem, SideFLDartPoint0, SideFLDartPoint1, FSideHem)
            Case Else
                dpP1.X = CfHem.X - 0.25
                dpP1.Y = CfHem.Y
                DrawHemline(CfHem, FCenterHem)

                gdFHemline = gdFHemline + (LINELENGTH(CfHem, FCenterHem))
                With udtSetting
                    If .SeamAll > 0 Then
                        DrawFlaredGoredFrontHemline(CfHem, WaistRightDart, WaistLeftDart, SideFLDartPoint1, FCenterHem, SideFrontHem, FSideHem)
                    End If
                End With
        End Select
    Catch ex As Exception
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
    End Try

End Sub

''' <summary>
''' Back version of the flared princess skirt. It uses HemFlare / 3 per seam, circle markings at the
''' dart point, and tilt signs opposite to the front. The piece beside the dart goes on layer 105 or
''' 113, then the centre piece on 104 or 112. BackFinLength is moved down by CbExtension in the same
''' way as the front.
''' </summary>
Friend Sub SheathPrincessFlaredSkirtBack(ByRef BUDartPoint As Point2d, ByRef WaistLeftDart As Point2d, ByRef WaistRightDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)

    Dim SideBLDartPoint0, SideBLDartPoint1 As Point2d

    Try
        BackFinLength = -udtSetting.FinLength
        BLDartPoint.X = BUDartPoint.X
        BLDartPoint.Y = -udtSetting.LBDartLength

        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth

        Select Case giGarmentType
            Case 1, 2, 4, 7
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, 105)
                        gActiveCAD.SetColor(-1, colUSBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 113)
                        gActiveCAD.SetColor(-1, colLSBack)
                End Select
        End Select

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        BackFinLength = BackFinLength - udtSetting.CbExtension
        SideBackHem.X = BLDartPoint.X
        SideBackHem.Y = BackFinLength
        If SideBackHem.Y >= BLDartPoint.Y Then
            BLDartPoint.Y = BLDartPoint.Y + 0.5
        End If

        With udtSetting
            Select Case .FlareDepth
                Case 0
                    SideBLDartPoint0.X = BLDartPoint.X
                    SideBLDartPoint0.Y = BLDartPoint.Y
                    SideBLDartPoint1.X = BSideWaist.X
                    SideBLDartPoint1.Y = BSideWaist.Y

                    dpP1.X = BSideWaist.X
                    dpP1.Y = SideBackHem.Y
                    dAngle = INCHtoRAD(BSideWaist, dpP1, .HemFlare / 3)

                    Select Case giGarmentType
                        Case 3
                        Case Else
                            AddLineBP(WaistRightDart, BLDartPoint)
                    End Select
                    ' The back marks the dart point with a filled circle, where the front uses a
                    ' filled rectangle.
                    FilledCircleMarking(BLDartPoint)

                    LegLength = LINELENGTH(BSideHem, BSideWaist)
                    LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                    If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)

                    LegLength = LINELENGTH(SideBLDartPoint0, SideBackHem)
                    LinePt(SideBLDartPoint0, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(SideBLDartPoint0, SideBackHem)
                Case Is < .HipDepth
                    SideBLDartPoint0.X = BLDartPoint.X
                    SideBLDartPoint0.Y = BLDartPoint.Y

                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    LocatePtArc(BSideWaist, dpP1, BSideHip, .FlareDepth, SideBLDartPoint1)
                    dpP1.X = SideBLDartPoint1.X
                    dpP1.Y = SideBLDartPoint1.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, SideBLDartPoint1)

                    dpP1.X = SideBLDartPoint1.X
                    dpP1.Y = SideBackHem.Y
                    dAngle = INCHtoRAD(SideBLDartPoint1, dpP1, .HemFlare / 3)

                    LegLength = LINELENGTH(SideBLDartPoint1, dpP1)
                    LinePt(SideBLDartPoint1, dpP1, LegLength, dAngle, BSideHem)
                    AddLineBP(SideBLDartPoint1, BSideHem)

                    If .FlareDepth >= .LBDartLength Then
                        SideBLDartPoint0.X = BLDartPoint.X
                        SideBLDartPoint0.Y = BLDartPoint.Y
                        LegLength = LINELENGTH(SideBLDartPoint0, SideBackHem)
                        LinePt(SideBLDartPoint0, SideBackHem, LegLength, -dAngle, SideBackHem)
                        Select Case giGarmentType
                            Case 3
                            Case Else
                                AddLineBP(WaistRightDart, BLDartPoint)
                        End Select
                        AddLineBP(SideBLDartPoint0, SideBackHem)
                        FilledCircleMarking(BLDartPoint)

                    Else
                        SideBLDartPoint0.X = BLDartPoint.X
                        SideBLDartPoint0.Y = BLDartPoint.Y

                        LegLength = LINELENGTH(SideBLDartPoint0, SideBackHem)
                        LinePt(SideBLDartPoint0, SideBackHem, LegLength, -dAngle, SideBackHem)
                        Select Case giGarmentType
                            Case 3
                            Case Else
                                AddLineBP(WaistRightDart, BLDartPoint)
                        End Select
                        AddLineBP(SideBLDartPoint0, SideBackHem)
                        FilledCircleMarking(BLDartPoint)
                    End If
                Case .HipDepth
                    SideBLDartPoint1.X = BSideHip.X
                    SideBLDartPoint1.Y = BSideHip.Y

                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHip)

                    dpP1.X = BSideHip.X
                    dpP1.Y = SideBackHem.Y
                    dAngle = INCHtoRAD(BSideHip, dpP1, .HemFlare / 3)

                    LegLength = LINELENGTH(BSideHip, dpP1)
                    LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
                    AddLineBP(BSideHip, BSideHem)

                    If .FlareDepth >= .LBDartLength Then
                        SideBLDartPoint0.X = BLDartPoint.X
                        SideBLDartPoint0.Y = BSideHip.Y
                        LegLength = LINELENGTH(SideBLDartPoint0, SideBackHem)
                        LinePt(SideBLDartPoint0, SideBackHem, LegLength, -dAngle, SideBackHem)
                        AddLineBP(WaistRightDart, BLDartPoint)
                        AddLineBP(BLDartPoint, SideBLDartPoint0)
                        AddLineBP(SideBLDartPoint0, SideBackHem)
                        FilledCircleMarking(BLDartPoint)

                    Else
                        SideBLDartPoint0.X = BLDartPoint.X
                        SideBLDartPoint0.Y = BLDartPoint.Y
                        LegLength = LINELENGTH(SideBLDartPoint0, SideBackHem)
                        LinePt(SideBLDartPoint0, SideBackHem, LegLength, -dAngle, SideBackHem)
                        AddLineBP(WaistRightDart, BLDartPoint)
                        AddLineBP(SideBLDartPoint0, SideBackHem)
                        FilledCircleMarking(BLDartPoint)
                    End If
                Case Is > .HipDepth
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHip)
                    Locate(BSideHip, BSideHem, .FlareDepth - .HipDepth, SideBLDartPoint1)
                    AddLineBP(BSideHip, SideBLDartPoint1)

                    dpP1.X = SideBLDartPoint1.X
                    dpP1.Y = SideBackHem.Y
                    dAngle = INCHtoRAD(SideBLDartPoint1, dpP1, .HemFlare / 3)

                    LegLength = LINELENGTH(SideBLDartPoint1, dpP1)
                    LinePt(SideBLDartPoint1, dpP1, LegLength, dAngle, BSideHem)
                    AddLineBP(SideBLDartPoint1, BSideHem)

                    AddLineBP(WaistRightDart, BLDartPoint)
                    FilledCircleMarking(BLDartPoint)

                    SideBLDartPoint0.X = BLDartPoint.X
                    SideBLDartPoint0.Y = SideBLDartPoint1.Y
                    AddLineBP(BLDartPoint, SideBLDartPoint0)

                    LegLength = LINELENGTH(SideBLDartPoint0, SideBackHem)
                    LinePt(SideBLDartPoint0, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(SideBLDartPoint0, SideBackHem)
            End Select
        End With

        dpP1.X = SideBackHem.X + 3
        dpP1.Y = BackFinLength
        DrawHemlineCurve(BSideHem, dpP1, SideBackHem)
        gdBHemline = LENGTHOFARC(SideBackHem, dpP1, BSideHem) + gdBHemlineExt
        Select Case giGarmentType
            Case 1, 2, 4, 7
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, 104)
                        gActiveCAD.SetColor(-1, colUBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                End Select
        End Select

        With udtSetting
            If .FlareDepth = 0 Then
                Select Case giGarmentType
                    Case 3
                    Case Else
                        AddLineBP(WaistLeftDart, BLDartPoint)
                End Select
                FilledCircleMarking(BLDartPoint)
                BCenterHem.X = BLDartPoint.X
                BCenterHem.Y = BackFinLength
                LegLength = LINELENGTH(BLDartPoint, BCenterHem)
                LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
                AddLineBP(BLDartPoint, BCenterHem)
            ElseIf .FlareDepth <= .LBDartLength Then
                AddLineBP(WaistLeftDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)

                BCenterHem.X = BLDartPoint.X
                BCenterHem.Y = BackFinLength
                LegLength = LINELENGTH(BLDartPoint, BCenterHem)
                LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
                AddLineBP(BLDartPoint, BCenterHem)
            Else
                AddLineBP(WaistLeftDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                ' For deep flare the dart leg drops to SideBLDartPoint0. Only its X is reset here,
                ' so its Y is the level set in the FlareDepth Select above.
                SideBLDartPoint0.X = BLDartPoint.X
                AddLineBP(BLDartPoint, SideBLDartPoint0)
                BCenterHem.X = SideBLDartPoint0.X
                BCenterHem.Y = BackFinLength
                LegLength = LINELENGTH(SideBLDartPoint0, BCenterHem)
                LinePt(SideBLDartPoint0, BCenterHem, LegLength, dAngle, BCenterHem)
                AddLineBP(SideBLDartPoint0, BCenterHem)
            End If
        End With

        Select Case udtStyle.TrainStyle
            Case 1
                CutOnTrainFlaredPrincessBack(CbHem, BCenterHem, SideBackHem, SideBLDartPoint0, SideBLDartPoint1, BSideHem)
            Case Else
                ' CbHem is reset to (-gdBodyWidth, BackFinLength) before the centre hem is drawn,
                ' replacing the point that CalcBackSkirtHemline produced.
                CbHem.X = -gdBodyWidth
                CbHem.Y = BackFinLength
                dpP1.X = CbHem.X + 0.25
                dpP1.Y = BackFinLength - 0.05
                DrawHemline(CbHem, BCenterHem)
                ' Measures the centre-back panel hem with a guide point 0.25 in and 0.05 below.
                ' It is added to the side-panel total in gdBHemline.
                gdHemLength = LENGTHOFARC(CbHem, dpP1, BCenterHem)
                gdBHemline = gdBHemline + gdHemLength
                With udtSetting
                    If .SeamAll > 0 Then
                        DrawFlaredGoredBackHemline(CbHem, WaistLeftDart, WaistRightDart, SideBLDartPoint1, BCenterHem, SideBackHem, BSideHem)
                    End If
                End With

        End Select
    Catch ex As Exception
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
    End Try
End Sub

''' <summary>
''' Draws a straight front side seam and a split hem for a waist-level piece on layer 100. FHip and
''' BHip are refreshed by GetHip. The hip guide, the hip corner and the hem are turned about
''' FUDartPoint by -dAngle, which here is the parameter, not the module field. The hem is split at
''' the dart: gdpRightDartInt1 to X = 0, and gdpLeftDartInt1 to the side.
''' </summary>
Friend Sub SheathStraightSkirtForWaist(ByRef FUDartPoint As Point2d, ByVal dAngle As Double, ByRef FSideWaist As Point2d)

    gActiveCAD.SetLayer(-1, 100)
    gActiveCAD.SetColor(-1, colUFront)

    GetWaist(FWaist, BWaist)
    GetHip(FHip, BHip)

    Dim P2 As Point2d
    ' Garment type 3 ends at -(HipDepth - RaiseWaist) and uses SeamAll as the hem allowance; for
    ' example, HipDepth 8 and RaiseWaist 1 give -7. Other types use -FinLength and HemWidth.
    Select Case giGarmentType
        Case 3
            FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
            HemAllowance = udtSetting.SeamAll
        Case Else
            HemAllowance = udtSetting.HemWidth
            FrontFinLength = -udtSetting.FinLength
    End Select
    With udtStyle
        If .WaistFit = 3 Then
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth
            SideHem.X = FSideWaist.X
            SideHem.Y = FrontFinLength
        Else
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
            SideHem.X = -FHip
            SideHem.Y = FrontFinLength
        End If
    End With

    With udtSetting
        ' The first two cases (hem above the dart end, and hem above the hip) run the same steps.
        ' The hip points are turned first. LocatePtArc then places a new guide 0.25 short of the
        ' hem length along the curve, and SideHem at the full length; FrontFinLength -7 gives 6.75
        ' and 7. The second call is handed dpP1 after the first, so the first call's result
        ' becomes its guide.
        If FrontFinLength >= -.LFDartLength Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LegLength = LINELENGTH(FUDartPoint, dpP1)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(FUDartPoint, FSideHip)
            LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)
            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength), SideHem)
            If FSideWaist.X < FSideHip.X Then
                AddLineBP(FSideWaist, SideHem)
            ElseIf Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                AddLineBP(FSideWaist, SideHem)
            Else
                AddArcBP(FSideWaist, dpP1, SideHem)
            End If
        ElseIf FrontFinLength >= -.HipDepth Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LegLength = LINELENGTH(FUDartPoint, dpP1)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(FUDartPoint, FSideHip)
            LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)
            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(FrontFinLength), SideHem)
            If FSideWaist.X < FSideHip.X Then
                AddLineBP(FSideWaist, SideHem)
            ElseIf Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                AddLineBP(FSideWaist, SideHem)
            Else
                AddArcBP(FSideWaist, dpP1, SideHem)
            End If
        Else
            ' Below the hip, the curve goes to the turned hip corner, and a straight line
            ' continues to SideHem, which has also been turned about FUDartPoint.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LegLength = LINELENGTH(FUDartPoint, dpP1)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(FUDartPoint, FSideHip)
            LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)
            If FSideWaist.X < dpP1.X Then
                AddLineBP(FSideWaist, FSideHip)
            ElseIf Math.Abs(dpP1.X - FSideWaist.X) < 0.1 Then
                AddLineBP(FSideWaist, FSideHip)
            Else
                AddArcBP(FSideWaist, dpP1, FSideHip)
            End If
            LegLength = LINELENGTH(FUDartPoint, SideHem)
            LinePt(FUDartPoint, SideHem, LegLength, -dAngle, SideHem)
            AddLineBP(FSideHip, SideHem)
        End If
    End With

    P2.X = 0#
    P2.Y = FrontFinLength
    DrawHemline(gdpRightDartInt1, P2)
    DrawHemline(gdpLeftDartInt1, SideHem)
    ' The hem length is the side part plus the centre part, measured as -FUDartPoint.X, the
    ' distance from X = 0 to the dart. With FUDartPoint.X -3.5 and a side segment of 5.25, that
    ' gives 8.75 plus gdFHemlineExt.
    gdFHemline = LINELENGTH(gdpLeftDartInt1, SideHem) + -FUDartPoint.X + gdFHemlineExt
    With udtSetting
        If .SeamAll > 0 Then
            ' The centre part's hem allowance is an L shape. It runs down HemAllowance at
            ' gdpRightDartInt1.X - SeamAll, then across to X = 0.
            dpP0.X = gdpRightDartInt1.X - .SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = gdpRightDartInt1.X - .SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemline(dpP0, dpP1)

            dpP0.X = gdpRightDartInt1.X - .SeamAll
            dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = 0#
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemline(dpP0, dpP1)

            ' These Locate calls write into gdpLeftDartInt1 and SideHem, so both shared points are
            ' moved by -SeamAll along the side hem segment, and any later reader sees the moved
            ' values. P0 and P1 then sit HemAllowance in from each end and are passed to LinePt
            ' with ±gdRAngle to close the allowance outline.
            Locate(gdpLeftDartInt1, SideHem, -.SeamAll, gdpLeftDartInt1)
            Locate(SideHem, gdpLeftDartInt1, -.SeamAll, SideHem)
            Locate(gdpLeftDartInt1, SideHem, HemAllowance, P0)
            Locate(SideHem, gdpLeftDartInt1, HemAllowance, P1)

            LinePt(gdpLeftDartInt1, P0, HemAllowance, gdRAngle, P0)
            LinePt(SideHem, P1, HemAllowance, -gdRAngle, P1)
            DrawHemline(P0, P1)
            DrawHemline(gdpLeftDartInt1, P0)
            DrawHemline(SideHem, P1)
        End If
    End With
End Sub

''' <summary>
''' Mirror of SheathStraightSkirtForWaist for the right side. The hip and hem sit at +FHip, the
''' turns use +dAngle, and the line test flips to FSideWaist.X greater. It uses the module field
''' SideHip rather than FSideHip. How the hem is split depends on FWaistStyle, and the hem allowance
''' is drawn only for style 1.
''' </summary>
Friend Sub SheathRightStraightSkirtForWaist(ByRef DartPoint As Point2d, ByVal dAngle As Double, ByRef FSideWaist As Point2d)

    gActiveCAD.SetLayer(-1, 100)
    gActiveCAD.SetColor(-1, colUFront)

    GetWaist(FWaist, BWaist)
    GetHip(FHip, BHip)

    Dim P2 As Point2d
    Select Case giGarmentType
        Case 3
            FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
            HemAllowance = udtSetting.SeamAll
        Case Else
            HemAllowance = udtSetting.HemWidth
            FrontFinLength = -udtSetting.FinLength
    End Select

    With udtStyle
        If .WaistFit = 3 Then
            SideHip.X = FSideWaist.X
            SideHip.Y = -udtSetting.HipDepth
            SideHem.X = FSideWaist.X
            SideHem.Y = FrontFinLength
        Else
            SideHip.X = FHip
            SideHip.Y = -udtSetting.HipDepth
            SideHem.X = FHip
            SideHem.Y = FrontFinLength
        End If
    End With

    With udtSetting
        If FrontFinLength >= -.LFDartLength Then
            dpP1.X = SideHip.X
            dpP1.Y = SideHip.Y + 0.25
            LegLength = LINELENGTH(DartPoint, dpP1)
            LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(DartPoint, SideHip)
            LinePt(DartPoint, SideHip, LegLength, dAngle, SideHip)
            LocatePtArc(FSideWaist, dpP1, SideHip, Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, SideHip, Math.Abs(FrontFinLength), SideHem)
            If FSideWaist.X > SideHip.X Then
                AddLineBP(FSideWaist, SideHem)
            ElseIf Math.Abs(SideHip.X - FSideWaist.X) < 0.1 Then
                AddLineBP(FSideWaist, SideHem)
            Else
                AddArcBP(FSideWaist, dpP1, SideHem)
            End If
        ElseIf FrontFinLength >= -.HipDepth Then
            dpP1.X = SideHip.X
            dpP1.Y = SideHip.Y + 0.25
            LegLength = LINELENGTH(DartPoint, dpP1)
            LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(DartPoint, SideHip)
            LinePt(DartPoint, SideHip, LegLength, dAngle, SideHip)
            LocatePtArc(FSideWaist, dpP1, SideHip, Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, SideHip, Math.Abs(FrontFinLength), SideHem)
            If FSideWaist.X > SideHip.X Then
                AddLineBP(FSideWaist, SideHem)
            ElseIf Math.Abs(SideHip.X - FSideWaist.X) < 0.1 Then
                AddLineBP(FSideWaist, SideHem)
            Else
                AddArcBP(FSideWaist, dpP1, SideHem)
            End If
        Else
            dpP1.X = SideHip.X
            dpP1.Y = SideHip.Y + 0.25
            LegLength = LINELENGTH(DartPoint, dpP1)
            LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(DartPoint, SideHip)
            LinePt(DartPoint, SideHip, LegLength, dAngle, SideHip)
            If FSideWaist.X > dpP1.X Then
                AddLineBP(FSideWaist, SideHip)
            ElseIf Math.Abs(dpP1.X - FSideWaist.X) < 0.1 Then
                AddLineBP(FSideWaist, SideHip)
            Else
                AddArcBP(FSideWaist, dpP1, SideHip)
            End If
            LegLength = LINELENGTH(DartPoint, SideHem)
            LinePt(DartPoint, SideHem, LegLength, dAngle, SideHem)
            AddLineBP(SideHip, SideHem)
        End If
    End With

    Select Case udtStyle.FWaistStyle
        Case 1    'Dart
            P2.X = 0#
            P2.Y = FrontFinLength
            DrawHemline(gdpRightDartInt1, P2)
            DrawHemline(gdpLeftDartInt1, SideHem)
            gdFHemline = LINELENGTH(gdpLeftDartInt1, SideHem) + -DartPoint.X + gdFHemlineExt

        ' Shape seams draw the side hem as a straight segment and the centre part as an arc to (0,
        ' FrontFinLength). The guide starts 0.25 along the curve from SideHem toward
        ' gdpRightDartInt1. If it lands to the right of gdpRightDartInt1 it is placed again with
        ' -0.25, and it is then raised by 0.1.
        Case 2    'Shape Seams
            P2.X = 0#
            P2.Y = FrontFinLength
            AddLineBP(gdpLeftDartInt1, SideHem)
            dpP1.X = SideHem.X - 0.25
            dpP1.Y = SideHem.Y
            LocatePtArc(gdpRightDartInt1, dpP1, SideHem, 0.25, dpP1)
            If dpP1.X > gdpRightDartInt1.X Then
                LocatePtArc(gdpRightDartInt1, dpP1, SideHem, -0.25, dpP1)
            End If
            dpP1.Y = dpP1.Y + 0.1
            AddArcBP(gdpRightDartInt1, dpP1, P2)
    End Select

    With udtSetting
        If .SeamAll > 0 Then
            Select Case udtStyle.FWaistStyle
                Case 1
                    ' The right side offsets the vertical allowance line by +SeamAll and flips the
                    ' gdRAngle signs compared with the left-side routine.
                    dpP0.X = gdpRightDartInt1.X + .SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = gdpRightDartInt1.X + .SeamAll
                    dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemline(dpP0, dpP1)

                    dpP0.X = gdpRightDartInt1.X + .SeamAll
                    dpP0.Y = FrontFinLength - HemAllowance
                    dpP1.X = 0#
                    dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemline(dpP0, dpP1)

                    Locate(gdpLeftDartInt1, SideHem, -.SeamAll, gdpLeftDartInt1)
                    Locate(SideHem, gdpLeftDartInt1, -.SeamAll, SideHem)
                    Locate(gdpLeftDartInt1, SideHem, HemAllowance, P0)
                    Locate(SideHem, gdpLeftDartInt1, HemAllowance, P1)

                    LinePt(gdpLeftDartInt1, P0, HemAllowance, -gdRAngle, P0)
                    LinePt(SideHem, P1, HemAllowance, gdRAngle, P1)
                    DrawHemline(P0, P1)
                    DrawHemline(gdpLeftDartInt1, P0)
                    DrawHemline(SideHem, P1)
            End Select
        End If
    End With

End Sub

''' <summary>
''' Draws the outer panel of a straight princess-panel front on layer 103 or 110, then hands both
''' dart lines and all hem ends to SkirtFrontPrincessPanelHemShapes. It sets FSideHip, works out
''' CenterHem and FSideHem, and derives FCenterHem, FLDartPoint and SideFLDartPoint from the two
''' dart points at LFDartLength.
''' </summary>
Friend Sub SheathPrincessPanelStraightSkirtFront(ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef SideWaistRightDart As Point2d, ByRef SideWaistLeftDart As Point2d, ByRef FUDartPoint As Point2d, ByRef SideFUDartPoint As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)

    Dim CenterHem As Point2d

    With udtStyle
        If .WaistFit = 3 Then
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = FSideWaist.X
            FSideHem.Y = 0
        Else
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
        End If
    End With

    CalcFrontSkirtHemline(CenterHem, FSideHip, FSideHem)
    FCenterHem.X = FUDartPoint.X
    FCenterHem.Y = CenterHem.Y
    FLDartPoint.X = FUDartPoint.X
    FLDartPoint.Y = -udtSetting.LFDartLength
    SideFLDartPoint.X = SideFUDartPoint.X
    SideFLDartPoint.Y = -udtSetting.LFDartLength

    ' SideFrontDartPoint takes FSideHem.Y at this point, before any side-seam branch below can
    ' reset the hem to -FinLength.
    Dim SideFrontDartPoint As Point2d
    SideFrontDartPoint.X = SideFUDartPoint.X
    SideFrontDartPoint.Y = FSideHem.Y

    Select Case giGarmentType
        Case 3
            Select Case udtStyle.ULength
                Case 4
                    gActiveCAD.SetLayer(-1, 103)
                    gActiveCAD.SetColor(-1, colUSSFront)
                Case Else
                    gActiveCAD.SetLayer(-1, 110)
                    gActiveCAD.SetColor(-1, colLSSFront)
            End Select
        Case Else
            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)
    End Select

    With udtSetting
        If FSideHem.Y >= -.LFDartLength Then
            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            ' The side hem drops to -FinLength only when the garment type is not 3 and ULength is
            ' not 4; both conditions must hold.
            If Not (giGarmentType = 3) And Not udtStyle.ULength = 4 Then FSideHem.Y = -.FinLength
            With udtStyle
                If .WaistFit = 1 Or .WaistFit = 2 Then
                    If FSideWaist.X < FSideHem.X Then
                        If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    Else
                        dpP1.X = FSideHem.X
                        dpP1.Y = FSideHem.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                Else
                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                End If
            End With
        ElseIf FSideHem.Y = -.HipDepth Then
            If Not (giGarmentType = 3) And Not udtStyle.ULength = 4 Then FSideHem.Y = -.FinLength
            With udtStyle
                If .WaistFit = 1 Or .WaistFit = 2 Then
                    If FSideWaist.X < FSideHem.X Then
                        If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    Else
                        dpP1.X = FSideHem.X
                        dpP1.Y = FSideHem.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                Else
                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                End If
            End With
        ElseIf FSideHem.Y > -.HipDepth Then
            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            ' In this case the hem is set to -FinLength with no garment or length check.
            FSideHem.Y = -.FinLength
            With udtStyle
                If .WaistFit = 1 Or .WaistFit = 2 Then
                    If FSideWaist.X < FSideHem.X Then
                        If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    Else
                        dpP1.X = FSideHem.X
                        dpP1.Y = FSideHem.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                Else
                    If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                End If
            End With
        Else
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            If Not (giGarmentType = 3) And Not udtStyle.ULength = 4 Then FSideHem.Y = -.FinLength
            With udtStyle
                If .WaistFit = 1 Or .WaistFit = 2 Then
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
            End With

            With udtStyle
                If .SsBoxPleat Then
                    DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
                Else
                    AddLineBP(FSideHip, FSideHem)
                End If
            End With
        End If
    End With

    ' The hem-shape routine receives the hem ends of all three lines: FCenterHem under the
    ' princess dart, SideFrontDartPoint under the second dart, and FSideHem at the side seam.
    SkirtFrontPrincessPanelHemShapes(CenterHem, FCenterHem, SideFrontDartPoint, WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, FLDartPoint, SideFLDartPoint, FSideHem)

End Sub

''' <summary>
''' Back version of the straight panel skirt, on layer 106 or 114. For WaistFit 3 the hem Y is
''' BackFinLength, which this method does not assign, so it holds the value last stored by another
''' routine in this module. The hip notch and a kick pleat at level 0 are included.
''' </summary>
Friend Sub SheathPrincessPanelStraightSkirtBack(ByRef BUDartPoint As Point2d, ByRef SideBUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef SideWaistRightDart As Point2d, ByRef SideWaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)

    Dim CenterHem As Point2d

    With udtStyle
        If .WaistFit = 3 Then
            BSideHip.X = BSideWaist.X
            BSideHip.Y = -udtSetting.HipDepth
            BSideHem.X = BSideWaist.X
            BSideHem.Y = BackFinLength
        Else
            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = -udtSetting.HipDepth
        End If
    End With

    CalcBackSkirtHemline(CenterHem, BSideHip, BSideHem)
    BCenterHem.X = BUDartPoint.X
    BCenterHem.Y = CenterHem.Y
    BLDartPoint.X = BUDartPoint.X
    BLDartPoint.Y = -udtSetting.LBDartLength
    SideBLDartPoint.X = SideBUDartPoint.X
    SideBLDartPoint.Y = -udtSetting.LBDartLength

    ' SideBackDartPoint captures BSideHem.Y before the branches below can reset it to -FinLength.
    Dim SideBackDartPoint As Point2d
    SideBackDartPoint.X = SideBUDartPoint.X
    SideBackDartPoint.Y = BSideHem.Y

    Select Case giGarmentType
        Case 3
            Select Case udtStyle.ULength
                Case 4
                    gActiveCAD.SetLayer(-1, 106)
                    gActiveCAD.SetColor(-1, colUSSBack)
                Case Else
                    gActiveCAD.SetLayer(-1, 114)
                    gActiveCAD.SetColor(-1, colLSSBack)
            End Select
        Case Else
            gActiveCAD.SetLayer(-1, 106)
            gActiveCAD.SetColor(-1, colUSSBack)
    End Select

    With udtSetting
        ' The first case chooses line or arc without checking WaistFit. The straight cases use
        ' BSideWaist.X greater than the hem X, as on back side 0.
        If BSideHem.Y >= -.LBDartLength Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If Not (giGarmentType = 3) And Not udtStyle.ULength = 4 Then BSideHem.Y = -.FinLength
            If BSideWaist.X > BSideHem.X Then
                AddLineBP(BSideWaist, BSideHem)
            ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                AddLineBP(BSideWaist, BSideHem)
            Else
                dpP1.X = BSideHem.X
                dpP1.Y = BSideHem.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHem)
            End If
        ElseIf BSideHem.Y = -.HipDepth Then
            If Not (giGarmentType = 3) And Not udtStyle.ULength = 4 Then BSideHem.Y = -.FinLength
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
                If Not (giGarmentType = 3) And Not udtStyle.ULength = 4 Then BSideHem.Y = -.FinLength
                If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
            End If
        ElseIf BSideHem.Y > -.HipDepth Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If Not (giGarmentType = 3) And Not udtStyle.ULength = 4 Then BSideHem.Y = -.FinLength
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
                If Not (giGarmentType = 3) And Not udtStyle.ULength = 4 Then BSideHem.Y = -.FinLength
                If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
            End If
        Else
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            If Not (giGarmentType = 3) And Not udtStyle.ULength = 4 Then BSideHem.Y = -.FinLength
            If BSideWaist.X > dpP1.X Then
                AddLineBP(BSideWaist, BSideHip)
            Else
                If udtStyle.WaistFit = 3 Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    AddArcBP(BSideWaist, dpP1, BSideHip)
                End If
            End If

            ' As in the straight princess back, a notch 0.25 toward smaller X marks the hip corner
            ' before the hip-to-hem part is drawn.
            dpP1.X = BSideHip.X - 0.25
            dpP1.Y = BSideHip.Y
            DrawNotch(BSideHip, dpP1)

            If udtStyle.SsBoxPleat Then
                DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
            Else
                AddLineBP(BSideHip, BSideHem)
            End If
        End If
    End With

    ' The kick pleat is drawn after the hem shapes, at level 0.
    SkirtBackPrincessPanelHemShapes(CenterHem, BCenterHem, SideBackDartPoint, WaistLeftDart, WaistRightDart, SideWaistRightDart, SideWaistLeftDart, BLDartPoint, SideBLDartPoint, BSideHem)
    With udtStyle
        If .BKickPleat = True Then DrawBackKickPleat(0)
    End With

End Sub

''' <summary>
''' Draws a flared princess-panel front as three pieces: the outer panel on layer 103 or 110, the
''' middle panel on 102 or 109, and the centre piece on 100 or 108. Each seam tilts by HemFlare / 5,
''' and the three straight hem segments are added together into gdFHemline. All parameters are
''' ByVal, but module fields such as FLDartPoint, SideFLDartPoint, FSideHip, FSideHem, CfHem and
''' FCenterHem are overwritten.
''' </summary>
Friend Sub SheathPrincessPanelFlaredSkirtFront(ByVal FUDartPoint As Point2d, ByVal SideFUDartPoint As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal SideWaistRightDart As Point2d, ByVal SideWaistLeftDart As Point2d, ByVal FSideWaist As Point2d, ByVal FHip As Double)

    Dim SideFLDartPoint0, SideFLDartPoint1 As Point2d
    Dim SideDartHem, SideCenterHem As Point2d
    FrontFinLength = -udtSetting.FinLength

    FLDartPoint.X = FUDartPoint.X
    FLDartPoint.Y = -udtSetting.LFDartLength
    SideFLDartPoint.X = SideFUDartPoint.X
    SideFLDartPoint.Y = -udtSetting.LFDartLength
    FSideHip.X = -FHip
    FSideHip.Y = -udtSetting.HipDepth
    FSideHem.X = -FHip
    FSideHem.Y = 0

    Select Case giGarmentType
        Case 1, 2, 4, 7
            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)
        Case 3, 8
            Select Case giComponentFlag
                Case 1, 2, 3
                    gActiveCAD.SetLayer(-1, 103)
                    gActiveCAD.SetColor(-1, colUSSFront)
                Case 5
                    gActiveCAD.SetLayer(-1, 110)
                    gActiveCAD.SetColor(-1, colLSSFront)
            End Select
    End Select

    CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

    ' SideFrontHem starts below the second dart at FrontFinLength, and SideDartHem starts at the
    ' worked-out side hem level. The outer panel's dart leg ends at SideDartHem.
    SideFrontHem.X = SideFLDartPoint.X
    SideFrontHem.Y = FrontFinLength
    SideDartHem.X = SideFUDartPoint.X
    SideDartHem.Y = FSideHem.Y
    With udtSetting
        Select Case .FlareDepth
            Case 0
                SideFLDartPoint0.X = SideFLDartPoint.X
                SideFLDartPoint0.Y = SideFLDartPoint.Y
                SideFLDartPoint1.X = FSideWaist.X
                SideFLDartPoint1.Y = FSideWaist.Y
                dpP1.X = FSideWaist.X
                dpP1.Y = SideDartHem.Y
                ' With HemFlare / 5 per seam, HemFlare 5 hands 1 to INCHtoRAD. The angle is
                ' measured against a vertical from the waist down to the hem level.
                dAngle = INCHtoRAD(FSideWaist, dpP1, .HemFlare / 5)

                Select Case giGarmentType
                    Case 3
                    Case Else
                        AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                End Select
                FilledRectangleMarking(SideFLDartPoint)

                LegLength = LINELENGTH(FSideHem, FSideWaist)
                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                If Not FSideWaist.Y = FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                LegLength = LINELENGTH(SideFLDartPoint0, SideDartHem)
                LinePt(SideFLDartPoint0, SideDartHem, LegLength, dAngle, SideDartHem)
                ' After the tilt, SideDartHem's Y is set back to FSideHem.Y, so both ends of the
                ' outer panel's hem share the same level.
                SideDartHem.Y = FSideHem.Y
                AddLineBP(SideFLDartPoint0, SideDartHem)
            Case Is < .HipDepth
                SideFLDartPoint0.X = SideFLDartPoint.X
                SideFLDartPoint0.Y = SideFLDartPoint.Y

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, .FlareDepth, SideFLDartPoint1)
                dpP1.X = SideFLDartPoint1.X
                dpP1.Y = SideFLDartPoint1.Y + 0.25
                AddArcBP(FSideWaist, dpP1, SideFLDartPoint1)

                dpP1.X = SideFLDartPoint1.X
                dpP1.Y = SideDartHem.Y
                dAngle = INCHtoRAD(SideFLDartPoint1, dpP1, .HemFlare / 5)
                LegLength = LINELENGTH(SideFLDartPoint1, dpP1)
                LinePt(SideFLDartPoint1, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideFLDartPoint1, FSideHem)

                If .FlareDepth >= .LFDartLength Then
                    SideFLDartPoint0.X = SideFLDartPoint.X
                    SideFLDartPoint0.Y = SideFLDartPoint.Y
                    LegLength = LINELENGTH(SideFLDartPoint0, SideDartHem)
                    LinePt(SideFLDartPoint0, SideDartHem, LegLength, dAngle, SideDartHem)
                    SideDartHem.Y = FSideHem.Y
                    Select Case giGarmentType
                        Case 3
                        Case Else
                            AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                    End Select
                    AddLineBP(SideFLDartPoint0, SideDartHem)
                    FilledRectangleMarking(SideFLDartPoint)
                Else
                    SideFLDartPoint0.X = SideFLDartPoint.X
                    SideFLDartPoint0.Y = SideFLDartPoint.Y
                    LegLength = LINELENGTH(SideFLDartPoint0, SideDartHem)
                    LinePt(SideFLDartPoint0, SideDartHem, LegLength, dAngle, SideDartHem)
                    SideDartHem.Y = FSideHem.Y
                    Select Case giGarmentType
                        Case 3
                        Case Else
                            AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                    End Select
                    AddLineBP(SideFLDartPoint0, SideDartHem)
                    FilledRectangleMarking(SideFLDartPoint)
                End If
            Case .HipDepth
                SideFLDartPoint0.X = SideFLDartPoint.X
                SideFLDartPoint0.Y = -.LFDartLength

                SideFLDartPoint1.X = FSideHip.X
                SideFLDartPoint1.Y = FSideHip.Y

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)

                dpP1.X = SideFLDartPoint1.X
                dpP1.Y = SideDartHem.Y
                dAngle = INCHtoRAD(SideFLDartPoint1, dpP1, .HemFlare / 5)

                LegLength = LINELENGTH(SideFLDartPoint1, dpP1)
                LinePt(SideFLDartPoint1, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideFLDartPoint1, FSideHem)

                If .FlareDepth >= .LFDartLength Then
                    SideFLDartPoint0.Y = FSideHip.Y
                    LegLength = LINELENGTH(SideFLDartPoint0, SideDartHem)
                    LinePt(SideFLDartPoint0, SideDartHem, LegLength, dAngle, SideDartHem)
                    SideDartHem.Y = FSideHem.Y
                    Select Case giGarmentType
                        Case 3
                        Case Else
                            AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                    End Select
                    AddLineBP(SideFLDartPoint, SideFLDartPoint0)
                    AddLineBP(SideFLDartPoint0, SideDartHem)
                    FilledRectangleMarking(SideFLDartPoint)
                Else
                    SideFLDartPoint0.Y = SideFLDartPoint.Y
                    LegLength = LINELENGTH(SideFLDartPoint0, SideDartHem)
                    LinePt(SideFLDartPoint0, SideDartHem, LegLength, dAngle, SideDartHem)
                    SideDartHem.Y = FSideHem.Y
                    Select Case giGarmentType
                        Case 3
                        Case Else
                            AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                    End Select
                    AddLineBP(SideFLDartPoint0, SideDartHem)
                    FilledRectangleMarking(SideFLDartPoint)
                End If
            Case Is > .HipDepth
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                Locate(FSideHip, FSideHem, .FlareDepth - .HipDepth, SideFLDartPoint1)
                AddLineBP(FSideHip, SideFLDartPoint1)

                dpP1.X = SideFLDartPoint1.X
                dpP1.Y = SideDartHem.Y
                dAngle = INCHtoRAD(SideFLDartPoint1, dpP1, .HemFlare / 5)

                LegLength = LINELENGTH(SideFLDartPoint1, dpP1)
                LinePt(SideFLDartPoint1, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideFLDartPoint1, FSideHem)
                AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                FilledRectangleMarking(SideFLDartPoint)

                SideFLDartPoint0.X = SideFLDartPoint.X
                SideFLDartPoint0.Y = SideFLDartPoint1.Y
                AddLineBP(SideFLDartPoint, SideFLDartPoint0)

                LegLength = LINELENGTH(SideFLDartPoint0, SideDartHem)
                LinePt(SideFLDartPoint0, SideDartHem, LegLength, dAngle, SideDartHem)
                SideDartHem.Y = FSideHem.Y
                AddLineBP(SideFLDartPoint0, SideDartHem)
        End Select
    End With

    ' FrontDartPoint keeps the lower point of the second dart from the outer panel. It is passed
    ' later to the seam-allowance hemline routine.
    Dim FrontDartPoint As Point2d
    FrontDartPoint.X = SideFLDartPoint0.X
    FrontDartPoint.Y = SideFLDartPoint0.Y

    ' The outer panel's hem is a straight line, and its length is kept in LegLength0 for the
    ' total.
    DrawHemline(FSideHem, SideDartHem)
    Dim LegLength0 As Double = LINELENGTH(FSideHem, SideDartHem)
    Select Case giGarmentType
        Case 1, 2, 4, 7
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
        Case 3, 8
            Select Case giComponentFlag
                Case 1, 2, 3
                    gActiveCAD.SetLayer(-1, 102)
                    gActiveCAD.SetColor(-1, colUSFront)
                Case 5
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
            End Select
    End Select

    ' Second piece, the middle panel between the second dart and the princess dart. Its hem runs
    ' from SideCenterHem below the second dart to SideFrontHem below FLDartPoint.
    SideFrontHem.X = FLDartPoint.X
    SideFrontHem.Y = FrontFinLength
    SideCenterHem.X = SideFUDartPoint.X
    SideCenterHem.Y = FSideHem.Y
    With udtSetting
        If .FlareDepth = 0 Then
            SideFLDartPoint0.X = FLDartPoint.X
            SideFLDartPoint0.Y = FLDartPoint.Y
            SideFLDartPoint1.X = SideFLDartPoint.X
            SideFLDartPoint1.Y = SideFLDartPoint.Y
            dpP1.X = SideFLDartPoint.X
            dpP1.Y = SideCenterHem.Y
            dAngle = INCHtoRAD(SideFLDartPoint, dpP1, .HemFlare / 5)

            Select Case giGarmentType
                Case 3
                Case Else
                    AddLineBP(SideWaistRightDart, SideFLDartPoint)
            End Select
            Select Case giGarmentType
                Case 3
                Case Else
                    AddLineBP(WaistLeftDart, FLDartPoint)
            End Select
            FilledRectangleMarking(FLDartPoint)
            FilledRectangleMarking(SideFLDartPoint)

            LegLength = LINELENGTH(SideCenterHem, SideFLDartPoint)
            LinePt(SideFLDartPoint, SideCenterHem, LegLength, -dAngle, SideCenterHem)
            AddLineBP(SideFLDartPoint, SideCenterHem)
            LegLength = LINELENGTH(SideFLDartPoint0, SideFrontHem)
            LinePt(SideFLDartPoint0, SideFrontHem, LegLength, dAngle, SideFrontHem)
            SideFrontHem.Y = SideCenterHem.Y
            AddLineBP(SideFLDartPoint0, SideFrontHem)
        ' Here SideFLDartPoint0.Y takes SideFLDartPoint1.Y from the outer panel, so each dart line
        ' drops to the level where the outer side seam began to flare. SideFLDartPoint1 is then
        ' reassigned to -FlareDepth.
        ElseIf .FlareDepth >= .LFDartLength Then
            SideFLDartPoint0.X = SideFLDartPoint.X
            SideFLDartPoint0.Y = SideFLDartPoint1.Y

            SideFLDartPoint1.X = SideFLDartPoint.X
            SideFLDartPoint1.Y = -.FlareDepth
            AddLineBP(SideWaistRightDart, SideFLDartPoint)
            AddLineBP(SideFLDartPoint, SideFLDartPoint0)
            LegLength = LINELENGTH(SideFLDartPoint0, SideCenterHem)
            LinePt(SideFLDartPoint0, SideCenterHem, LegLength, -dAngle, SideCenterHem)
            AddLineBP(SideFLDartPoint0, SideCenterHem)

            SideFLDartPoint0.X = FLDartPoint.X
            SideFLDartPoint0.Y = SideFLDartPoint1.Y
            LegLength = LINELENGTH(SideFLDartPoint0, SideFrontHem)
            LinePt(SideFLDartPoint0, SideFrontHem, LegLength, dAngle, SideFrontHem)
            SideFrontHem.Y = SideCenterHem.Y
            Select Case giGarmentType
                Case 3
                Case Else
                    AddLineBP(WaistLeftDart, FLDartPoint)
            End Select
            AddLineBP(FLDartPoint, SideFLDartPoint0)
            AddLineBP(SideFLDartPoint0, SideFrontHem)
            FilledRectangleMarking(FLDartPoint)
            FilledRectangleMarking(SideFLDartPoint)
        Else
            SideFLDartPoint0.X = SideFLDartPoint.X
            SideFLDartPoint0.Y = SideFLDartPoint.Y

            SideFLDartPoint1.X = SideFLDartPoint.X
            SideFLDartPoint1.Y = SideFLDartPoint.Y

            AddLineBP(SideWaistRightDart, SideFLDartPoint)
            LegLength = LINELENGTH(SideFLDartPoint0, SideCenterHem)
            LinePt(SideFLDartPoint0, SideCenterHem, LegLength, -dAngle, SideCenterHem)
            AddLineBP(SideFLDartPoint0, SideCenterHem)

            SideFLDartPoint0.X = FLDartPoint.X
            SideFLDartPoint0.Y = FLDartPoint.Y
            AddLineBP(FLDartPoint, WaistLeftDart)
            AddLineBP(FLDartPoint, SideFLDartPoint0)
            LegLength = LINELENGTH(SideFLDartPoint0, SideFrontHem)
            LinePt(SideFLDartPoint0, SideFrontHem, LegLength, dAngle, SideFrontHem)
            SideFrontHem.Y = SideCenterHem.Y
            AddLineBP(SideFLDartPoint0, SideFrontHem)
            FilledRectangleMarking(FLDartPoint)
            FilledRectangleMarking(SideFLDartPoint)
        End If
    End With

    DrawHemline(SideCenterHem, SideFrontHem)
    Dim LegLength1 As Double = LINELENGTH(SideCenterHem, SideFrontHem)

    Select Case giGarmentType
        Case 1, 2, 4, 7
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
        Case 3, 8
            Select Case giComponentFlag
                Case 1, 2, 3
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)
                Case 5
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
            End Select
    End Select

    ' Third piece, the centre front. It follows the same three FlareDepth cases as the flared
    ' princess front, with dAngle from the middle panel, and FCenterHem.Y is forced back to
    ' FrontFinLength after the tilt.
    If udtSetting.FlareDepth = 0 Then
        Select Case giGarmentType
            Case 3
            Case Else
                AddLineBP(WaistRightDart, FLDartPoint)
        End Select
        FilledRectangleMarking(FLDartPoint)
        FCenterHem.X = FLDartPoint.X
        FCenterHem.Y = FrontFinLength
        LegLength = LINELENGTH(FLDartPoint, FCenterHem)
        LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
        FCenterHem.Y = FrontFinLength
        AddLineBP(FLDartPoint, FCenterHem)
    ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
        Select Case giGarmentType
            Case 3
            Case Else
                AddLineBP(WaistRightDart, FLDartPoint)
        End Select
        FilledRectangleMarking(FLDartPoint)
        FCenterHem.X = FLDartPoint.X
        FCenterHem.Y = FrontFinLength
        LegLength = LINELENGTH(FLDartPoint, FCenterHem)
        LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
        FCenterHem.Y = FrontFinLength
        AddLineBP(FLDartPoint, FCenterHem)
    Else
        Select Case giGarmentType
            Case 3
            Case Else
                AddLineBP(WaistRightDart, FLDartPoint)
        End Select
        FilledRectangleMarking(FLDartPoint)
        AddLineBP(FLDartPoint, SideFLDartPoint0)
        FCenterHem.X = SideFLDartPoint0.X
        FCenterHem.Y = FrontFinLength
        LegLength = LINELENGTH(SideFLDartPoint0, FCenterHem)
        LinePt(SideFLDartPoint0, FCenterHem, LegLength, -dAngle, FCenterHem)
        FCenterHem.Y = FrontFinLength
        AddLineBP(SideFLDartPoint0, FCenterHem)
    End If

    DrawHemline(CfHem, FCenterHem)
    ' The total front hem is the centre segment plus the outer panel (LegLength0) plus the middle
    ' panel (LegLength1) plus gdFHemlineExt; for example, 3 + 4 + 5 + 0.5 = 12.5.
    gdFHemline = LINELENGTH(CfHem, FCenterHem) + LegLength0 + LegLength1 + gdFHemlineExt
    With udtSetting
        If .SeamAll > 0 Then
            DrawFlaredPrincessPanelFrontHemline(CfHem, FLDartPoint, FLDartPoint, SideFLDartPoint1, FrontDartPoint, FCenterHem, SideFrontHem, FSideHem, SideCenterHem, SideDartHem)
        End If
    End With

End Sub

''' <summary>
''' Back version of the flared panel skirt. It uses the same three pieces on layers 106/114, 105/113
''' and 104/112, circle markings on the outer panel's dart, and tilt signs opposite to the front.
''' CbHem is set to (-gdBodyWidth, BackFinLength) before the centre hem is drawn.
''' </summary>
Friend Sub SheathPrincessPanelFlaredSkirtBack(ByVal BUDartPoint As Point2d, ByVal SideBUDartPoint As Point2d, ByVal WaistLeftDart As Point2d, ByVal WaistRightDart As Point2d, ByVal SideWaistRightDart As Point2d, ByVal SideWaistLeftDart As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)

    Dim SideBLDartPoint0, SideBLDartPoint1 As Point2d
    Dim SideDartHem, SideCenterHem As Point2d
    BackFinLength = -udtSetting.FinLength

    BLDartPoint.X = BUDartPoint.X
    BLDartPoint.Y = -udtSetting.LBDartLength
    SideBLDartPoint.X = SideBUDartPoint.X
    SideBLDartPoint.Y = -udtSetting.LBDartLength

    BSideHip.X = -(gdBodyWidth - BHip)
    BSideHip.Y = -udtSetting.HipDepth

    Select Case giGarmentType
        Case 2, 4, 7
            gActiveCAD.SetLayer(-1, 106)
            gActiveCAD.SetColor(-1, colUSSBack)
        Case 3, 8
            Select Case giComponentFlag
                Case 1, 2, 3
                    gActiveCAD.SetLayer(-1, 106)
                    gActiveCAD.SetColor(-1, colUSSBack)
                Case 5
                    gActiveCAD.SetLayer(-1, 114)
                    gActiveCAD.SetColor(-1, colLSSBack)
            End Select
    End Select

    CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
    SideBackHem.X = SideBLDartPoint.X
    SideBackHem.Y = BackFinLength

    ' SideDartHem starts below the second dart at the side hem level from CalcBackSkirtHemline;
    ' the outer panel's dart leg ends there.
    SideDartHem.X = SideBUDartPoint.X
    SideDartHem.Y = BSideHem.Y
    With udtSetting

        Select Case .FlareDepth
            Case 0
                SideBLDartPoint0.X = SideBLDartPoint.X
                SideBLDartPoint0.Y = SideBLDartPoint.Y
                SideBLDartPoint1.X = BSideWaist.X
                SideBLDartPoint1.Y = BSideWaist.Y

                dpP1.X = BSideWaist.X
                dpP1.Y = SideBackHem.Y
                dAngle = INCHtoRAD(BSideWaist, dpP1, .HemFlare / 5)

                Select Case giGarmentType
                    Case 3
                    Case Else
                        AddLineBP(SideWaistRightDart, SideBLDartPoint)
                End Select
                FilledCircleMarking(SideBLDartPoint)

                LegLength = LINELENGTH(BSideHem, BSideWaist)
                LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                If Not BSideWaist.Y = BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)

                LegLength = LINELENGTH(SideBLDartPoint0, SideDartHem)
                LinePt(SideBLDartPoint0, SideDartHem, LegLength, -dAngle, SideDartHem)
                AddLineBP(SideBLDartPoint0, SideDartHem)

            Case Is < .HipDepth
                SideBLDartPoint0.X = SideBLDartPoint.X
                SideBLDartPoint0.Y = SideBLDartPoint.Y
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25

                LocatePtArc(BSideWaist, dpP1, BSideHip, .FlareDepth, SideBLDartPoint1)
                dpP1.X = SideBLDartPoint1.X
                dpP1.Y = SideBLDartPoint1.Y + 0.25
                AddArcBP(BSideWaist, dpP1, SideBLDartPoint1)

                dpP1.X = SideBLDartPoint1.X
                dpP1.Y = SideDartHem.Y
                dAngle = INCHtoRAD(SideBLDartPoint1, dpP1, .HemFlare / 5)
                LegLength = LINELENGTH(SideBLDartPoint1, dpP1)
                LinePt(SideBLDartPoint1, dpP1, LegLength, dAngle, BSideHem)
                AddLineBP(SideBLDartPoint1, BSideHem)

                If .FlareDepth >= .LBDartLength Then
                    SideBLDartPoint0.X = SideBLDartPoint.X
                    SideBLDartPoint0.Y = SideBLDartPoint.Y
                    LegLength = LINELENGTH(SideBLDartPoint0, SideDartHem)
                    LinePt(SideBLDartPoint0, SideDartHem, LegLength, -dAngle, SideDartHem)
                    Select Case giGarmentType
                        Case 3
                        Case Else
                            AddLineBP(SideWaistRightDart, SideBLDartPoint)
                    End Select
                    AddLineBP(SideBLDartPoint0, SideDartHem)
                    FilledCircleMarking(SideBLDartPoint)

                Else
                    SideBLDartPoint0.X = SideBLDartPoint.X
                    SideBLDartPoint0.Y = SideBLDartPoint.Y
                    LegLength = LINELENGTH(SideBLDartPoint0, SideDartHem)
                    LinePt(SideBLDartPoint0, SideDartHem, LegLength, -dAngle, SideDartHem)
                    AddLineBP(SideWaistRightDart, SideBLDartPoint)
                    AddLineBP(SideBLDartPoint0, SideDartHem)
                    FilledCircleMarking(SideBLDartPoint)
                End If
            Case .HipDepth
                SideBLDartPoint0.X = SideBLDartPoint.X
                SideBLDartPoint0.Y = -.LBDartLength

                SideBLDartPoint1.X = BSideHip.X
                SideBLDartPoint1.Y = BSideHip.Y

                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)

                dpP1.X = SideBLDartPoint1.X
                dpP1.Y = SideDartHem.Y
                dAngle = INCHtoRAD(BSideHip, dpP1, .HemFlare / 5)

                LegLength = LINELENGTH(SideBLDartPoint1, dpP1)
                LinePt(SideBLDartPoint1, dpP1, LegLength, dAngle, BSideHem)
                AddLineBP(BSideHip, BSideHem)

                If .FlareDepth >= .LBDartLength Then
                    SideBLDartPoint0.Y = BSideHip.Y
                    LegLength = LINELENGTH(SideBLDartPoint0, SideDartHem)
                    LinePt(SideBLDartPoint0, SideDartHem, LegLength, -dAngle, SideDartHem)
                    SideDartHem.Y = BSideHem.Y
                    Select Case giGarmentType
                        Case 3
                        Case Else
                            AddLineBP(SideWaistRightDart, SideBLDartPoint)
                    End Select
                    AddLineBP(SideBLDartPoint, SideBLDartPoint0)
                    AddLineBP(SideBLDartPoint0, SideDartHem)
                    FilledCircleMarking(SideBLDartPoint)
                Else
                    SideBLDartPoint0.Y = SideBLDartPoint.Y
                    LegLength = LINELENGTH(SideBLDartPoint0, SideDartHem)
                    LinePt(SideBLDartPoint0, SideDartHem, LegLength, -dAngle, SideDartHem)
                    SideDartHem.Y = BSideHem.Y
                    Select Case giGarmentType
                        Case 3
                        Case Else
                            AddLineBP(SideWaistRightDart, SideBLDartPoint)
                    End Select
                    AddLineBP(SideBLDartPoint0, SideDartHem)
                    FilledCircleMarking(SideBLDartPoint)
                End If
            Case Is > .HipDepth
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)
                Locate(BSideHip, BSideHem, .FlareDepth - .HipDepth, SideBLDartPoint1)
                AddLineBP(BSideHip, SideBLDartPoint1)

                dpP1.X = SideBLDartPoint1.X
                dpP1.Y = SideDartHem.Y
                dAngle = INCHtoRAD(SideBLDartPoint1, dpP1, .HemFlare / 5)

                LegLength = LINELENGTH(SideBLDartPoint1, dpP1)
                LinePt(SideBLDartPoint1, dpP1, LegLength, dAngle, BSideHem)
                AddLineBP(SideBLDartPoint1, BSideHem)
                AddLineBP(SideWaistRightDart, SideBLDartPoint)
                FilledCircleMarking(SideBLDartPoint)

                SideBLDartPoint0.X = SideBLDartPoint.X
                SideBLDartPoint0.Y = SideBLDartPoint1.Y
                AddLineBP(SideBLDartPoint, SideBLDartPoint0)

                LegLength = LINELENGTH(SideBLDartPoint0, SideDartHem)
                LinePt(SideBLDartPoint0, SideDartHem, LegLength, -dAngle, SideDartHem)
                SideDartHem.Y = BSideHem.Y
                AddLineBP(SideBLDartPoint0, SideDartHem)
        End Select
    End With

    ' BackDartPoint keeps the outer panel's lower dart point for the seam-allowance hemline call
    ' at the end.
    Dim BackDartPoint As Point2d
    BackDartPoint.X = SideBLDartPoint0.X
    BackDartPoint.Y = SideBLDartPoint0.Y

    ' The outer panel's hem is straight, and its length is kept in LegLength0 for the back total.
    DrawHemline(BSideHem, SideDartHem)
    Dim LegLength0 As Double = LINELENGTH(BSideHem, SideDartHem)
    Select Case giGarmentType
        Case 2, 4, 7
            gActiveCAD.SetLayer(-1, 105)
            gActiveCAD.SetColor(-1, colUSBack)
        Case 3, 8
            Select Case giComponentFlag
                Case 1, 2, 3
                    gActiveCAD.SetLayer(-1, 105)
                    gActiveCAD.SetColor(-1, colUSBack)
                Case 5
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
            End Select
    End Select

    ' The middle panel's hem runs from SideCenterHem below the second dart to SideBackHem below
    ' BLDartPoint, both at the side hem level after the tilt.
    SideBackHem.X = BLDartPoint.X
    SideBackHem.Y = BackFinLength
    SideCenterHem.X = SideBUDartPoint.X
    SideCenterHem.Y = BSideHem.Y

    With udtSetting
        If .FlareDepth = 0 Then
            SideBLDartPoint0.X = BLDartPoint.X
            SideBLDartPoint0.Y = BLDartPoint.Y
            SideBLDartPoint1.X = SideBLDartPoint.X
            SideBLDartPoint1.Y = SideBLDartPoint.Y
            dpP1.X = SideBLDartPoint.X
            dpP1.Y = SideCenterHem.Y
            dAngle = INCHtoRAD(SideBLDartPoint, dpP1, .HemFlare / 5)

            Select Case giGarmentType
                Case 3
                Case Else
                    AddLineBP(WaistRightDart, BLDartPoint)
            End Select
            Select Case giGarmentType
                Case 3
                Case Else
                    AddLineBP(SideWaistLeftDart, SideBLDartPoint)
            End Select
            FilledCircleMarking(BLDartPoint)
            FilledCircleMarking(SideBLDartPoint)

            LegLength = LINELENGTH(SideCenterHem, SideBLDartPoint)
            LinePt(SideBLDartPoint, SideCenterHem, LegLength, dAngle, SideCenterHem)
            AddLineBP(SideBLDartPoint, SideCenterHem)
            LegLength = LINELENGTH(SideBLDartPoint0, SideBackHem)
            LinePt(SideBLDartPoint0, SideBackHem, LegLength, -dAngle, SideBackHem)
            SideBackHem.Y = SideCenterHem.Y
            AddLineBP(SideBLDartPoint0, SideBackHem)

        ' As on the front, SideBLDartPoint0.Y takes SideBLDartPoint1.Y from the outer panel before
        ' SideBLDartPoint1 is reassigned to -FlareDepth, so this block must run after the first
        ' Select.
        ElseIf .FlareDepth >= .LBDartLength Then
            SideBLDartPoint0.X = SideBLDartPoint.X
            SideBLDartPoint0.Y = SideBLDartPoint1.Y

            SideBLDartPoint1.X = SideBLDartPoint.X
            SideBLDartPoint1.Y = -.FlareDepth
            AddLineBP(SideWaistLeftDart, SideBLDartPoint)
            AddLineBP(SideBLDartPoint, SideBLDartPoint0)
            LegLength = LINELENGTH(SideBLDartPoint0, SideCenterHem)
            LinePt(SideBLDartPoint0, SideCenterHem, LegLength, dAngle, SideCenterHem)
            AddLineBP(SideBLDartPoint0, SideCenterHem)

            SideBLDartPoint0.X = BLDartPoint.X
            SideBLDartPoint0.Y = SideBLDartPoint1.Y
            LegLength = LINELENGTH(SideBLDartPoint0, SideBackHem)
            LinePt(SideBLDartPoint0, SideBackHem, LegLength, -dAngle, SideBackHem)
            SideBackHem.Y = SideCenterHem.Y
            Select Case giGarmentType
                Case 3
                Case Else
                    AddLineBP(WaistRightDart, BLDartPoint)
            End Select
            AddLineBP(BLDartPoint, SideBLDartPoint0)
            AddLineBP(SideBLDartPoint0, SideBackHem)
            FilledRectangleMarking(BLDartPoint)
            FilledRectangleMarking(SideBLDartPoint)
        Else
            SideBLDartPoint0.X = SideBLDartPoint.X
            SideBLDartPoint0.Y = SideBLDartPoint.Y

            SideBLDartPoint1.X = SideBLDartPoint.X
            SideBLDartPoint1.Y = SideBLDartPoint.Y

            AddLineBP(SideWaistLeftDart, SideBLDartPoint)
            LegLength = LINELENGTH(SideBLDartPoint0, SideCenterHem)
            LinePt(SideBLDartPoint0, SideCenterHem, LegLength, dAngle, SideCenterHem)
            AddLineBP(SideBLDartPoint0, SideCenterHem)

            SideBLDartPoint0.X = BLDartPoint.X
            SideBLDartPoint0.Y = BLDartPoint.Y
            AddLineBP(BLDartPoint, WaistRightDart)
            AddLineBP(BLDartPoint, SideBLDartPoint0)
            LegLength = LINELENGTH(SideBLDartPoint0, SideBackHem)
            LinePt(SideBLDartPoint0, SideBackHem, LegLength, -dAngle, SideBackHem)
            SideBackHem.Y = SideCenterHem.Y
            AddLineBP(SideBLDartPoint0, SideBackHem)
            FilledRectangleMarking(BLDartPoint)
            FilledRectangleMarking(SideBLDartPoint)
        End If
    End With

    DrawHemline(SideCenterHem, SideBackHem)
    Dim LegLength1 As Double = LINELENGTH(SideCenterHem, SideBackHem)

    Select Case giGarmentType
        Case 2, 4, 7
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
        Case 3, 8
            Select Case giComponentFlag
                Case 1, 2, 3
                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                Case 5
                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
            End Select
    End Select

    If udtSetting.FlareDepth = 0 Then
        Select Case giGarmentType
            Case 3
            Case Else
                AddLineBP(WaistLeftDart, BLDartPoint)
        End Select
        FilledCircleMarking(BLDartPoint)
        BCenterHem.X = BLDartPoint.X
        BCenterHem.Y = BackFinLength
        LegLength = LINELENGTH(BLDartPoint, BCenterHem)
        LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
        BCenterHem.Y = BackFinLength
        AddLineBP(BLDartPoint, BCenterHem)
    ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
        AddLineBP(WaistLeftDart, BLDartPoint)
        FilledCircleMarking(BLDartPoint)
        BCenterHem.X = BLDartPoint.X
        BCenterHem.Y = BackFinLength
        LegLength = LINELENGTH(BLDartPoint, BCenterHem)
        LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
        BCenterHem.Y = BackFinLength
        AddLineBP(BLDartPoint, BCenterHem)
    Else
        AddLineBP(WaistLeftDart, BLDartPoint)
        FilledCircleMarking(BLDartPoint)
        SideBLDartPoint0.X = BLDartPoint.X
        AddLineBP(BLDartPoint, SideBLDartPoint0)
        BCenterHem.X = SideBLDartPoint0.X
        BCenterHem.Y = BackFinLength
        LegLength = LINELENGTH(SideBLDartPoint0, BCenterHem)
        LinePt(SideBLDartPoint0, BCenterHem, LegLength, dAngle, BCenterHem)
        BCenterHem.Y = BackFinLength
        AddLineBP(SideBLDartPoint0, BCenterHem)
    End If

    ' The centre back hem is drawn from X = -gdBodyWidth at BackFinLength to BCenterHem, which was
    ' forced back to BackFinLength after its tilt.
    CbHem.X = -gdBodyWidth
    CbHem.Y = BackFinLength
    DrawHemline(CbHem, BCenterHem)
    ' The total back hem is the centre segment plus the outer panel (LegLength0) plus the middle
    ' panel (LegLength1) plus gdBHemlineExt.
    gdBHemline = LINELENGTH(CbHem, BCenterHem) + LegLength0 + LegLength1 + gdBHemlineExt
    With udtSetting
        If .SeamAll > 0 Then
            DrawFlaredPrincessPanelBackHemline(CbHem, BLDartPoint, BLDartPoint, SideBLDartPoint1, BackDartPoint, BCenterHem, SideBackHem, BSideHem, SideCenterHem, SideDartHem)
        End If
    End With

End Sub

End Module
