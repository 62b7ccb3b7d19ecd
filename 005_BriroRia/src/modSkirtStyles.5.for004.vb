' modSkirtStyles routines of modSkirtStyles.5.vb that 004 also compile (linked): moved here as they stand.

Partial Module modSkirtStyles

    Friend Sub StraightGatheredSkirtFront()

        '***************************************************************************
        ' SUB:              StraightGatheredSkirtFront
        '
        ' Description:      Draws the front panel of a gathered straight skirt.
        '
        ' Parameters:       n/a
        '
        ' Returns:          n/a
        '***************************************************************************

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' This is the gathered quarter-panel width. For example, waist 28, ease 1 and gathers
            ' 1.5 give 29 / 4 × 1.5 = 10.875.
            Dim d As Double = (udtSetting.SkirtGathers) * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            CfWaistPt.X = 0

            If udtStyle.ULength = 3 Then
                ' With ULength 3 the waist sits RaiseWaist above the finished length.
                CfWaistPt.Y = udtSetting.SkirtFinLength + udtSetting.RaiseWaist
            Else
                CfWaistPt.Y = udtSetting.SkirtFinLength
            End If

            FSideWaist.X = -d
            FSideWaist.Y = CfWaistPt.Y

            FSideHip.X = FSideWaist.X
            ' Hip height is measured from the hem, not from a raised waist. For example, 24 − 8
            ' gives 16.
            FSideHip.Y = udtSetting.SkirtFinLength - udtSetting.HipDepth

            Select Case udtStyle.FWaistStyle

                Case 2
                    ' Only the CF point moves. FSideWaist has already copied the base height, so
                    ' the waistline slopes toward the side.
                    CfWaistPt.Y = CfWaistPt.Y + udtSetting.CfWaistDepth

                Case 3
                    CfWaistPt.Y = CfWaistPt.Y - udtSetting.CfWaistDepth

            End Select

            'CfHem - center front hemline point
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' This records the ungathered quarter waist, without SkirtGathers. For example, 29 / 4
            ' gives 7.25.
            gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            ' StraightGatheredSkirtBack does not assign gdBWaistLength, so the back keeps this
            ' value.
            gdBWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4

            'Update
            Select Case udtStyle.LWaist

                ' LWaist 2, 3, 5 and 10 get a casing on skirts only. A dress gets a plain waist
                ' line.
                Case 2, 3, 5, 10
                    If giGarmentType = ModelTypes.Dress Then
                        AddLineBP(CfWaistPt, FSideWaist)
                    Else
                        DrawSkirtFrontCasing(CfWaistPt,
                                             FSideWaist,
                                             FSideHip)
                    End If

                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)

            End Select

            ' The side hem X is forced after CalcFrontSkirtHemline, so the side seam drops
            ' straight from the waist. Its Y is left as that call set it.
            FSideHem.X = -d

            'SideClosure
            If udtStyle.LClosure = 15 Then

                ' With LClosure 15 the side is drawn only from hip to hem. The waist-to-hip part
                ' is left to the button closure routine.
                DrawMarkings(FSideWaist, FSideHip)
                AddLineBP(FSideHip, FSideHem)
                FrontSideButtonClosure(CfWaistPt,
                                       FSideWaist,
                                       FSideHip)
            Else

                AddLineBP(FSideWaist, FSideHem)
            End If

            SkirtFrontHemShapes(CfHem, FSideHem)

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"

            Call DrawStyleText(dpP0,
                               108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    Friend Sub StraightGatheredSkirtBack()

        '***************************************************************************
        ' SUB:              StraightGatheredSkirtBack
        '
        ' Description:      Draws the back panel of a gathered straight skirt.
        '
        ' Parameters:       n/a
        '
        ' Returns:          n/a
        '***************************************************************************

        Try

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            Dim d As Double = (udtSetting.SkirtGathers) * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            ' CB lies at −gdBodyWidth, and the side waist lies d to its right. For example, 30 and
            ' 10.875 put the side at −19.125.
            CbWaistPt.X = -gdBodyWidth

            If udtStyle.ULength = 3 Then
                CbWaistPt.Y = udtSetting.SkirtFinLength + udtSetting.RaiseWaist
            Else
                CbWaistPt.Y = udtSetting.SkirtFinLength
            End If

            BSideWaist.X = -(gdBodyWidth - d)
            BSideWaist.Y = CbWaistPt.Y

            BSideHip.X = BSideWaist.X
            BSideHip.Y = udtSetting.SkirtFinLength - udtSetting.HipDepth

            Select Case udtStyle.BWaistStyle

                Case 2
                    CbWaistPt.Y = CbWaistPt.Y + udtSetting.CbWaistDepth

                Case 3
                    CbWaistPt.Y = CbWaistPt.Y - udtSetting.CbWaistDepth

            End Select
            ' HemShape 7 lowers the CB hem point FrontHemDepth below the hemline before
            ' CalcBackSkirtHemline reads it.
            CbHem.X = CbWaistPt.X
            CbHem.Y = 0

            Select Case udtStyle.HemShape

                Case 7
                    CbHem.Y = CbHem.Y - udtSetting.FrontHemDepth

            End Select

            'CbHem - center back hemline point
            CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

            'Stitching
            SkirtBackSeams(CbWaistPt, CbHem)

            ' The side hem X is forced after the hemline call, so the side seam stays vertical.
            BSideHem.X = BSideWaist.X

            'Update
            Select Case udtStyle.LWaist

                Case 2, 3, 5, 10
                    If giGarmentType = ModelTypes.Dress Then
                        AddLineBP(CbWaistPt, BSideWaist)
                    Else
                        DrawSkirtBackCasing(CbWaistPt,
                                            BSideWaist,
                                            BSideHip)
                    End If

                Case Else
                    AddLineBP(CbWaistPt, BSideWaist)

            End Select

            'SideClosure
            If udtStyle.LClosure = 15 Then

                DrawMarkings(BSideWaist, BSideHip)
                AddLineBP(BSideHip, BSideHem)
                BackSideButtonClosure(CbWaistPt,
                                      BSideWaist,
                                      BSideHip)
            Else

                AddLineBP(BSideWaist, BSideHem)
            End If

            SkirtBackHemShapes(CbHem, BSideHem)

            If udtSetting.SeamAll > 0 Then
                AddSeams(112, colLBack, True)
            End If

            dpP0.X = CbWaistPt.X + 4
            ' CfWaistPt is not assigned in this routine, so the label height comes from whatever
            ' value the last routine that set CfWaistPt left in this module-level point.
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Back"

            Call DrawText(dpP0,
                          112)

            ' The back is shifted by 1.5 × d. For example, d = 10.875 gives −16.3125.
            dpP0.X = -(d * 1.5)
            dpP0.Y = 0

            SeparatePieces(112, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub

End Module
