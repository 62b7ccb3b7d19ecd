''' <summary>
''' Decides whether the front and back darts run past the hemline and, if they do, places the dart
''' leg ends on the hem. GetFrontDartPointHemInt and GetBackDartPointHemInt set the global flags
''' gbFDartHemInt and gbBDartHemInt, and CalcFrontDartHemInt reads the front flag for waist style 1,
''' so the flag must be set first. Each side hem point is placed by an arc from the side waist past
''' the hip, whose length comes from the yoke depth or the finished skirt lengths.
''' </summary>
Module modCalcSheathHemlineInt

    Friend Sub GetFrontDartPointHemInt(WaistRightDart As modStructures.Point2d, FLDartPoint As modStructures.Point2d, CfHem As modStructures.Point2d, FSideHem As modStructures.Point2d, ByRef FDartPtInt As modStructures.Point2d)

        ' The flag is cleared on each call, so a waist style other than 1, 2 or 3 leaves it False.
        gbFDartHemInt = False
        Select Case udtStyle.FWaistStyle
            Case 1
                ' Style 1 compares heights only, setting the flag when the dart point lies below
                ' the centre front hem.
                If FLDartPoint.Y < CfHem.Y Then gbFDartHemInt = True
            Case 2, 3
                FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPtInt)
                ' Styles 2 and 3 test the point on the hem line instead: with LFDartLength 4, Y -3
                ' sets the flag and Y -5 does not.
                If FDartPtInt.Y > -udtSetting.LFDartLength Then gbFDartHemInt = True
        End Select

    End Sub

    Friend Sub GetBackDartPointHemInt(WaistLeftDart As modStructures.Point2d, BLDartPoint As modStructures.Point2d, CbHem As modStructures.Point2d, BSideHem As modStructures.Point2d, ByRef BDartPtInt As modStructures.Point2d)

        gbBDartHemInt = False
        Select Case udtStyle.BWaistStyle
            Case 1
                If BLDartPoint.Y < CbHem.Y Then gbBDartHemInt = True
            Case 2, 3
                FindInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, BDartPtInt)
                If BDartPtInt.Y > -udtSetting.LBDartLength Then gbBDartHemInt = True
        End Select

    End Sub

    Friend Sub CalcFrontDartHemInt(CfHem As modStructures.Point2d, FSideWaist As modStructures.Point2d, FSideHip As modStructures.Point2d, FSideHem As modStructures.Point2d, WaistRightDart As modStructures.Point2d, WaistLeftDart As modStructures.Point2d, FLDartPoint As modStructures.Point2d)

        ' The side hem is placed first because both FindInt calls below use it as an end of the
        ' hem line.
        CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
        Select Case udtStyle.FWaistStyle
            Case 1
                If gbFDartHemInt Then
                    FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                    FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                    ' Both leg ends are levelled to the centre front hem height.
                    gdpRightDartInt1.Y = CfHem.Y
                    gdpLeftDartInt1.Y = CfHem.Y
                End If

            Case 2, 3
                FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                ' The left leg end takes the right one's height so both ends sit on one level.
                gdpLeftDartInt1.Y = gdpRightDartInt1.Y
        End Select

    End Sub

    Friend Sub CalcFrontSideHemInt(FSideWaist As modStructures.Point2d, FSideHip As modStructures.Point2d, ByRef FSideHem As modStructures.Point2d)

        Dim dPara1 As Double

        Dim dpP0 As modStructures.Point2d

        If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
            dPara1 = udtSetting.FYokeDepth
        Else : GetSkirtFinLength(Nothing, Nothing, dPara1, Nothing, Nothing)
        End If
        dpP0.X = FSideHip.X
        ' The point 0.25 above the side hip is the extra point given to LocatePtArc, and Abs keeps
        ' a negative length from being passed as the distance.
        dpP0.Y = FSideHip.Y + 0.25
        Call LocatePtArc(FSideWaist, dpP0, FSideHip, Math.Abs(dPara1), FSideHem)

    End Sub

    Friend Sub CalcBackSideHemInt(BSideWaist As modStructures.Point2d, BSideHip As modStructures.Point2d, ByRef BSideHem As modStructures.Point2d)

        Dim dPara As Double

        Dim dpP0 As modStructures.Point2d

        If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
            ' The yoked case also uses FYokeDepth here, while other cases take the fourth output
            ' of GetSkirtFinLength.
            dPara = udtSetting.FYokeDepth
        Else : GetSkirtFinLength(Nothing, Nothing, Nothing, dPara, Nothing)
        End If
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        Call LocatePtArc(BSideWaist, dpP0, BSideHip, Math.Abs(dPara), BSideHem)

    End Sub

End Module
