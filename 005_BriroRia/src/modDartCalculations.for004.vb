' modDartCalculations routines of modDartCalculations.vb that 004 also compile (linked).

Partial Module modDartCalculations

    '...CALC FRONT DART VALUES, ADJUST SIDEWAIST FOR PROPER SWING ON SIDE DARTS;Note dartpoints are symetric
    Friend Sub CalcEmpireFrontDarts(ByVal FArmDepth As Point2d, ByVal FUDartPoint As Point2d, _
        ByVal FrontFinLength As Double, ByVal FWaist As Double, ByVal FHip As Double, _
        ByRef FSideWaist As Point2d)

        ' Gets the dart width from waist and hip and stores it in the module-level FWDart, which
        ' decides below whether the dart has two separate legs or collapses to one line. Results
        ' go to the shared gdp globals, not back to the caller, except FSideWaist, which is ByRef.
        FWDart = GetFrontDartWidth(FWaist, FHip)

        ' For ULength 2 or 3, SAPF and dpP0 share Y = FrontFinLength, so they define a horizontal
        ' line at the finish length. FindInt receives it with the armdepth-to-side-waist line and
        ' writes its result back into FSideWaist.
        If udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Dim SAPF As Point2d
            SAPF.X = 0
            SAPF.Y = FrontFinLength

            dpP0.X = -20
            dpP0.Y = FrontFinLength
            FindInt(FArmDepth, FSideWaist, SAPF, dpP0, FSideWaist)
        End If

        ' The width is split evenly around the dart point's X. Example: FUDartPoint.X = -3 and
        ' FWDart = 1 give a left leg at -3.5 and a right leg at -2.5, both at Y = 0.
        If FWDart > 0 Then
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0

            ' Each leg end is passed to Locate with the dart point and FrontFinLength, and the
            ' result is written back into the same variable, so the order of the two calls does
            ' not matter.
            If udtStyle.ULength = 3 Or udtStyle.ULength = 2 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If
        Else
            WaistLeftDart.X = FUDartPoint.X
            WaistRightDart.X = FUDartPoint.X
        End If

        ' All three Y values are forced to FrontFinLength whichever branch ran, which overrides
        ' any Y that Locate produced.
        FSideWaist.Y = FrontFinLength
        WaistRightDart.Y = FrontFinLength
        WaistLeftDart.Y = FrontFinLength

        ' Side 0 copies the points as they are. Side 1 negates X to mirror them, so X = -4 becomes
        ' 4. Any other value leaves the global dart points unchanged.
        Select Case giFBodySide
            Case 0
                gdpFSideWaist.X = FSideWaist.X : gdpFSideWaist.Y = FSideWaist.Y
                gdpEmpireFRDart.X = WaistRightDart.X : gdpEmpireFRDart.Y = WaistRightDart.Y
                gdpEmpireFLDart.X = WaistLeftDart.X : gdpEmpireFLDart.Y = WaistLeftDart.Y

            Case 1
                gdpFSideWaist.X = -FSideWaist.X : gdpFSideWaist.Y = FSideWaist.Y
                gdpEmpireFRDart.X = -WaistRightDart.X : gdpEmpireFRDart.Y = WaistRightDart.Y
                gdpEmpireFLDart.X = -WaistLeftDart.X : gdpEmpireFLDart.Y = WaistLeftDart.Y
        End Select
    End Sub

    ''' <summary>
    ''' Follows the front routine step for step, but anchors the horizontal line at -gdBodyWidth and
    ''' has no body-side mirroring.
    ''' </summary>
    Friend Sub CalcEmpireBackDarts(ByVal BArmDepth As Point2d, ByVal BUDartPoint As Point2d, _
        ByVal BackFinLength As Double, ByVal BWaist As Double, ByVal BHip As Double, _
        ByRef BSideWaist As Point2d)

        BWDart = GetBackDartWidth(BWaist, BHip)

        If udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Dim SAPB As Point2d
            SAPB.X = -gdBodyWidth
            SAPB.Y = BackFinLength
            dpP0.X = -20
            dpP0.Y = BackFinLength
            FindInt(BArmDepth, BSideWaist, SAPB, dpP0, BSideWaist)
        End If

        If BWDart > 0 Then
            WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
            WaistRightDart.Y = 0

            If udtStyle.ULength = 3 Or udtStyle.ULength = 2 Then
                Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
                Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
            End If
        Else
            WaistLeftDart.X = BUDartPoint.X
            WaistRightDart.X = BUDartPoint.X
        End If

        BSideWaist.Y = BackFinLength
        WaistRightDart.Y = BackFinLength
        WaistLeftDart.Y = BackFinLength
        ' The back globals are always written unmirrored, unlike the giFBodySide switch on the
        ' front.
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        gdpEmpireBRDart.X = WaistRightDart.X
        gdpEmpireBRDart.Y = WaistRightDart.Y
        gdpEmpireBLDart.X = WaistLeftDart.X
        gdpEmpireBLDart.Y = WaistLeftDart.Y
    End Sub

    ''' <summary>
    ''' Draws the dart center line first, then joins both side points to that center.
    ''' </summary>
    Friend Sub TrueSideDartEnd(ByRef SideDartCenter As Point2d, ByRef SideDartPt As Point2d, ByRef SideTop As Point2d, ByRef SideBottom As Point2d)
        DrawDartCenter(SideDartCenter, SideDartPt)
        AddLineBP(SideTop, SideDartCenter)
        AddLineBP(SideBottom, SideDartCenter)
    End Sub

    Friend Sub TrueDartEnd(ByRef DartTop As Point2d, ByRef DartBottom As Point2d, ByRef IntPt As Point2d, ByRef DartPoint As Point2d, ByRef DartPt As Point2d)
        Dim DartCenter As Point2d
        LocateMid(DartTop, DartBottom, DartCenter)
        ' dAngle is measured with DartPoint as the middle argument. P4 is then laid off from
        ' DartBottom at the supplementary angle (pi - dAngle), at a distance equal to the leg
        ' length.
        dAngle = CalcAngle(DartBottom, DartPoint, IntPt)
        LegLength = LINELENGTH(DartPoint, DartBottom)
        LinePt(DartBottom, DartPoint, LegLength, (3.14159265358979 - dAngle), P4)
        ' The center becomes the meeting point of the line from DartPoint through the midpoint and
        ' the line from DartBottom through P4.
        FindInt(DartPoint, DartCenter, DartBottom, P4, DartCenter)
        ' The visible dart point sits udtSetting.UFDartLength from DartPoint toward the new
        ' center, whichever dart is being drawn.
        Locate(DartPoint, DartCenter, udtSetting.UFDartLength, DartPt)
        DrawDartCenter(DartCenter, DartPt)
        AddLineBP(DartTop, DartCenter)
        AddLineBP(DartBottom, DartCenter)
    End Sub

    ''' <summary>
    ''' The width is chosen from WaistFit and garment type, and X stores it negated while
    ''' gdFrontWaist keeps it positive. Example: WaistFit 2 with FHip 10 gives X = -9.25 and
    ''' gdFrontWaist = 9.25. A WaistFit outside 1 to 3 only sets Y.
    ''' </summary>
    Friend Sub GetFrontSideWaist(ByVal FChest As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As Point2d)
        Select Case udtStyle.WaistFit
            Case 1
                ' With torso darts, the hip less 0.75 is used instead of the waist.
                If udtStyle.NumFTorsoDarts > 0 Then
                    FSideWaist.X = (-(FHip - 0.75)) : gdFrontWaist = FHip - 0.75
                Else
                    Select Case giGarmentType
                        Case 5
                            FSideWaist.X = (-(FHip - 0.75)) : gdFrontWaist = FHip - 0.75
                        Case Else
                            FSideWaist.X = (-FWaist) : gdFrontWaist = FWaist
                    End Select
                End If
            Case 2
                FSideWaist.X = (-(FHip - 0.75)) : gdFrontWaist = FHip - 0.75
            Case 3
                Select Case giGarmentType
                    Case 5
                        FSideWaist.X = (-FHip) : gdFrontWaist = FHip
                    Case 6, 8
                        FSideWaist.X = (-FHip) : gdFrontWaist = FHip
                    Case Else
                        FSideWaist.X = (-FChest) : gdFrontWaist = FChest
                End Select
        End Select
        FSideWaist.Y = 0
    End Sub

    ''' <summary>
    ''' X is measured back from -gdBodyWidth. Example: gdBodyWidth 20, WaistFit 2 and BHip 10 give
    ''' -(20 - 9.25) = -10.75.
    ''' </summary>
    Friend Sub GetBackSideWaist(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As Point2d)
        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.NumBTorsoDarts > 0 Then
                    BSideWaist.X = (-(gdBodyWidth - (BHip - 0.75)))
                Else
                    Select Case giGarmentType
                        Case 5
                            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                        Case Else
                            BSideWaist.X = (-(gdBodyWidth - BWaist))
                    End Select
                End If
                ' In case 1, gdBackWaist is always BWaist, even when X was built from the hip.
                gdBackWaist = BWaist

            Case 2
                BSideWaist.X = (-(gdBodyWidth - (BHip - 0.75))) : gdBackWaist = BHip - 0.75

            Case 3
                Select Case giGarmentType
                    Case 5
                        ' Garment type 5 sets X but leaves gdBackWaist as it was.
                        BSideWaist.X = (-(gdBodyWidth - BHip))
                    Case 6, 8
                        BSideWaist.X = (-(gdBodyWidth - BHip)) : gdBackWaist = BHip
                    Case Else
                        BSideWaist.X = (-(gdBodyWidth - BChest)) : gdBackWaist = BChest
                End Select
        End Select
        BSideWaist.Y = 0
    End Sub

End Module
