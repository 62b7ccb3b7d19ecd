Partial Module modSleeves

    Friend Sub FitFlareSleeve()
        Try
            gbShirtSleeve = False
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            dHalfWrist = udtSetting.SleeveHemCir / 4
            'Start Upper Sleeve
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap1)
            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            PtB.X = -Elbow / 4
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            Call Locate(Cap2, PtA, -0.25, Cap2)
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Call Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap5)
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            Select Case udtStyle.ArmholeType
                Case 1, 2
                    dpP1.X = BUArmPt.X + 0.25
                    dpP1.Y = BUArmPt.Y
                    Call AddArcBP(BUArmPt, dpP1, Cap1)
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
                    Call AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)
                    Call Locate(Cap1, Cap3, 1.5, dpEasePt)
                    Call EaseCircleMarking(dpEasePt)
                    Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    Call FilledCircleMarking(P0)
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = -0.25
                    dpP1.Y = SlvLength
                    Call AddArcBP(dpP0, dpP1, Cap3)
                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
                    gdBCapLength = BCap1 + BCap2 + BCap3
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = 0.25
                    dpP1.Y = SlvLength
                    Call AddArcBP(dpP0, dpP1, Cap5)
                    FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
                    Call AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)
                    Call EaseCircleMarking(Cap4)
                    dpP1.X = FUarmPt.X - 0.25
                    dpP1.Y = FUarmPt.Y
                    Call AddArcBP(Cap4, dpP1, FUarmPt)
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
                    gdFCapLength = FCap1 + FCap2 + FCap3
                    Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    Call FilledRectangleMarking(dpP1)
                Case 3
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    Call AddArcBP(BUArmPt, dpP0, FUarmPt)
                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0
            End Select

            Call AddLineBP(BUArmPt, BElbowPt)
            Call AddLineBP(FUarmPt, FElbowPt)
            Call AddLineBP(BElbowPt, FElbowPt)
            dpP0.X = 0
            dpP0.Y = FElbowPt.Y + 1
            dpP1.X = 0
            dpP1.Y = SlvLength - 2
            Call DrawGrainline(dpP0, dpP1)
            Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25
            Call DrawNotch(dpP0, dpP1)
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Upper Sleeve"
            Call DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0.0# Then
                Call AddSeams(119, colSleeve, True)
            End If
            'Start Lower Sleeve
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            CenterBicep = -(BBicep - Bicep / 2)
            dHalfWrist = Bicep / 2
            BWristPt.X = CenterBicep - dHalfWrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FWristPt.X = CenterBicep + dHalfWrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            If udtStyle.SleeveHemShape = 3 Then
                LegLength = LINELENGTH(BElbowPt, FElbowPt)
                dpP0.X = BElbowPt.X - LegLength * udtSetting.SleeveGathers / 2
                dpP1.X = FElbowPt.X + LegLength * udtSetting.SleeveGathers / 2
                BElbowPt.X = dpP0.X
                FElbowPt.X = dpP1.X
            End If
            Call AddLineBP(BElbowPt, FElbowPt)
            dpP0.X = 0
            dpP0.Y = 2
            dpP1.X = 0
            dpP1.Y = SlvLength
            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.SleeveFlare)
            dpP1.X = FElbowPt.X
            dpP1.Y = BUArmPt.Y - udtSetting.SleeveLength
            LegLength = LINELENGTH(FElbowPt, dpP1)
            Call LinePt(FElbowPt, dpP1, LegLength, dAngle, FWristPt)
            Call AddLineBP(FElbowPt, FWristPt)
            dpP1.X = BElbowPt.X
            dpP1.Y = BUArmPt.Y - udtSetting.SleeveLength
            LegLength = LINELENGTH(BElbowPt, dpP1)
            Call LinePt(BElbowPt, dpP1, LegLength, -dAngle, BWristPt)
            Call AddLineBP(BElbowPt, BWristPt)
            dpP1.X = 0
            dpP1.Y = FWristPt.Y - 0.25
            Call AddArcBP(FWristPt, dpP1, BWristPt)
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.X = 0
            dpP0.Y = FElbowPt.Y - 1
            dpP1.X = 0
            dpP1.Y = FWristPt.Y + 1
            Call DrawGrainline(dpP0, dpP1)
            Call DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
            dpP0.X = -1
            dpP0.Y = FWristPt.Y + 3
            gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
            Call DrawText(dpP0, 120)
            If udtSetting.SeamAll > 0.0# Then
                Call AddSeams(120, colUSleeve, True)
            End If
            dpP0.X = 0
            dpP0.Y = -4
            Call SeparatePieces(120, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub FlaredGoredSleeve()
        Dim dpHemB As modStructures.Point2d
        Dim dpHemF As modStructures.Point2d
        Try
            gbShirtSleeve = False
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            dHalfWrist = udtSetting.SleeveHemCir / 2
            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap1)
            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            PtB.X = -Elbow / 4
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            Call Locate(Cap2, PtA, -0.25, Cap2)
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Call Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap5)
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            BWristPt.X = CenterBicep - dHalfWrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FWristPt.X = CenterBicep + dHalfWrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            Call Locate(BWristPt, FWristPt, udtSetting.SleeveHemCir / 3, dpHemB)
            Call Locate(FWristPt, BWristPt, udtSetting.SleeveHemCir / 3, dpHemF)
            Select Case udtStyle.ArmholeType
                Case 1, 2
                    'BACK SLEEVE
                    gActiveCAD.SetLayer(-1, 119)
                    gActiveCAD.SetColor(-1, colSleeve)
                    dpP1.X = BUArmPt.X + 0.25
                    dpP1.Y = BUArmPt.Y
                    Call AddArcBP(BUArmPt, dpP1, Cap1)
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
                    Call AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)
                    Call Locate(Cap1, Cap3, 1.5, dpEasePt)
                    Call EaseCircleMarking(dpEasePt)
                    Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    Call FilledCircleMarking(P0)
                    Call Locate(BWristPt, BUArmPt, UArmLength - udtSetting.SleeveElbowDepth, P0)
                    Call AddLineBP(BUArmPt, P0)
                    Call Locate(dpHemB, Cap3, UArmLength - udtSetting.SleeveElbowDepth, P1)
                    Call AddLineBP(Cap3, P1)
                    dpP0.X = BWristPt.X - udtSetting.SleeveFlare / 3
                    dpP0.Y = BWristPt.Y
                    dpP1.X = dpHemB.X + udtSetting.SleeveFlare / 3
                    dpP1.Y = dpHemB.Y
                    Call AddLineBP(P0, dpP0)
                    Call AddLineBP(P1, dpP1)
                    Call CircleMarking(P1)
                    Call AddLineBP(dpP0, dpP1)
                    Call LocateMid(P0, P1, dpP0)
                    dpP0.Y = SlvLength - 4
                    dpP1.X = dpP0.X
                    dpP1.Y = gdShWrist - (udtSetting.SleeveLength - 2)
                    Call DrawGrainline(dpP0, dpP1)
                    dpP0.X = dpP0.X - 2
                    dpP0.Y = SlvLength - 6
                    gsPieceName = udtStyleText.SleeveStyle & " Back Sleeve"
                    Call DrawText(dpP0, 119)
                    gActiveCAD.SetLayer(-1, 120)
                    gActiveCAD.SetColor(-1, colUSleeve)
                    dpP0.X = -CapDiff
                    dpP0.Y = SlvLength
                    dpP1.X = -CapDiff
                    dpP1.Y = SlvLength - 0.25
                    Call DrawNotch(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = -0.25
                    dpP1.Y = SlvLength
                    Call AddArcBP(dpP0, dpP1, Cap3)
                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
                    gdBCapLength = BCap1 + BCap2 + BCap3
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = 0.25
                    dpP1.Y = SlvLength
                    Call AddArcBP(dpP0, dpP1, Cap5)
                    FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
                    Call Locate(dpHemB, Cap3, UArmLength - udtSetting.SleeveElbowDepth, P0)
                    Call AddLineBP(Cap3, P0)
                    Call CircleMarking(P0)
                    Call Locate(dpHemF, Cap5, UArmLength - udtSetting.SleeveElbowDepth, P1)
                    Call AddLineBP(Cap5, P1)
                    Call RectangleMarking(P1)
                    dpP0.X = dpHemB.X - udtSetting.SleeveFlare / 3
                    dpP0.Y = dpHemB.Y
                    dpP1.X = dpHemF.X + udtSetting.SleeveFlare / 3
                    dpP1.Y = dpHemF.Y
                    Call AddLineBP(P0, dpP0)
                    Call AddLineBP(P1, dpP1)
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = SlvLength - 2
                    dpP1.X = 0
                    dpP1.Y = BWristPt.Y + 1
                    Call DrawGrainline(dpP0, dpP1)
                    If udtStyle.ArmholeType = 3 Then gdCapDiff = 0
                    dpP0.X = -1
                    dpP0.Y = SlvLength - 3
                    gsPieceName = udtStyleText.SleeveStyle & " Mid Sleeve"
                    Call DrawText(dpP0, 120)
                    gActiveCAD.SetLayer(-1, 101)
                    gActiveCAD.SetColor(-1, colUCFront)
                    Call AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)
                    Call EaseCircleMarking(Cap4)
                    dpP1.X = FUarmPt.X - 0.25
                    dpP1.Y = FUarmPt.Y
                    Call AddArcBP(Cap4, dpP1, FUarmPt)
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
                    gdFCapLength = FCap1 + FCap2 + FCap3
                    Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    Call FilledRectangleMarking(dpP1)
                    Call Locate(FWristPt, FUarmPt, UArmLength - udtSetting.SleeveElbowDepth, P0)
                    Call AddLineBP(FUarmPt, P0)
                    Call Locate(dpHemF, Cap5, UArmLength - udtSetting.SleeveElbowDepth, P1)
                    Call AddLineBP(Cap5, P1)
                    Call RectangleMarking(P1)
                    dpP0.X = FWristPt.X + udtSetting.SleeveFlare / 3
                    dpP0.Y = FWristPt.Y
                    dpP1.X = dpHemF.X - udtSetting.SleeveFlare / 3
                    dpP1.Y = dpHemF.Y
                    Call AddLineBP(P0, dpP0)
                    Call AddLineBP(P1, dpP1)
                    Call AddLineBP(dpP0, dpP1)
                    Call LocateMid(P0, P1, dpP0)
                    dpP0.Y = SlvLength - 4
                    dpP1.X = dpP0.X
                    dpP1.Y = BWristPt.Y + 1
                    Call DrawGrainline(dpP0, dpP1)
                    dpP0.Y = SlvLength - 6
                    gsPieceName = udtStyleText.SleeveStyle & " Front Sleeve"
                    Call DrawText(dpP0, 101)
                Case 3
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    Call AddArcBP(BUArmPt, dpP0, FUarmPt)
                    Call LocatePtArc(BUArmPt, dpP0, FUarmPt, gdBArmBot, dpP1)
                    Call FilledRectangleMarking(dpP1)
                    Call LocatePtArc(FUarmPt, dpP0, BUArmPt, gdFArmBot, dpP1)
                    Call FilledRectangleMarking(dpP1)
                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0
            End Select
            Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            If udtSetting.SeamAll > 0.0# Then
                Call AddSeams(119, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0.0# Then
                Call AddSeams(120, colUSleeve, True)
            End If
            If udtSetting.SeamAll > 0.0# Then
                Call AddSeams(101, colUCFront, True)
            End If
            dpP0.X = -6
            dpP0.Y = 0
            Call SeparatePieces(119, dpP0)
            dpP0.X = 6
            dpP0.Y = 0
            Call SeparatePieces(101, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
