' modSleeves routines of modSleeves.vb that 004 also compile (linked).

Partial Module modSleeves

    ''' <summary>
    ''' Drafts a two-piece sleeve: the back half on layer 119 (colSleeve) and the front half on
    ''' layer 120 (colUSleeve). x = 0 is the centre seam, back points lie at negative x and front
    ''' points at positive x, the underarm line is at y = UArmLength and the cap top at y =
    ''' SlvLength. It sets gbShirtSleeve, gdBCapLength, gdFCapLength and gdSleeveOverarmLength, and
    ''' any exception goes to GeneralError with this method's name.
    ''' </summary>
    Friend Sub ShapedTwoPieceSleeve()
        Try

            GetSleeveCapline(FCapline, BCapline, CapHeight)
            'back half of shirt sleeve if cap is < 4"
            ' Gussets added which makes the sleeve cap for a normal man's size 42x34 is = 4"
            '  Then you create a half-shirt sleeve. This would be the design of a youth size.
            '  The size you minipulate to change is the "cap height." for 42 x 34 cap height is = 2.375"

            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight '  Defined Dec 7, 2010
            ' Cap is the average capline times CapHeight plus the SleeveCapHeight setting. For
            ' example, caplines 8 and 9 with CapHeight 0.25 and a setting of 0 give 2.125, which
            ' is 4 or less, so the shirt-sleeve flag is set.
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            ' Each half bicep is the base of a right triangle with the capline as hypotenuse and
            ' Cap as height, so BCapline 5 and Cap 3 give BBicep 4. A Cap larger than either
            ' capline makes the square root NaN.
            BBicep = Math.Sqrt(((BCapline) ^ 2) - (Cap) ^ 2)
            FBicep = Math.Sqrt(((FCapline) ^ 2) - (Cap) ^ 2)
            Bicep = BBicep + FBicep
            'should probably review the pattern and all sleeve related measurements, levels and limits.
            If Bicep > udtMeas.Bicep Then
                ' Elbow stays under the bicep: 1/8 below the measured bicep when the drafted bicep
                ' is larger, otherwise 1/4 below the drafted one.
                Elbow = udtMeas.Bicep - 0.125 'elbow smaller than bicep
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' UArmLength equals SleeveLength, so the wrist line starts at y = 0 and the cap top
            ' stands Cap above the underarm; SleeveLength 23 with Cap 2.125 gives SlvLength
            ' 25.125.
            SlvLength = (Cap + udtSetting.SleeveLength)
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' The half wrist is half the hem setting only when the bicep exceeds that setting;
            ' otherwise it is half the bicep, so bicep 9 with hem 10 gives 4.5.
            If Bicep > udtSetting.SleeveHemCir Then
                dHalfWrist = udtSetting.SleeveHemCir / 2
            Else
                '29 Nov2012 need to make sure sleeve wrist is large enough to fit through hand
                dHalfWrist = Bicep / 2
            End If
            ' The cap points come from Locate on guide lines that run from the underarm to the cap
            ' top. The back guide runs from x = -7/8 of BBicep (-3.5 when BBicep is 4) up to x =
            ' -Bicep/8 at the top.
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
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
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            ' The front guide line for Cap4 and Cap5 runs from 3/4 of FBicep at the underarm to
            ' Bicep/8 at the top.
            dpP0.X = (FBicep / 2) + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = (Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + FBicep / 4
            dpP1.Y = UArmLength
            Distance = (Bicep / 8)
            Locate(dpP0, dpP1, Distance, Cap5)
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            BWristPt.X = -dHalfWrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = dHalfWrist
            FWristPt.Y = BWristPt.Y
            TopCap.X = 0
            TopCap.Y = SlvLength
            Dim FSeamPt, BSeamPt, ElbowCtr As Point2d
            ElbowCtr.X = 0
            ElbowCtr.Y = ShldElbow
            ' The front seam point starts at x = 4 on the wrist line and the back one at x = -4.
            ' The front wrist point turns by -gdRAngle and the back one by +gdRAngle.
            FSeamPt.X = 4
            FSeamPt.Y = BWristPt.Y
            Locate(ElbowCtr, FSeamPt, ShldElbow, FSeamPt)
            Locate(FSeamPt, ElbowCtr, udtSetting.SleeveHemCir / 2, P0)
            LinePt(FSeamPt, P0, udtSetting.SleeveHemCir / 2, -gdRAngle, FWristPt)
            'move wrist points and corresponding cap points to be perpendicular form wrist points to elbows.
            LegLength = LINELENGTH(FUarmPt, FElbowPt)
            ' LegLength is the front seam length from underarm to elbow to wrist. The seam and
            ' wrist points then move by its shortfall from SleeveLength, so 23 against 22.5 gives
            ' a distance of -0.5. The back points reuse this front LegLength.
            LegLength = LegLength + LINELENGTH(FElbowPt, FWristPt)
            Locate(FSeamPt, ElbowCtr, -(udtSetting.SleeveLength - LegLength), FSeamPt)
            Locate(FWristPt, FElbowPt, -(udtSetting.SleeveLength - LegLength), FWristPt)
            BSeamPt.X = -4
            BSeamPt.Y = BWristPt.Y
            Locate(ElbowCtr, BSeamPt, ShldElbow, BSeamPt)
            Locate(BSeamPt, ElbowCtr, udtSetting.SleeveHemCir / 2, P0)
            LinePt(BSeamPt, P0, udtSetting.SleeveHemCir / 2, gdRAngle, BWristPt)
            Locate(BSeamPt, ElbowCtr, -(udtSetting.SleeveLength - LegLength), BSeamPt)
            Locate(BWristPt, BElbowPt, -(udtSetting.SleeveLength - LegLength), BWristPt)
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
            Locate(Cap1, Cap3, 1.5, dpEasePt)
            EaseCircleMarking(dpEasePt)
            'create point on bottom of back cap 1/2 back arm inch from bottom of point cap 1 to 3
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            ' The mark sits gdBArmBot along the cap from the underarm. The arc already covers
            ' BCap1, so only the remainder is laid along Cap1-Cap3: gdBArmBot 3 with BCap1 1.2
            ' leaves 1.8.
            FilledCircleMarking(P0)
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            gdBCapLength = BCap1 + BCap2 + BCap3


            ' Each elbow corner is rounded: the straight segments stop 1 short of the corner, and
            ' an arc through a point 3/4 up the upper leg joins their ends. The centre-seam corner
            ' at ElbowCtr is rounded the same way.
            Locate(BElbowPt, BUArmPt, 1, P0)
            Locate(BElbowPt, BUArmPt, 3 / 4, P2)
            AddLineBP(BUArmPt, P0)
            Locate(BElbowPt, BWristPt, 1, P1)
            AddLineBP(P1, BWristPt)
            AddArcBP(P0, P2, P1)

            Locate(ElbowCtr, TopCap, 1, P0)
            Locate(ElbowCtr, TopCap, 3 / 4, P2)
            AddLineBP(TopCap, P0)
            Locate(ElbowCtr, BSeamPt, 1, P1)
            AddLineBP(P1, BSeamPt)
            AddArcBP(P0, P2, P1)
            AddLineBP(BSeamPt, BWristPt)

            dpP0.X = -1
            dpP0.Y = BElbowPt.Y + 1
            dpP1.X = -1
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 1 / 4
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3
            EaseCircleMarking(Cap4)

            Locate(FElbowPt, FUarmPt, 1, P0)
            Locate(FElbowPt, FUarmPt, 3 / 4, P2)
            AddLineBP(FUarmPt, P0)
            Locate(FElbowPt, FWristPt, 1, P1)
            AddLineBP(P1, FWristPt)
            AddArcBP(P0, P2, P1)
            Locate(ElbowCtr, TopCap, 1, P0)
            Locate(ElbowCtr, TopCap, 3 / 4, P2)
            AddLineBP(TopCap, P0)
            Locate(ElbowCtr, FSeamPt, 1, P1)
            AddLineBP(P1, FSeamPt)
            AddArcBP(P0, P2, P1)
            AddLineBP(FSeamPt, FWristPt)

            dpP0.X = 1
            dpP0.Y = BElbowPt.Y + 1
            dpP1.X = 1
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = 1
            dpP0.Y = SlvLength - 3
            ' DrawText reads gsPieceName, so each name is set just before its call, with the layer
            ' argument of the matching piece.
            gsPieceName = "Sleeve Front"
            DrawText(dpP0, 120)

            'Sleeve name
            dpP0.X = -3
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Back"
            DrawText(dpP0, 119)
            ' Seam allowances are added to each piece only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

            dpP0.X = -3 '20 Aug 2008
            dpP0.Y = 0
            SeparatePieces(119, dpP0)

            ' This is measured vertically from the cap top to the back wrist point, after that
            ' point was moved above.
            gdSleeveOverarmLength = SlvLength - BWristPt.Y

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

End Module
