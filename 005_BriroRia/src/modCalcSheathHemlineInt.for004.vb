' modCalcSheathHemlineInt routines of modCalcSheathHemlineInt.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modCalcSheathHemlineInt

    '***************************************************************************************************************
    '   Module: modCalcSheathHemlineInt - Calculation of Basic Straight and Flare Sheath Skirt
    '***************************************************************************************************************
    Friend Sub GetFrontDartPointHemInt(ByVal WaistRightDart As Point2d, ByVal FLDartPoint As _
    Point2d, ByVal CfHem As Point2d, ByVal FSideHem As _
    Point2d, ByRef FDartPtInt As Point2d)
        ' The flag is cleared before the style test, so a case that fails its condition leaves it
        ' False rather than keeping the result of an earlier call.
        gbFDartHemInt = False
        ' For waist styles 2 and 3, FindInt intersects the dart line (waist dart to dart point)
        ' with the hem line (centre front hem to side hem). The flag is set when that point's Y is
        ' greater than the negated front dart length: with a length of 9, a Y of -8 sets it and
        ' -10 does not. For any other style, FDartPtInt is not written.
        Select Case udtStyle.FWaistStyle
            Case 2, 3
                FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPtInt)
                If FDartPtInt.Y > -udtSetting.LFDartLength Then gbFDartHemInt = True
            Case Else      'Classic Dart.
                If FLDartPoint.Y < CfHem.Y Then gbFDartHemInt = True        'Dart is shorter than Skirt.
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors the front routine for the back, using BWaistStyle, LBDartLength and the centre back
    ''' hem.
    ''' </summary>
    Friend Sub GetBackDartPointHemInt(ByVal WaistLeftDart As Point2d, ByVal BLDartPoint As _
    Point2d, ByVal CbHem As Point2d, ByVal BSideHem As _
    Point2d, ByRef BDartPtInt As Point2d)

        gbBDartHemInt = False
        Select Case udtStyle.BWaistStyle
            Case 2, 3
                FindInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, BDartPtInt)
                If BDartPtInt.Y > -udtSetting.LBDartLength Then gbBDartHemInt = True
            Case Else     'Classic Dart
                If BLDartPoint.Y < CbHem.Y Then gbBDartHemInt = True           'Dart is shorter than Cb Hemline.
        End Select
    End Sub

    Friend Sub CalcFrontSideHemInt(ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d, _
    ByRef FSideHem As Point2d)

        ' Garment type 3, or type 13 with ULength 3 and LStyle "Yoked", measures the side seam by
        ' the front yoke depth. All other garments take the front finished length from the third
        ' argument of GetSkirtFinLength.
        Dim SkirtFin As Double
        If (giGarmentType = 3 Or (giGarmentType = 13 And
            udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked")) Then
            SkirtFin = udtSetting.FYokeDepth
        Else
            GetSkirtFinLength(0, 0, SkirtFin, 0, 0)
        End If
        Dim FYoke As Point2d
        ' The helper point is the hip point shifted 0.25 along Y with the same X. Abs makes a
        ' negative length such as -22 measure 22.
        FYoke.X = FSideHip.X
        FYoke.Y = FSideHip.Y + 0.25
        LocatePtArc(FSideWaist, FYoke, FSideHip, System.Math.Abs(SkirtFin), FSideHem)
    End Sub

    Friend Sub CalcBackSideHemInt(ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d,
                             ByRef BSideHem As Point2d)
        ' Uses the same yoke test and FYokeDepth as the front, but reads the back length from the
        ' fourth argument of GetSkirtFinLength.
        Dim SkirtFin As Double
        If (giGarmentType = 3 Or (giGarmentType = 13 And
                udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked")) Then
            SkirtFin = udtSetting.FYokeDepth
        Else
            GetSkirtFinLength(0, 0, 0, SkirtFin, 0)
        End If
        Dim BYoke As Point2d
        BYoke.X = BSideHip.X
        BYoke.Y = BSideHip.Y + 0.25
        LocatePtArc(BSideWaist, BYoke, BSideHip, System.Math.Abs(SkirtFin), BSideHem)
    End Sub

End Module
