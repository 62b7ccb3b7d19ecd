' The gored pants 010's DrawJumpsuit draws under its gored tops (JumpsuitGoredPantFront/Back, which no part holds): 005's
' princess seam pants (modJumpsuitPantStyles), their side waist kept where GetPantDimensions puts it, at the bodice's
' waist where 010's tops end their side seams (as JumpsuitSlacks meets them), not moved to 0.75 off the side hip; the side
' front moves as its top's does (the Dolman fronts 4 left, the others by GetSeparatePiecesFrontOffset).
Partial Module modJumpsuitPantStyles

    Friend Sub JumpsuitGoredPantFront()
        Dim dWaistDifference As Double
        Dim WaistDartCenter As Point2d, BustDartPoint As Point2d
        Try
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                 FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            GetFrontDartPoint(BustDartPoint, WaistDartCenter)
            dWaistDifference = GetFrontDartWidth(FWaist, FHip)
            If udtStyle.NumFTorsoDarts > 0 Then dWaistDifference = (Math.Abs(FSideWaist.X) - FWaist) / udtStyle.NumFTorsoDarts
            WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength
            WaistRightDart.X = WaistDartCenter.X + dWaistDifference / 2
            WaistRightDart.Y = CfWaistPt.Y
            WaistLeftDart.X = WaistDartCenter.X - dWaistDifference / 2
            WaistLeftDart.Y = CfWaistPt.Y

            gActiveCAD.SetLayer(-1, uLFront)
            gActiveCAD.SetColor(-1, colLFront)
            AddLineBP(WaistRightDart, WaistDartCenter)
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            dpP1.X = WaistDartCenter.X : dpP1.Y = Ss.Y
            AddLineBP(WaistDartCenter, dpP1)
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = WaistDartCenter.X : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(InseamAtKnee, dpP0)
                gdFKneeWidth = LINELENGTH(dpP0, dpP1)
            End If

            gActiveCAD.SetLayer(-1, uLSFront)
            gActiveCAD.SetColor(-1, colLSFront)
            AddLineBP(WaistLeftDart, WaistDartCenter)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            If udtStyle.WaistFit = fREGULARWAIST Then
                AddLineBP(FSideWaist, FSideHip)
            Else
                AddArcBP(FSideWaist, dpP1, FSideHip)
            End If
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            dpP1.X = WaistDartCenter.X : dpP1.Y = Ss.Y
            AddLineBP(WaistDartCenter, dpP1)
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP1.X = WaistDartCenter.X : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP1, SsAtKnee)
                gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)
            End If
            DrawPrincessPantsFrontSSInseam(WaistDartCenter, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem,
                       Ss, Inseam, SsAtKnee.Y)
            DrawPrincessPantsFrontHemline(WaistDartCenter, Ss, FSideHip, Inseam, FCrotchExt, FCrotchPt)
            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y
            SeparatePieces(uLFront, dpP0)
            If udtStyleText.UStyle = "Dolman" Then dpP0.X = -4# Else GetSeparatePiecesFrontOffset(dpP0)
            dpP0.Y = -CfWaistPt.Y
            SeparatePieces(uLSFront, dpP0)
            gdSloperYOffset = -CfWaistPt.Y
            ChangeJumpsuitLayers(uLFront, uFront)
            ChangeJumpsuitLayers(uLSFront, uSFront)

            If udtSetting.SeamAll > 0# Then AddSeams(uFront, colUFront, True)
            If udtSetting.SeamAll > 0# Then AddSeams(uSFront, colUSFront, True)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    Friend Sub JumpsuitGoredPantBack()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
             FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(Ss, Inseam)
        GetBackDartPoint(BUDartPoint, dpP0)
        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        If udtStyle.NumBTorsoDarts > 0 Then BWDart = (gdBodyWidth - Math.Abs(BSideWaist.X) - BWaist) / udtStyle.NumBTorsoDarts
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2 : WaistLeftDart.Y = CbWaistPt.Y
        WaistRightDart.X = BUDartPoint.X + BWDart / 2 : WaistRightDart.Y = CbWaistPt.Y
        Dim BDartPt2 As Point2d
        BDartPt2.X = BUDartPoint.X : BDartPt2.Y = CbWaistPt.Y - udtSetting.LBDartLength

        gActiveCAD.SetLayer(-1, uLBack)
        gActiveCAD.SetColor(-1, colLBack)
        AddLineBP(WaistLeftDart, BDartPt2)
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        dpP1.X = BDartPt2.X : dpP1.Y = Ss.Y
        AddLineBP(BDartPt2, dpP1)
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP1.X = BDartPt2.X : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(InseamAtKnee, dpP1)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)
        End If

        gActiveCAD.SetLayer(-1, uLSBack)
        gActiveCAD.SetColor(-1, colLSBack)
        AddLineBP(WaistRightDart, BDartPt2)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
        If udtStyle.WaistFit = fREGULARWAIST Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            AddArcBP(BSideHip, dpP1, BSideWaist)
        End If
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        dpP1.X = BDartPt2.X : dpP1.Y = Ss.Y
        AddLineBP(BDartPt2, dpP1)
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = BDartPt2.X : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(dpP0, SsAtKnee)
            gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)
        End If
        DrawPrincessPantsBackSSInseam(BDartPt2, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem,
            Ss, Inseam, SsAtKnee.Y)
        DrawPrincessPantsBackHemline(BDartPt2, Ss, Inseam, BSideHip)

        dpP0.X = gdBackXOffset : dpP0.Y = -CbWaistPt.Y
        SeparatePieces(uLBack, dpP0)
        dpP0.X = gdSideBackXOffset
        SeparatePieces(uLSBack, dpP0)
        ChangeJumpsuitLayers(uLBack, uBack)
        ChangeJumpsuitLayers(uLSBack, uSBack)

        If udtSetting.SeamAll > 0# Then AddSeams(uBack, colUBack, True)
        If udtSetting.SeamAll > 0# Then AddSeams(uSBack, colUSBack, True)
    End Sub

End Module
