''' <summary>
''' Derives quarter-body widths for chest, waist and hip from the measurement and setting records,
''' and finds side-waist positions and waistline lengths for pattern pieces. GetChest and GetHip
''' both recompute chest and hip, apply the same equalising rule when WaistFit is 3, shift one pair
''' between front and back by SideArmPoint, and write all four results to the gd globals. Module
''' fields P0, dpP0 and Int1 are scratch points overwritten by each waistline measurement.
''' </summary>
Module modDartCalculations
    Dim FWDart As Double, BWDart As Double, FChest As Double, BChest As Double, FHip As Double, BHip As Double
    Dim dpP0 As Point2d, dAngle As Double, LegLength As Double, Int1 As Point2d
    Dim WaistLeftDart, WaistRightDart As Point2d
    Dim P0, P4 As Point2d
    Friend Sub GetChest(ByRef FChest As Double, ByRef BChest As Double)
        ' Each side gets a quarter of eased girth scaled by StretchReduction; e.g. ChestCir 36,
        ' ChestEase 2, StretchReduction 0.9 gives 38 / 4 * 0.9 = 8.55 for front and back alike.
        FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 * udtSetting.StretchReduction
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 * udtSetting.StretchReduction

        ' FHip and BHip here are module fields, since only the chest pair is passed in; hip is not
        ' shifted by SideArmPoint below.
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction

        ' With WaistFit 3 chest and hip both take the larger of the two; when equal, either copy
        ' gives the same value.
        If udtStyle.WaistFit = 3 Then
            If FHip > FChest Then
                FChest = FHip
                BChest = BHip
            ElseIf FChest > FHip Then
                FHip = FChest
                BHip = BChest
            Else
                FChest = FHip
                BChest = BHip
            End If
        End If

        ' Both branches move SideArmPoint from back to front, so front plus back stays constant;
        ' e.g. 8.55 each with 0.5 gives 9.05 and 8.05, with -0.5 gives 8.05 and 9.05.
        If udtSetting.SideArmPoint > 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FChest = FChest + (udtSetting.SideArmPoint)
            BChest = BChest + Math.Abs(udtSetting.SideArmPoint)
        End If

        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub
    Friend Sub GetWaist(ByRef FWaist As Double, ByRef BWaist As Double)
        ' Same quarter-girth rule and SideArmPoint transfer as chest, but nothing is written to
        ' globals or module fields.
        FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction

        If udtSetting.SideArmPoint > 0 Then
            FWaist = FWaist + udtSetting.SideArmPoint
            BWaist = BWaist - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FWaist = FWaist + (udtSetting.SideArmPoint)
            BWaist = BWaist + Math.Abs(udtSetting.SideArmPoint)
        End If
    End Sub
    Friend Sub GetHip(ByRef FHip As Double, ByRef BHip As Double)
        ' FChest and BChest here are module fields; unlike GetChest, the SideArmPoint shift below
        ' goes to hip and chest stays unshifted.
        FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 * udtSetting.StretchReduction
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 * udtSetting.StretchReduction

        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction

        If udtStyle.WaistFit = 3 Then
            If FHip > FChest Then
                FChest = FHip
                BChest = BHip
            ElseIf FChest > FHip Then
                FHip = FChest
                BHip = BChest
            Else
                FChest = FHip
                BChest = BHip
            End If

        End If

        If udtSetting.SideArmPoint > 0 Then
            FHip = FHip + udtSetting.SideArmPoint
            BHip = BHip - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FHip = FHip + (udtSetting.SideArmPoint)
            BHip = BHip + Math.Abs(udtSetting.SideArmPoint)
        End If

        ' Globals get unshifted chest and shifted hip, the reverse of GetChest, so whichever of
        ' the two runs last decides them.
        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub
    Friend Sub TrueWaistDartEnd(ByRef WaistDartPt As Point2d, ByRef WaistDartCenter As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)
        ' Both dart legs end at the same WaistDartCenter, which is passed to DrawDartCenter before
        ' the legs are added.
        DrawDartCenter(WaistDartPt, WaistDartCenter)
        AddLineBP(WaistRightDart, WaistDartCenter)
        AddLineBP(WaistLeftDart, WaistDartCenter)
    End Sub
    Friend Sub MeasureFrontWaistline(ByRef CfNeck As Point2d, ByRef CfHem As Point2d, ByRef FArmDepth As Point2d, ByRef SideHem As Point2d)
        ' Locate receives the centre-front line and the neck's Y, with P0 passed to hold its
        ' result; dpP0 sits one unit left at the same height, so the two points define a
        ' horizontal line.
        Locate(CfNeck, CfHem, CfNeck.Y, P0)
        dpP0.X = P0.X - 1
        dpP0.Y = P0.Y
        FindInt(dpP0, P0, FArmDepth, SideHem, Int1)
        ' The waist length is the distance from P0 to the point FindInt returns for the horizontal
        ' and the armdepth-to-side-hem line.
        gdFWaistLength = LINELENGTH(P0, Int1)
    End Sub
    Friend Sub MeasureBackWaistline(ByRef CbNeck As Point2d, ByRef CbHem As Point2d, ByRef gdpBArmDepth As Point2d, ByRef BSideHem As Point2d)
        Locate(CbNeck, CbHem, CbNeck.Y, P0)
        ' The offset is one unit right instead of left; only the line's direction changes, not its
        ' height.
        dpP0.X = P0.X + 1
        dpP0.Y = P0.Y
        FindInt(dpP0, P0, gdpBArmDepth, BSideHem, Int1)
        gdBWaistLength = LINELENGTH(P0, Int1)
    End Sub
    Friend Sub GetBackSideWaist1(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As Point2d)
        Dim BSide As Double

        ' WaistFit values other than 1 to 3 leave the passed X unchanged, while Y is still zeroed.
        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.NumBTorsoDarts > 0 Then
                    ' With back torso darts the side follows hip less 0.75 instead of waist; e.g.
                    ' gdBodyWidth 10, BHip 9.75 gives X = -(10 - 9) = -1.
                    BSideWaist.X = (-(gdBodyWidth - (BHip - 0.75)))
                Else
                    BSideWaist.X = -(gdBodyWidth - BWaist)
                End If
                gdBackWaist = BWaist

            Case 2
                BSideWaist.X = (-(gdBodyWidth - (BHip - 0.75))) : gdBackWaist = BHip - 0.75 - BSide

            Case 3
                ' For WaistFit 3, garment type 6 is placed from hip and every other type from
                ' chest.
                Select Case giGarmentType
                    Case 6
                        BSideWaist.X = (-(gdBodyWidth - BHip)) : gdBackWaist = BHip
                    Case Else
                        BSideWaist.X = (-(gdBodyWidth - BChest)) : gdBackWaist = BChest - BSide
                End Select
        End Select
        BSideWaist.Y = 0
    End Sub
    Friend Sub GetLeotardLegStylesFrontWaistHip(ByRef FWaist As Double, ByRef FHip As Double)
        Select Case giGarmentType
            Case 6
                ' Garment type 6 uses raw girths with no ease and the panty reduction.
                FWaist = (udtMeas.WaistCir) / 4 * udtSetting.PantyStretchReduction
                FHip = (udtMeas.HipCir) / 4 * udtSetting.PantyStretchReduction

            Case 12
                ' Only the style names Bikini and Tankini get the panty reduction; other type 12
                ' styles use the general rule.
                Select Case udtStyleText.UStyle
                    Case "Bikini", "Tankini"
                        FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
                        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
                    Case Else
                        FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                End Select

            Case Else
                FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
        End Select
    End Sub
    ''' <summary>
    ''' Mirrors the front version case for case, so front and back quarters come out equal for the
    ''' same settings.
    ''' </summary>
    Friend Sub GetLeotardLegStylesBackWaistHip(ByRef BWaist As Double, ByRef BHip As Double)
        Select Case giGarmentType
            Case 6
                BWaist = (udtMeas.WaistCir) / 4 * udtSetting.PantyStretchReduction
                BHip = (udtMeas.HipCir) / 4 * udtSetting.PantyStretchReduction

            Case 12
                Select Case udtStyleText.UStyle
                    Case "Bikini", "Tankini"
                        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
                        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
                    Case Else
                        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                End Select

            Case Else
                BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
        End Select
    End Sub
End Module
