Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module modSleeves
    ' Points for drawing sleeves

    ' Shirt Sleeve Points


    ' ADDED CODE 6/07/2005: Oversized Sleeve
    Friend Sub OversizedSleeve()
        ' DESCRIPTION:  Simple shirt sleeve.
        ' Dimensions:
        ' Length from shoulder to wrist (inches)
        ' Upper arm width at widest (inches)
        ' Width at wrist (inches)
        ' ASSUMPTIONS:
        ' 1) sloper is being drawn on the x-axis.  x=0 is the location
        '    of the front armscye point.
        ' 2) sleeve width and sleeve placket are drawn on the positive side
        '    of the y-axis.
        ' 3) sloper is for left side of body 
        Try

            ' Layer 119 holds the sleeve piece; layer 126 holds the lower sleeve.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            gbShirtSleeve = False

            Dim dLENGTH As Double = udtSetting.SleeveLength
            BUArmPt.X = -gdBArmLength
            BUArmPt.Y = dLENGTH

            FUarmPt.X = gdFArmLength
            FUarmPt.Y = dLENGTH

            ' Oversized sleeve splits the bicep evenly. Example: back arm 6 and front arm 7 give
            ' 6.5 per side and a bicep of 13.
            BBicep = LINELENGTH(BUArmPt, FUarmPt) / 2
            FBicep = BBicep
            Bicep = BBicep + FBicep

            AddLineBP(BUArmPt, FUarmPt)

            FilledRectangleMarking(FUarmPt)
            FilledCircleMarking(BUArmPt)

            DrawSleeveUnderarmSeam(dLENGTH, 0#)

            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            If (udtStyle.SleeveDetachable = True) Then
                dpP0.X = 0
                dpP0.Y = dLENGTH - 0.5
                dpP1.X = 0
                ' Grainline stays inside the upper part that remains after the lower sleeve is
                ' split off.
                dpP1.Y = dLENGTH - (udtDefault.SleeveShortLen - 0.5)
                DrawGrainline(dpP0, dpP1)
            Else
                dpP0.X = 0
                dpP0.Y = dLENGTH - 2
                dpP1.X = 0
                ' BWristPt is not set in this routine; the grainline end uses its current value.
                dpP1.Y = BWristPt.Y + 1
                DrawGrainline(dpP0, dpP1)
            End If

            dpP0.X = 0
            dpP0.Y = dLENGTH
            dpP1.X = 0
            dpP1.Y = dLENGTH - 0.25
            DrawNotch(dpP0, dpP1)

            'print description
            dpP0.X = -1
            dpP0.Y = dLENGTH - 2
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            gdCapDiff = 0 ' Not used in this sleeve style
            gdBCapDiff = 0 ' Not used in this sleeve style

            ' Later flaring offsets sleeve points by this Y.
            gdSleeveSloperYOffset = dLENGTH ' used for flaring  

            If (udtSetting.SeamAll > 0) Then
                AddSeams(119, colSleeve, True)
            End If ' use seam allowances for all pieces 
            ' only draw separate layer for the lower sleeve if 
            If (udtStyle.SleeveDetachable = True) Then
                dpP0.X = -1
                dpP0.Y = FWristPt.Y + 4
                gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
                DrawText(dpP0, 126)
                If (udtSetting.SeamAll > 0) Then
                    AddSeams(126, colSleeveShort, True)
                End If ' use seam allowances for all pieces 
                dpP0.X = 0
                dpP0.Y = -5
                ' Moves the lower sleeve layer 5 down so it does not overlap the upper sleeve.
                SeparatePieces(126, dpP0)
            End If

            ' Hoodie sleeves are moved 12 along X.
            If udtStyleText.UStyle = "Hoodie" Then
                dpP0.X = 12
                dpP0.Y = 0
                SeparatePieces(119, dpP0)
            End If

        Catch ex As Exception
            Dim sProcName As [String] = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub RaglanNoDartSleeve()
        ' DESCRIPTION:  Raglan sleeve without dart.
        ' ASSUMPTIONS:
        ' 1) sloper is being drawn on the x-axis. 
        ' 2) sleeve width and sleeve placket are drawn on the 
        '    positive side of the y-axis.
        ' 3) sloper is for left side of body 
        Dim dOffsetX As Double
        Dim dOffsetY As Double
        Dim CapPt As Point2d

        Dim MidFChest As Point2d
        Dim MidBChest As Point2d
        Dim P10 As Point2d
        Dim P3 As Point2d
        Dim P9 As Point2d
        Dim P6 As Point2d

        Dim PC As Point2d


        Try

            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)

            Bicep = BBicep + FBicep
            ' Elbow comes from the smaller of the drafted bicep and the measured bicep, minus a
            ' little ease.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            ' Elbow halves come from the setting; Elbow itself only places PtB.
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' Full sleeve height: cap, then sleeve length, then shoulder height.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight

            UArmLength = udtSetting.SleeveLength
            ' X of the bicep centre, equal to (FBicep - BBicep) / 2; with the figures above about
            ' -0.31.
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            Wrist = udtSetting.SleeveHemCir / 4


            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8 ' marked point from armscye point.
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8 ' marked point from armscye point.
            Locate(dpP0, dpP1, Distance, Cap3)


            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4 ' marked point from armscye point.
            Locate(dpP0, dpP1, Distance, Cap4)


            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8 ' marked point from armscye point.
            Locate(dpP0, dpP1, Distance, Cap5)

            ' Locate Top Armscye and Elbow Points
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength

            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            PC.X = 0
            PC.Y = FUarmPt.Y + Cap + gdFShLth


            CapPt.X = CenterBicep
            CapPt.Y = FUarmPt.Y + Cap

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' Locate collar balance points
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            ' Arc length already used from the underarm to Cap1; the rest of the bodice back lower
            ' armhole is laid beyond it, so the sleeve armhole up to Cap2 matches the bodice.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            Locate(Cap1, Cap3, gdBLowerArmLength - BCap1, Cap2)
            LocatePtArc(BUArmPt, Cap1, Cap2, gdBLowerArmLength, Cap2)
            ' Offset that moves the bodice back mid-arm point onto Cap2; the bodice shoulder, neck
            ' and chest points below are shifted by the same amount.
            dOffsetX = Cap2.X - gdpBMidArm.X
            dOffsetY = Cap2.Y - gdpBMidArm.Y

            dpP1.X = gdpBShldPt.X + dOffsetX
            dpP1.Y = gdpBShldPt.Y + dOffsetY
            dpP2.X = 0
            dpP2.Y = SlvLength + 0.25
            ' Rotation about Cap2 that turns the shifted bodice shoulder toward a target 0.25
            ' above the sleeve top; the neck and chest points are turned by the same angle.
            dAngle = CalcAngle(Cap2, dpP1, dpP2)
            P9.X = gdpBMidNeck.X + dOffsetX
            P9.Y = gdpBMidNeck.Y + dOffsetY
            LegLength = LINELENGTH(DartPoint, P9)
            LinePt(Cap2, P9, LegLength, dAngle, P9)
            P6.X = gdpBMidChest.X + dOffsetX
            P6.Y = gdpBMidChest.Y + dOffsetY
            LegLength = LINELENGTH(DartPoint, P6)
            LinePt(Cap2, P6, LegLength, dAngle, P6)

            ' Neck point moves by the full bicep-centre offset, the chest point by only half of
            ' it.
            P9.X = P9.X + CenterBicep
            P6.X = P6.X + CenterBicep / 2


            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            Locate(Cap4, Cap5, gdFLowerArmLength - FCap3, Cap6)
            LocatePtArc(FUarmPt, dpP1, Cap6, gdFLowerArmLength, Cap6)

            dOffsetX = Cap6.X - gdpFMidArm.X
            dOffsetY = Cap6.Y - gdpFMidArm.Y

            dpP1.X = gdpFShldPt.X + dOffsetX
            dpP1.Y = gdpFShldPt.Y + dOffsetY
            dpP2.X = 0
            ' The front target sits 1.25 above the sleeve top, higher than the back's 0.25, so the
            ' front points turn by a different angle.
            dpP2.Y = SlvLength + 1.25
            dAngle = CalcAngle(Cap6, dpP1, dpP2)
            P10.X = gdpFMidNeck.X + dOffsetX
            P10.Y = gdpFMidNeck.Y + dOffsetY
            LegLength = LINELENGTH(DartPoint, P10)
            LinePt(Cap6, P10, LegLength, dAngle, P10)
            P3.X = gdpFMidChest.X + dOffsetX
            P3.Y = gdpFMidChest.Y + dOffsetY
            LegLength = LINELENGTH(DartPoint, P3)
            LinePt(Cap6, P3, LegLength, dAngle, P3)

            P10.X = P10.X + CenterBicep
            P3.X = P3.X + CenterBicep / 2

            LocateMid(P10, P9, PC)
            Locate(P9, PC, 2, MidBChest)
            Locate(P10, PC, 2, MidFChest)


            ' Front chest point is set at the same distance from the cap point as the back chest
            ' point.
            LegLength = LINELENGTH(MidBChest, CapPt)
            Locate(CapPt, MidFChest, LegLength, MidFChest)

            ' Both chest points collapse to their midpoint so front and back raglan lines start
            ' from one shared point.
            LocateMid(MidFChest, MidBChest, P0)
            MidFChest.X = P0.X
            MidFChest.Y = P0.Y
            MidBChest.X = P0.X
            MidBChest.Y = P0.Y


            Locate(MidFChest, P10, 1, P10)
            Locate(MidBChest, P9, 1, P9)

            ' Re-places each neck point along its line from the balance point at the bodice upper
            ' arm length, so the raglan seams match the bodice.
            Locate(Cap6, P10, gdFUpperArmLength, P10)
            Locate(Cap2, P9, gdBUpperArmLength, P9)

            FilledCircleMarking(Cap2)
            AddArcBP(BUArmPt, Cap1, Cap2)

            LocateMid(P10, P9, P0)
            ' Dips the neck curve 0.1 below the straight line between the two neck points.
            P0.Y = P0.Y - 0.1
            AddArcBP(P9, P0, P10)
            ' The sleeve neck arc is split evenly onto the front and back neck lengths. These add
            ' to the totals, so every run of this routine makes them longer.
            LegLength = LENGTHOFARC(P9, P0, P10)
            gdFNeckLength = gdFNeckLength + LegLength / 2
            gdBNeckLength = gdBNeckLength + LegLength / 2

            AddLineBP(P9, Cap2)

            FilledRectangleMarking(Cap6)
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            AddArcBP(FUarmPt, dpP1, Cap6)

            AddLineBP(P10, Cap6)

            DrawSleeveUnderarmSeam(SlvLength, 0#)

            dpP0.X = 0
            dpP0.Y = SlvLength - 3
            dpP1.X = 0
            dpP1.Y = SlvLength - 8
            ' Raglan sleeve is cut on the bias.
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            dpP0.X = CenterBicep
            dpP0.Y = 5
            'print description
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)


            If (udtSetting.SeamAll > 0) Then
                AddSeams(119, colSleeve, True)
            End If ' use seam allowances for all pieces 
            ' only draw separate layer for the lower sleeve if 


            If (udtStyle.SleeveDetachable = True) Then
                dpP0.X = -1
                ' Label position follows FWristPt, which this routine does not set.
                dpP0.Y = FWristPt.Y + 4
                gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
                DrawText(dpP0, 126)
                If (udtSetting.SeamAll > 0) Then
                    AddSeams(126, colSleeveShort, True)
                End If ' use seam allowances for all pieces 
                dpP0.X = 0
                dpP0.Y = -5
                SeparatePieces(126, dpP0)
            End If

            gdCapDiff = 0 ' Not used in this sleeve style
            gdBCapDiff = 0 ' Not used in this sleeve style - Tuck Length in used for this
            gdSleeveSloperYOffset = SlvLength ' used for flaring 
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

        Catch ex As Exception
            Dim sProcName As [String] = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
