' Draws the lower, hemline part of a front lining pattern for gored styles, in a straight and a
' flared variant, through gActiveCAD. Points use a frame where Y runs from the waist darts at 0
' down to the hem at FinLength, X = 0 is the front edge and the side seam lies at -FHip. Each
' routine first draws the dart edge and hem of the piece nearest X = 0 on one layer and colour,
' then switches layer and colour and draws the side piece, with udtStyle.HemShape choosing each
' outline. The module-level points and lengths are scratch state that both routines overwrite on
' every call. Results leave through gdFHemline and, in the flared routine, gdHemLength.
Imports BribeDor.modStructures
Imports BribeDor.modLayerConstants

Module modLiningHemlines
    ''' <summary>
    ''' Scratch values shared by both routines; each routine assigns a field before reading it, so
    ''' nothing carries over between calls.
    ''' </summary>
    Dim WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d
    Dim dDartWidth As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim LDartPoint As Point2d
    Dim HemAllowance As Double
    Dim LegLength As Double
    Dim dAngle As Double
    Dim FSideHem As Point2d
    Dim FSideWaist As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim FinLength As Double
    Dim FHip As Double
    Dim BHip As Double
    Friend Sub LiningGoredStraightHemlineFront(ByVal FArmDepth As Point2d, ByVal ArmscyeTop As Point2d)
        'Draw the hemline portion of the front pattern piece
        'Get fin length and hem allowance
        GetShirtFinLength(FinLength, HemAllowance)
        'Get front/back hip
        GetHip(FHip, BHip)
        'Find side hemline point
        FSideHem.X = -FHip
        FSideHem.Y = FinLength
        ' Replaces the hem allowance from GetShirtFinLength with the seam allowance for the first
        ' piece; it becomes udtSetting.HemWidth before the side piece is drawn.
        HemAllowance = udtSetting.SeamAll
        'Find width of waist dart
        dDartWidth = GetFrontDartWidth()
        ' With two front torso darts the combined intake is taken, so each dart leg sits twice as
        ' far from the facing line.
        If (udtStyle.NumFTorsoDarts = 2) Then
            dDartWidth = dDartWidth * 2.0
        End If
        'Find right waist dart point
        WaistRightDart.X = -(udtSetting.FacingWidth - dDartWidth)
        WaistRightDart.Y = 0.0
        'Find left waist dart point
        WaistLeftDart.X = -(udtSetting.FacingWidth + dDartWidth)
        WaistLeftDart.Y = 0.0
        'Find lower dart point

        LDartPoint.X = -udtSetting.FacingWidth
        ' The dart point is raised from the hem by CfExtension, so both pieces share a hem corner
        ' that moves with that extension.
        LDartPoint.Y = FinLength - udtSetting.CfExtension

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        'find point to insert arc
        dpP1.X = LDartPoint.X
        ' Point 0.25 below the dart point, passed as the second argument of AddArcBP when darts
        ' exist; with no darts a straight line is drawn instead.
        dpP1.Y = LDartPoint.Y + 0.25
        'locate facing right dart
        Select Case udtStyle.NumFTorsoDarts
            Case 0
                AddLineBP(WaistRightDart, LDartPoint)
            Case Else
                AddArcBP(WaistRightDart, dpP1, LDartPoint)
        End Select
        'Locate marking at right dart
        FilledRectangleMarking(WaistRightDart)
        Select Case udtStyle.HemShape
            Case 4
                'Allow for pelvic slope
                dpP0.X = -3.0
                dpP0.Y = FinLength - udtSetting.CfExtension
                AddLineBP(dpP0, LDartPoint)
            Case Else
                dpP0.X = 0.0
                dpP0.Y = FinLength - udtSetting.CfExtension
                DrawHemline(dpP0, LDartPoint)
                'Draw hem seam
                If udtSetting.SeamAll > 0 Then
                    ' Seam guide for the first piece: a segment at SeamAll outside the dart point,
                    ' HemAllowance long, then a line at that depth back to X = 0.
                    dpP0.X = LDartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - udtSetting.SeamAll
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = LDartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    dpP1.X = 0.0
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select
        gActiveCAD.SetLayer(-1, 177)
        gActiveCAD.SetColor(-1, colFacingSideFront)
        ' The side piece's hem seam uses the hem width rather than the seam allowance.
        HemAllowance = udtSetting.HemWidth
        'find point to insert arc
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25
        
        'locate facing left dart
        Select Case udtStyle.NumFTorsoDarts
            Case 0
                AddLineBP(WaistLeftDart, LDartPoint)
            Case Else
                AddArcBP(WaistLeftDart, dpP1, LDartPoint)
        End Select
        'Locate marking at left dart
        FilledRectangleMarking(WaistLeftDart)
        Select Case udtStyle.HemShape
            Case 5
                'Allow for pelvic slope
                FSideHem.X = -FHip
                FSideHem.Y = FinLength + 3.0
                Select Case udtStyle.WaistFit
                    Case 3
                        AddLineBP(FArmDepth, FSideHem)
                End Select
                'do not add arc for the slit
                dpP0.X = FSideHem.X + 3.0
                dpP0.Y = FinLength
                dpP1.X = FSideHem.X + 2.75
                dpP1.Y = FinLength
                AddArcBP(dpP0, dpP1, FSideHem)
                dpP1.X = FSideHem.X + 3.0
                dpP1.Y = FinLength
                AddLineBP(LDartPoint, dpP1)
                RectangleMarking(FSideHem)
            Case 4
                Select Case udtStyle.WaistFit
                    Case 3
                        AddLineBP(FArmDepth, FSideHem)
                End Select
                ' With a CfExtension the dart point is not level with the side hem, so an arc
                ' joins them; otherwise a straight line at FinLength does.
                If udtSetting.CfExtension <> 0 Then
                    dpP0.X = LDartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - 0.25
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    AddArcBP(FSideHem, dpP1, dpP0)
                    ' Hem length is the side portion plus -LDartPoint.X, the run from the dart
                    ' point to X = 0; with FHip 10, FacingWidth 4 and no extension this gives 6 +
                    ' 4 = 10.
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X
                Else
                    dpP1.X = LDartPoint.X
                    dpP1.Y = FinLength
                    AddLineBP(FSideHem, dpP1)
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X
                End If
            Case Else
                'Allow for pelvic slope
                FSideHem.X = -FHip
                FSideHem.Y = FinLength
                ' The side hem point goes through LinePt from ArmscyeTop at the current distance
                ' with the negated gdTummyAdjAngle, then through Locate from FArmDepth with
                ' gdFSideseamLength.
                If udtSetting.TummyAdj > 0 Then
                    LegLength = LINELENGTH(ArmscyeTop, FSideHem)
                    LinePt(ArmscyeTop, FSideHem, LegLength, -gdTummyAdjAngle, FSideHem)
                    Locate(FArmDepth, FSideHem, gdFSideseamLength, FSideHem)
                End If
                Select Case udtStyle.WaistFit
                    Case 3
                        AddLineBP(FArmDepth, FSideHem)
                End Select
                'angle the hemline
                If (udtSetting.CfExtension <> 0) Or (udtSetting.TummyAdj > 0) Then
                    dpP0.X = LDartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - 0.25
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    AddArcBP(FSideHem, dpP1, dpP0)
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X
                Else
                    DrawHemline(FSideHem, LDartPoint)
                    gdFHemline = LINELENGTH(FSideHem, LDartPoint) + -LDartPoint.X
                End If

                If udtSetting.SeamAll > 0 Then
                    ' Hem seam lines are drawn only for the flat case: a segment outside the side
                    ' hem, a line across at HemAllowance depth, and a segment just past the dart
                    ' point.
                    If (udtSetting.CfExtension = 0 And udtSetting.TummyAdj = 0) Then
                        dpP0.X = FSideHem.X - udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = FSideHem.X - udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = FSideHem.X - udtSetting.SeamAll
                        dpP0.Y = FinLength - HemAllowance
                        dpP1.X = LDartPoint.X + udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = LDartPoint.X + udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = LDartPoint.X + udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Flared variant: the side seam starts at FArmDepth and the side hem is swung outward by the
    ''' flare angle before the side piece's hem is drawn; hem allowance keeps the value from
    ''' GetShirtFinLength and dart width is never doubled.
    ''' </summary>
    Friend Sub LiningGoredFlaredHemlineFront(ByVal FArmDepth As Point2d)
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        'Get fin length and hem allowance
        GetShirtFinLength(FinLength, HemAllowance)
        'Find side waist point
        FSideWaist.X = FArmDepth.X + 0.5
        FSideWaist.Y = 0.0
        'Get front hip
        FHip = -FArmDepth.X
        'Find width of waist dart
        dDartWidth = GetFrontDartWidth()
        'Find right waist dart point
        WaistRightDart.X = -(udtSetting.FacingWidth - dDartWidth)
        WaistRightDart.Y = 0.0
        'Find left waist dart point
        WaistLeftDart.X = -(udtSetting.FacingWidth + dDartWidth)
        WaistLeftDart.Y = 0.0
        'Find lower dart point
        LDartPoint.X = -udtSetting.FacingWidth
        LDartPoint.Y = FinLength - udtSetting.CfExtension
        'Find side hemline point
        FSideHem.X = -FHip
        FSideHem.Y = FinLength
        'Find hemline dart angle
        dpP0.X = 0.0
        dpP0.Y = 0.0
        dpP1.X = 0.0
        dpP1.Y = udtMeas.Cf
        ' Converts the hem flare setting to an angle with INCHtoRAD, using a vertical reference
        ' segment of length udtMeas.Cf from the origin.
        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
        'find point to insert arc
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25
        'locate facing right dart
        Select Case udtStyle.NumFTorsoDarts
            Case 0
                AddLineBP(WaistRightDart, LDartPoint)
            Case Else
                AddArcBP(WaistRightDart, dpP1, LDartPoint)
        End Select
        'Locate marking at right dart
        FilledRectangleMarking(WaistRightDart)
        Select Case udtStyle.HemShape
            Case 2
                'Add Flat hemline
                dpP0.X = 0.0
                dpP0.Y = FinLength - udtSetting.CfExtension
                dpP1.X = LDartPoint.X
                dpP1.Y = FinLength
                AddLineBP(dpP0, dpP1)
            Case 3
                ' HemShape 3 raises the facing-line corner 1.5 above the hem and runs lines from
                ' it to the front edge and to the dart point.
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = FinLength - 1.5
                dpP1.X = 0.0
                dpP1.Y = FinLength
                AddLineBP(dpP0, dpP1)
                AddLineBP(dpP0, LDartPoint)
            Case 4
                'Allow for pelvic slope
                dpP0.X = -3.0
                dpP0.Y = FinLength - udtSetting.CfExtension
                AddLineBP(dpP0, LDartPoint)
            Case Else
                dpP0.X = 0.0
                dpP0.Y = FinLength - udtSetting.CfExtension
                DrawHemline(dpP0, LDartPoint)
                ' Kept so the HemShape default branch of the side piece can add this portion to
                ' gdFHemline; it is set only for that shape, so it is read only in the matching
                ' branch.
                gdHemLength = LINELENGTH(dpP0, LDartPoint)
        End Select
        gActiveCAD.SetLayer(-1, 177)
        gActiveCAD.SetColor(-1, colFacingSideFront)
        'find point to insert arc
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25
        'locate facing left dart
        Select Case udtStyle.NumFTorsoDarts
            Case 0
                AddLineBP(WaistLeftDart, LDartPoint)
            Case Else
                AddArcBP(WaistLeftDart, dpP1, LDartPoint)
        End Select
        'Locate marking at left dart
        FilledRectangleMarking(WaistLeftDart)
        'Angle hemline
        LegLength = LINELENGTH(FSideHem, FArmDepth)
        LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)

        Select Case udtStyle.HemShape
            Case 2
                'find waist at side seam
                dpP1.X = FSideWaist.X
                dpP1.Y = FinLength
                LegLength = LINELENGTH(FSideWaist, dpP1)
                Locate(dpP1, FSideWaist, LegLength / 3, P0)
                P0.X = FArmDepth.X
                LegLength = LINELENGTH(dpP1, P0)
                ' P1 is found at half the hem-to-P0 distance; only its Y is used, giving the
                ' height of the curve's middle point.
                Locate(dpP1, FSideWaist, LegLength / 2, P1)
                'Find location of back hem
                dpP0.X = LDartPoint.X
                dpP0.Y = FinLength
                dpP1.X = FSideWaist.X
                dpP1.Y = FinLength
                LegLength = LINELENGTH(dpP0, dpP1)
                ' P2 is midway across the hemline between the dart point and the side waist X;
                ' paired with P1's height it forms the point where the two arcs meet.
                Locate(dpP0, dpP1, LegLength / 2, P2)
                dpP2.X = P2.X
                dpP2.Y = P1.Y

                dpP1.X = LDartPoint.X - 0.25
                dpP1.Y = FinLength
                AddArcBP(dpP2, dpP1, LDartPoint)

                dpP0.X = P0.X + 0.25
                dpP0.Y = P0.Y
                AddArcBP(P0, dpP0, dpP2)

                'Complete side seam between the bottom hip muslin and the facing
                Locate(FSideHem, FArmDepth, 2, P1)
                P1.Y = P0.Y

                AddLineBP(FArmDepth, P1)
                AddLineBP(P1, P0)
            Case 3
                AddLineBP(FArmDepth, FSideHem)
                ' HemShape 3 side piece: arcs from the raised facing corner to the flared side
                ' hem, then lines that corner to the dart point.
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = FinLength - 1.5
                dpP1.X = -(udtSetting.FacingWidth + 0.25)
                dpP1.Y = FinLength - 1.375
                AddArcBP(dpP0, dpP1, FSideHem)

                AddLineBP(dpP0, LDartPoint)
            Case 5
                'Allow for pelvic slope
                FSideHem.X = -FHip
                FSideHem.Y = FinLength + 3.0

                AddLineBP(FSideHem, FArmDepth)
                'do not add arc for the slit
                dpP0.X = FSideHem.X + 3.0
                dpP0.Y = FinLength
                dpP1.X = FSideHem.X + 2.75
                dpP1.Y = FinLength
                AddArcBP(dpP0, dpP1, FSideHem)
                dpP1.X = FSideHem.X + 3.0
                dpP1.Y = FinLength
                AddLineBP(LDartPoint, dpP1)
                RectangleMarking(FSideHem)
            Case 4
                AddLineBP(FSideHem, FArmDepth)
                If udtSetting.CfExtension <> 0 Then
                    dpP0.X = LDartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - 0.25
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    AddArcBP(FSideHem, dpP1, dpP0)
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X
                Else
                    dpP1.X = LDartPoint.X
                    dpP1.Y = FinLength
                    AddLineBP(FSideHem, dpP1)
                    gdFHemline = LINELENGTH(FSideHem, dpP1) + -LDartPoint.X
                End If
            Case Else
                AddLineBP(FArmDepth, FSideHem)
                dpP1.X = LDartPoint.X - 0.25
                dpP1.Y = LDartPoint.Y
                ' Default shape curves from the flared side hem to the dart point through a point
                ' 0.25 outside it.
                DrawHemlineCurve(FSideHem, dpP1, LDartPoint)
                ' Total front hemline is the side curve's arc length plus the first piece's
                ' hemline length stored in gdHemLength.
                gdFHemline = LENGTHOFARC(FSideHem, dpP1, LDartPoint) + gdHemLength
                If udtSetting.SeamAll > 0 Then
                    ' Hem seam allowance for the flared curve is drawn separately, only when a
                    ' seam allowance is set.
                    DrawFlaredGoredFrontHemline(FArmDepth, LDartPoint, FSideHem)
                End If
        End Select
    End Sub

End Module
