' Builds two princess-panel sheath skirt pieces on the drawing: the back of a straight skirt and
' the front of a flared skirt. Each starts from waist and dart points passed in, plus measurements
' in udtSetting and style switches in udtStyle. Both procedures write their results into
' module-level points such as BSideHem, FLDartPoint and FCenterHem, and they reuse the shared
' scratch values dpP1, dAngle and LegLength, so later drawing steps depend on what earlier steps
' left there. Y runs negative below the waist, so every depth setting is negated before use. Each
' panel is drawn after a GetLayer call with its own layer number, and the front adds up its total
' hem width in gdFHemline.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET

Imports CADEngineCameo.NET.Structures
Partial Module modSheathSkirts


    ''' <summary>
    ''' Lays out the back straight skirt. It fixes the side hip and hem, lets the hemline routine
    ''' settle the hem, and places the lower dart end and centre hem under the upper dart. It then
    ''' draws the side seam in one of four ways, chosen by where the side hem falls against the dart
    ''' end and the hip line, and last hands the collected points to the shared hem-shaping routine.
    ''' </summary>
    Friend Sub SheathPrincessPanelStraightSkirtBack(ByVal BUDartPoint As modStructures.Point2d, ByVal SideBUDartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal SideWaistRightDart As modStructures.Point2d, ByVal SideWaistLeftDart As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal BHip As Double)
        Dim CenterBackHem As modStructures.Point2d
        Dim SideHem As modStructures.Point2d

        ' With WaistFit 2 the side seam hangs straight: hip and hem share the side waist X, and
        ' the hem takes BackFinLength. Any other fit sets the hip X from the difference between
        ' gdBodyWidth and BHip, negated, and leaves BSideHem unchanged here.
        If udtStyle.WaistFit = 2 Then
            BSideHip.X = BSideWaist.X
            BSideHip.Y = (-udtSetting.HipDepth)
            BSideHem.X = BSideWaist.X
            BSideHem.Y = BackFinLength
        Else
            BSideHip.X = ((gdBodyWidth - BHip) * -1)
            BSideHip.Y = (-udtSetting.HipDepth)
        End If

        ' Runs before the dart and hem points below, because they read CenterBackHem and BSideHem
        ' after this call.
        CalcBackSkirtHemline(CenterBackHem, BSideHip, BSideHem)

        BLDartPoint.X = BUDartPoint.X
        BLDartPoint.Y = (-udtSetting.LBDartLength)
        ' A hem higher than the dart end would cut the dart off, so the dart end is lifted to half
        ' an inch above the hem. For example, LBDartLength 6 and a hem at -4 give -4 > -6, so the
        ' dart ends at -3.5.
        If CenterBackHem.Y > -udtSetting.LBDartLength Then
            BLDartPoint.Y = CenterBackHem.Y + 0.5
        End If

        ' The centre hem and the side-panel dart end and hem sit straight under their upper dart
        ' points, which keeps the panel edges vertical in this straight skirt.
        BCenterHem.X = BUDartPoint.X
        BCenterHem.Y = CenterBackHem.Y

        SideBLDartPoint.X = SideBUDartPoint.X
        SideBLDartPoint.Y = BLDartPoint.Y

        SideHem.X = SideBUDartPoint.X
        SideHem.Y = BSideHem.Y

        GetLayer(iLayerNum, colLayerColor, 6)
        ' First case: the side hem is at or above the lower dart end, which is a very short skirt,
        ' so the seam is drawn from the waist straight to the hem.
        If BSideHem.Y >= (-udtSetting.LBDartLength) Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)

            ' Except for garment type 3 or ULength 4, the hem height is reset to the finished
            ' length after the intersection is computed, so the drawn seam ends at -FinLength.
            If giGarmentType <> 3 And udtStyle.ULength <> 4 Then
                BSideHem.Y = (-udtSetting.FinLength)
            End If

            ' A side waist lying outside the hem, or within 0.1 of it in X, gets a straight seam.
            ' Otherwise an arc through a point a quarter inch above the hem rounds the hip.
            If BSideWaist.X > BSideHem.X Then
                AddLineBP(BSideWaist, BSideHem)
            ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                AddLineBP(BSideWaist, BSideHem)
            Else
                dpP1.X = BSideHem.X
                dpP1.Y = BSideHem.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHem)
            End If
        ElseIf BSideHem.Y = (-udtSetting.HipDepth) Then
            If giGarmentType <> 3 And udtStyle.ULength <> 4 Then
                BSideHem.Y = (-udtSetting.FinLength)
            End If
            ' Fits 1 and 3 choose between line and arc by the same X test as above. Other fits
            ' draw a straight line only when waist and hem differ in height, which avoids a
            ' zero-length segment.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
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
                If giGarmentType <> 3 And udtStyle.ULength <> 4 Then
                    BSideHem.Y = (-udtSetting.FinLength)
                End If
                If BSideWaist.Y <> BSideHem.Y Then
                    AddLineBP(BSideWaist, BSideHem)
                End If
            End If
        ElseIf BSideHem.Y > (-udtSetting.HipDepth) Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If giGarmentType <> 3 And udtStyle.ULength <> 4 Then
                BSideHem.Y = (-udtSetting.FinLength)
            End If
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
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
                If giGarmentType <> 3 And udtStyle.ULength <> 4 Then
                    BSideHem.Y = (-udtSetting.FinLength)
                End If
                If BSideWaist.Y <> BSideHem.Y Then
                    AddLineBP(BSideWaist, BSideHem)
                End If
            End If
        Else
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            If giGarmentType <> 3 And udtStyle.ULength <> 4 Then
                BSideHem.Y = (-udtSetting.FinLength)
            End If
            ' dpP1 sits a quarter inch above the hip. A waist lying outside it, or WaistFit 2,
            ' gives a straight line; otherwise an arc through dpP1 curves over the hip.
            If BSideWaist.X > dpP1.X Then
                AddLineBP(BSideWaist, BSideHip)
            Else
                If udtStyle.WaistFit = 2 Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    AddArcBP(BSideWaist, dpP1, BSideHip)
                End If
            End If
            ' The notch runs a quarter inch to the left of the hip point, along the hip line.
            dpP1.X = (BSideHip.X - 0.25)
            dpP1.Y = BSideHip.Y
            DrawNotch(BSideHip, dpP1)
            ' Below the hip the seam is either folded into a box pleat or drawn as a straight line
            ' to the hem.
            If udtStyle.SsBoxPleat Then
                DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
            Else
                AddLineBP(BSideHip, BSideHem)
            End If
        End If

        ' Receives every point computed above, including both dart ends and the adjusted BSideHem,
        ' so it has to run after all branches have set them.
        SkirtBackPrincessPanelHemShapes(CenterBackHem, BCenterHem, SideHem, WaistLeftDart, WaistRightDart, SideWaistRightDart, SideWaistLeftDart, BLDartPoint, SideBLDartPoint, BSideHem)
        If udtStyle.BKickPleat Then
            DrawBackKickPleat((0))
        End If
    End Sub

    ' Draws the Princess Panel Flared Front skirt  
    Friend Sub SheathPrincessPanelFlaredSkirtFront(ByVal FUDartPoint As modStructures.Point2d, ByVal SideFUDartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal SideWaistRightDart As modStructures.Point2d, ByVal SideWaistLeftDart As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FHip As Double)
        ' The front is made of three pieces drawn in order on layers 5, 7 and 1: the side panel
        ' between the side seam and the side dart, the panel between the two darts, and the centre
        ' front piece. Each piece branches on FlareDepth, the depth below the waist where flaring
        ' starts. Both lower dart ends start at -LFDartLength, and the side hip and hem start at
        ' -FHip in X.
        FrontFinLength = (-udtSetting.FinLength)
        FLDartPoint.X = FUDartPoint.X
        FLDartPoint.Y = (-udtSetting.LFDartLength)
        SideFLDartPoint.X = SideFUDartPoint.X
        SideFLDartPoint.Y = (-udtSetting.LFDartLength)
        FSideHip.X = (-FHip)
        FSideHip.Y = (-udtSetting.HipDepth)
        FSideHem.X = (-FHip)
        FSideHem.Y = SideFrontFinLength

        Dim FCenterHipPt As modStructures.Point2d
        Dim SideFlare As modStructures.Point2d
        Dim SideFHip As modStructures.Point2d
        Dim SideFHem As modStructures.Point2d
        Dim FacingSideHem As modStructures.Point2d
        Dim SideFHemlineLength As Double
        Dim SideFrontHemlineLength As Double

        GetLayer(iLayerNum, colLayerColor, 5)
        ' Called before the side hem points are placed, since they read FSideHem afterwards.
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
        SideFrontHem.X = SideFLDartPoint.X
        SideFrontHem.Y = FrontFinLength

        SideFHem.X = SideFUDartPoint.X
        SideFHem.Y = FSideHem.Y
        ' FlareDepth 0 means the flare starts at the waist. The angle dAngle comes from one fifth
        ' of HemFlare, passed together with the side waist and a point straight below it at hem
        ' level.
        If udtSetting.FlareDepth = 0 Then
            SideFHip.X = SideFLDartPoint.X
            SideFHip.Y = SideFLDartPoint.Y
            SideFlare.X = FSideWaist.X
            SideFlare.Y = FSideWaist.Y
            dpP1.X = FSideWaist.X
            dpP1.Y = SideFHem.Y
            dAngle = INCHtoRAD(FSideWaist, dpP1, (udtSetting.HemFlare / 5))
            Select Case giGarmentType
                Case 3
                Case Else
                    AddLineBP(SideWaistLeftDart, SideFLDartPoint)
            End Select
            FilledRectangleMarking(SideFLDartPoint)

            'Draw hemline 
            LegLength = LINELENGTH(FSideHem, FSideWaist)
            ' The side seam is rotated by -dAngle and the dart-side edge by +dAngle, so the two
            ' edges spread apart toward the hem while each keeps its length.
            LinePt(FSideWaist, FSideHem, LegLength, (-dAngle), FSideHem)
            If FSideWaist.Y <> FSideHem.Y Then
                AddLineBP(FSideWaist, FSideHem)
            End If
            LegLength = LINELENGTH(SideFHip, SideFHem)
            LinePt(SideFHip, SideFHem, LegLength, dAngle, SideFHem)
            ' Rotation shifts the hem end off the hem level, so Y is reset to the side hem height
            ' to keep the hemline horizontal.
            SideFHem.Y = FSideHem.Y
            AddLineBP(SideFHip, SideFHem)

        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            SideFHip.X = SideFLDartPoint.X
            SideFHip.Y = SideFLDartPoint.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, SideFlare)
            dpP1.X = SideFlare.X
            dpP1.Y = SideFlare.Y + 0.25
            AddArcBP(FSideWaist, dpP1, SideFlare)
            dpP1.X = SideFlare.X
            dpP1.Y = SideFHem.Y
            ' The angle is measured from SideFlare rather than from the waist, so it follows the
            ' shorter drop below the flare point.
            dAngle = INCHtoRAD(SideFlare, dpP1, (udtSetting.HemFlare / 5))
            LegLength = LINELENGTH(SideFlare, dpP1)
            LinePt(SideFlare, dpP1, LegLength, (-dAngle), FSideHem)
            AddLineBP(SideFlare, FSideHem)

            If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                SideFHip.X = SideFLDartPoint.X
                SideFHip.Y = SideFLDartPoint.Y
                LegLength = LINELENGTH(SideFHip, SideFHem)
                LinePt(SideFHip, SideFHem, LegLength, dAngle, SideFHem)
                SideFHem.Y = FSideHem.Y
                Select Case giGarmentType
                    Case 3
                    Case Else
                        AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                End Select
                AddLineBP(SideFHip, SideFHem)
                FilledRectangleMarking(SideFLDartPoint)
            Else
                SideFHip.X = SideFLDartPoint.X
                SideFHip.Y = SideFLDartPoint.Y
                LegLength = LINELENGTH(SideFHip, SideFHem)
                LinePt(SideFHip, SideFHem, LegLength, (dAngle), SideFHem)
                SideFHem.Y = FSideHem.Y
                Select Case giGarmentType
                    Case 3
                    Case Else
                        AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                End Select
                AddLineBP(SideFHip, SideFHem)
                FilledRectangleMarking(SideFLDartPoint)
            End If

        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            SideFHip.X = SideFLDartPoint.X
            SideFHip.Y = (-udtSetting.LFDartLength)
            SideFlare.X = FSideHip.X
            SideFlare.Y = FSideHip.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            dpP1.X = SideFlare.X
            dpP1.Y = SideFHem.Y
            dAngle = INCHtoRAD(SideFlare, dpP1, (udtSetting.HemFlare / 5))
            LegLength = LINELENGTH(SideFlare, dpP1)
            LinePt(SideFlare, dpP1, LegLength, (-dAngle), FSideHem)
            AddLineBP(SideFlare, FSideHem)

            ' When the flare level is at or below the dart end, the dart edge continues straight
            ' down to hip level before it flares.
            If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                SideFHip.Y = FSideHip.Y
                LegLength = LINELENGTH(SideFHip, SideFHem)
                LinePt(SideFHip, SideFHem, LegLength, dAngle, SideFHem)
                SideFHem.Y = FSideHem.Y
                Select Case giGarmentType
                    Case 3
                    Case Else
                        AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                End Select
                AddLineBP(SideFLDartPoint, SideFHip)
                AddLineBP(SideFHip, SideFHem)
                FilledRectangleMarking(SideFLDartPoint)
            Else
                SideFHip.Y = SideFLDartPoint.Y
                LegLength = LINELENGTH(SideFHip, SideFHem)
                LinePt(SideFHip, SideFHem, LegLength, (dAngle), SideFHem)
                SideFHem.Y = FSideHem.Y
                Select Case giGarmentType
                    Case 3
                    Case Else
                        AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                End Select
                AddLineBP(SideFHip, SideFHem)
                FilledRectangleMarking(SideFLDartPoint)
            End If

        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            Locate(FSideHip, FSideHem, (udtSetting.FlareDepth - udtSetting.HipDepth), SideFlare)
            AddLineBP(FSideHip, SideFlare)

            dpP1.X = SideFlare.X
            dpP1.Y = SideFHem.Y
            dAngle = INCHtoRAD(SideFlare, dpP1, (udtSetting.HemFlare / 5))
            LegLength = LINELENGTH(SideFlare, dpP1)
            LinePt(SideFlare, dpP1, LegLength, (-dAngle), FSideHem)
            AddLineBP(SideFlare, FSideHem)

            ' Draws the Waist lines 
            AddLineBP(SideWaistLeftDart, SideFLDartPoint)
            FilledRectangleMarking(SideFLDartPoint)

            ' Draw the FLdart
            SideFHip.X = SideFLDartPoint.X
            SideFHip.Y = SideFlare.Y
            AddLineBP(SideFLDartPoint, SideFHip)
            LegLength = LINELENGTH(SideFHip, SideFHem)
            LinePt(SideFHip, SideFHem, LegLength, (dAngle), SideFHem)
            SideFHem.Y = FSideHem.Y
            AddLineBP(SideFHip, SideFHem)

        End If
        ' Saved now because SideFHip is reused by the panels below; this copy goes to the hemline
        ' routine at the end.
        FCenterHipPt.X = SideFHip.X
        FCenterHipPt.Y = SideFHip.Y

        DrawHemline(FSideHem, SideFHem)
        ' Each panel's hem width is kept so it can be added into gdFHemline.
        SideFHemlineLength = LINELENGTH(FSideHem, SideFHem)

        GetLayer(iLayerNum, colLayerColor, 7)
        ' draw front skirt
        SideFrontHem.X = FLDartPoint.X
        SideFrontHem.Y = FrontFinLength

        ' The middle panel's side edge hangs under the side dart, at the side hem height.
        FacingSideHem.X = SideFUDartPoint.X
        FacingSideHem.Y = FSideHem.Y

        If udtSetting.FlareDepth = 0 Then
            SideFHip.X = FLDartPoint.X
            SideFHip.Y = FLDartPoint.Y
            SideFlare.X = SideFLDartPoint.X
            SideFlare.Y = SideFLDartPoint.Y
            dpP1.X = SideFLDartPoint.X
            dpP1.Y = FacingSideHem.Y
            ' Only this FlareDepth 0 case recomputes dAngle for the middle panel. The other
            ' branches keep the angle left by the side-panel block.
            dAngle = INCHtoRAD(SideFLDartPoint, dpP1, (udtSetting.HemFlare / 5))

            ' draw waist line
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

            ' draw hemline 
            LegLength = LINELENGTH(FacingSideHem, SideFLDartPoint)
            LinePt(SideFLDartPoint, FacingSideHem, LegLength, (-dAngle), FacingSideHem)
            AddLineBP(SideFLDartPoint, FacingSideHem)

            LegLength = LINELENGTH(SideFHip, SideFrontHem)
            LinePt(SideFHip, SideFrontHem, LegLength, dAngle, SideFrontHem)
            SideFrontHem.Y = FacingSideHem.Y
            AddLineBP(SideFHip, SideFrontHem)

        ElseIf udtSetting.FlareDepth >= udtSetting.LFDartLength Then

            ' SideFHip.Y reads SideFlare before SideFlare is overwritten next, so the flare level
            ' from the side panel carries over to this panel. Swapping these steps would change
            ' it.
            SideFHip.X = SideFLDartPoint.X
            SideFHip.Y = SideFlare.Y
            SideFlare.X = SideFLDartPoint.X
            SideFlare.Y = (-udtSetting.FlareDepth)
            AddLineBP(SideWaistRightDart, SideFLDartPoint)
            AddLineBP(SideFLDartPoint, SideFHip)
            LegLength = LINELENGTH(SideFHip, FacingSideHem)
            LinePt(SideFHip, FacingSideHem, LegLength, (-dAngle), FacingSideHem)
            AddLineBP(SideFHip, FacingSideHem)

            SideFHip.X = FLDartPoint.X
            SideFHip.Y = SideFlare.Y
            LegLength = LINELENGTH(SideFHip, SideFrontHem)
            LinePt(SideFHip, SideFrontHem, LegLength, dAngle, SideFrontHem)
            SideFrontHem.Y = FacingSideHem.Y

            Select Case giGarmentType
                Case 3
                Case Else
                    AddLineBP(WaistLeftDart, FLDartPoint)
            End Select
            AddLineBP(FLDartPoint, SideFHip)
            AddLineBP(SideFHip, SideFrontHem)
            FilledRectangleMarking(FLDartPoint)
            FilledRectangleMarking(SideFLDartPoint)

        Else
            ' Flare above the dart end: both panel edges flare from the dart ends themselves.
            SideFHip.X = SideFLDartPoint.X
            SideFHip.Y = SideFLDartPoint.Y
            SideFlare.X = SideFLDartPoint.X
            SideFlare.Y = SideFLDartPoint.Y
            AddLineBP(SideWaistRightDart, SideFLDartPoint)
            LegLength = LINELENGTH(SideFHip, FacingSideHem)
            LinePt(SideFHip, FacingSideHem, LegLength, (-dAngle), FacingSideHem)
            AddLineBP(SideFHip, FacingSideHem)

            SideFHip.X = FLDartPoint.X
            SideFHip.Y = FLDartPoint.Y
            AddLineBP(FLDartPoint, WaistLeftDart)
            AddLineBP(FLDartPoint, SideFHip)
            LegLength = LINELENGTH(SideFHip, SideFrontHem)
            LinePt(SideFHip, SideFrontHem, LegLength, dAngle, SideFrontHem)
            SideFrontHem.Y = FacingSideHem.Y
            AddLineBP(SideFHip, SideFrontHem)
            FilledRectangleMarking(FLDartPoint)
            FilledRectangleMarking(SideFLDartPoint)
        End If

        DrawHemline(FacingSideHem, SideFrontHem)

        SideFrontHemlineLength = LINELENGTH(FacingSideHem, SideFrontHem)

        GetLayer(iLayerNum, colLayerColor, 1)
        ' draw front interfacing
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
            LinePt(FLDartPoint, FCenterHem, LegLength, (-dAngle), FCenterHem)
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
            LinePt(FLDartPoint, FCenterHem, LegLength, (-dAngle), FCenterHem)
            FCenterHem.Y = FrontFinLength
            AddLineBP(FLDartPoint, FCenterHem)
        Else
            Select Case giGarmentType
                Case 3
                Case Else
                    AddLineBP(WaistRightDart, FLDartPoint)
            End Select
            FilledRectangleMarking(FLDartPoint)
            AddLineBP(FLDartPoint, SideFHip)

            FCenterHem.X = SideFHip.X
            FCenterHem.Y = FrontFinLength
            LegLength = LINELENGTH(SideFHip, FCenterHem)
            LinePt(SideFHip, FCenterHem, LegLength, (-dAngle), FCenterHem)
            FCenterHem.Y = FrontFinLength
            AddLineBP(SideFHip, FCenterHem)
        End If

        DrawHemline(CfHem, FCenterHem)
        ' The total front hem is the sum of the three panel hems plus gdFHemlineExt. For example,
        ' panels of 8, 6 and 5 with an extension of 1 give 20.
        gdFHemline = LINELENGTH(CfHem, FCenterHem) + SideFHemlineLength + SideFrontHemlineLength + gdFHemlineExt

        ' The extra flared hemline routine runs only when a seam allowance above zero is set.
        If udtSetting.SeamAll > 0 Then
            DrawFlaredPrincessPanelFrontHemline(CfHem, FLDartPoint, FLDartPoint, SideFlare, FCenterHipPt, FCenterHem, SideFrontHem, FSideHem, FacingSideHem, SideFHem)
        End If
    End Sub

End Module
