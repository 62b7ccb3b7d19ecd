''' <summary>
''' Decides whether a skirt's waist darts reach past the hemline, and finds where the dart legs and
''' side seam meet it. The Get routines set the global flags gbFDartHemInt and gbBDartHemInt, and
''' CalcFrontDartHemInt reads the front flag for waist style 1, so the Get routine must run first.
''' CalcFrontDartHemInt also computes the side hem point and writes the leg intersections to
''' gdpRightDartInt1 and gdpLeftDartInt1.
''' </summary>
Module modCalcSheathHemlineInt
    Friend Sub GetFrontDartPointHemInt(ByVal WaistRightDart As Point2d, ByVal FLDartPoint As Point2d, ByVal CfHem As Point2d,
                ByVal FSideHem As Point2d, ByRef FDartPtInt As Point2d)
        ' The flag is cleared first, so any other waist style leaves it False.
        gbFDartHemInt = False
        Select Case udtStyle.FWaistStyle
            Case 1
                If FLDartPoint.Y < CfHem.Y Then gbFDartHemInt = True
            Case 2, 3
                FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPtInt)
                ' Y falls going down, so a crossing higher than -LFDartLength means the hem cuts
                ' the leg above the dart point; e.g. a length of 5 and a crossing at Y -4 set the
                ' flag.
                If FDartPtInt.Y > -udtSetting.LFDartLength Then gbFDartHemInt = True
        End Select
    End Sub
    Friend Sub GetBackDartPointHemInt(ByVal WaistLeftDart As Point2d, ByVal BLDartPoint As Point2d, ByVal CbHem As Point2d,
                ByVal BSideHem As Point2d, ByRef BDartPtInt As Point2d)
        gbBDartHemInt = False
        Select Case udtStyle.BWaistStyle
            Case 1
                If BLDartPoint.Y < CbHem.Y Then gbBDartHemInt = True
            Case 2, 3
                FindInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, BDartPtInt)
                If BDartPtInt.Y > -udtSetting.LBDartLength Then gbBDartHemInt = True
        End Select
    End Sub
    Friend Sub CalcFrontDartHemInt(ByVal CfHem As Point2d, ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d, ByVal FSideHem As Point2d,
                ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal FLDartPoint As Point2d)
        ' FSideHem is a ByVal copy that is refreshed here before the leg intersections use it.
        CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
        Select Case udtStyle.FWaistStyle
            Case 1
                If gbFDartHemInt Then
                    FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                    FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                    ' Style 1 finds the intersections only when the flag is set, and puts both at
                    ' the centre front hem level.
                    gdpRightDartInt1.Y = CfHem.Y
                    gdpLeftDartInt1.Y = CfHem.Y
                End If
            Case 2, 3
                FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                ' For styles 2 and 3, both legs take the right leg's hem level.
                gdpLeftDartInt1.Y = gdpRightDartInt1.Y
        End Select
    End Sub
    Friend Sub CalcFrontSideHemInt(ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d, ByRef FSideHem As Point2d)
        Dim DartLength, Length As Double
        If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
            DartLength = udtSetting.FYokeDepth
        Else
            ' The third output of GetSkirtFinLength gives the front depth, and the other outputs
            ' go into the discarded Length; Math.Abs below ignores the depth's sign.
            GetSkirtFinLength(Length, Length, DartLength, Length)
        End If
        Dim CtrHem As Point2d
        CtrHem.X = FSideHip.X
        CtrHem.Y = FSideHip.Y + 0.25
        LocatePtArc(FSideWaist, CtrHem, FSideHip, Math.Abs(DartLength), FSideHem)
    End Sub
    Friend Sub CalcBackSideHemInt(ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d, ByRef BSideHem As Point2d)
        Dim DartLength, Length As Double
        If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
            DartLength = udtSetting.FYokeDepth
        Else
            ' The fourth output gives the back depth.
            GetSkirtFinLength(Length, Length, Length, DartLength)
        End If
        Dim CtrHem As Point2d
        CtrHem.X = BSideHip.X
        CtrHem.Y = BSideHip.Y + 0.25
        LocatePtArc(BSideWaist, CtrHem, BSideHip, Math.Abs(DartLength), BSideHem)
    End Sub
End Module
