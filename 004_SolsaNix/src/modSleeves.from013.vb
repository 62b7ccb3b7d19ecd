' Members of 013's modSleeves that the code compiled into 004 calls and no module compiled into 004
' holds: copied from 013_GarviNia/src/modSleeves.vb as they stand.
Partial Module modSleeves
    Dim XOffset As Double

    Dim TopCap As Point2d
    Dim P6 As Point2d

    Friend Sub ShapedTwoPieceSleeve()
        Try

            GetSleeveCapline(FCapline, BCapline, CapHeight)
            'back half of shirt sleeve if cap is < 4"
            ' Gussets added which makes the sleeve cap for a normal man's size 42x34 is = 4"
            '  Then you create a half-shirt sleeve. This would be the design of a youth size.
            '  The size you minipulate to change is the "cap height." for 42 x 34 cap height is = 2.375"

            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight '  Defined Dec 7, 2010
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            BBicep = Math.Sqrt(((BCapline) ^ 2) - (Cap) ^ 2)
            FBicep = Math.Sqrt(((FCapline) ^ 2) - (Cap) ^ 2)
            Bicep = BBicep + FBicep
            'should probably review the pattern and all sleeve related measurements, levels and limits.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125 'elbow smaller than bicep
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = (Cap + udtSetting.SleeveLength)
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' dHalfWrist never exceeds half the bicep. A bicep of 12 with a hem of 10 gives 5;
            ' with a hem of 14 it gives 6.
            If Bicep > udtSetting.SleeveHemCir Then
                dHalfWrist = udtSetting.SleeveHemCir / 2
            Else
                '29 Nov2012 need to make sure sleeve wrist is large enough to fit through hand
                dHalfWrist = Bicep / 2
            End If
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
            ' The seam construction below reads BWristPt.Y. Both wrist points are then recomputed
            ' by LinePt.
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
            ' The forearm seam is swung 4 toward the front at wrist level and kept ShldElbow long,
            ' the elbow's height above the wrist. P0 is half the hem back up that seam, and LinePt
            ' sets FWristPt half the hem off it at gdRAngle.
            FSeamPt.X = 4
            FSeamPt.Y = BWristPt.Y
            Locate(ElbowCtr, FSeamPt, ShldElbow, FSeamPt)
            Locate(FSeamPt, ElbowCtr, udtSetting.SleeveHemCir / 2, P0)
            LinePt(FSeamPt, P0, udtSetting.SleeveHemCir / 2, -gdRAngle, FWristPt)
            'move wrist points and corresponding cap points to be perpendicular form wrist points to elbows.
            LegLength = LINELENGTH(FUarmPt, FElbowPt)
            LegLength = LegLength + LINELENGTH(FElbowPt, FWristPt)
            ' The negative distance moves both front wrist corners by the shortfall. SleeveLength
            ' 18 with LegLength 17.5 moves them by 0.5.
            Locate(FSeamPt, ElbowCtr, -(udtSetting.SleeveLength - LegLength), FSeamPt)
            Locate(FWristPt, FElbowPt, -(udtSetting.SleeveLength - LegLength), FWristPt)
            BSeamPt.X = -4
            BSeamPt.Y = BWristPt.Y
            Locate(ElbowCtr, BSeamPt, ShldElbow, BSeamPt)
            Locate(BSeamPt, ElbowCtr, udtSetting.SleeveHemCir / 2, P0)
            LinePt(BSeamPt, P0, udtSetting.SleeveHemCir / 2, gdRAngle, BWristPt)
            ' The back reuses the front LegLength, so both wrist edges move by the same amount.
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
            FilledCircleMarking(P0)
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            gdBCapLength = BCap1 + BCap2 + BCap3


            ' The elbow corner is rounded with a straight line to 1 above the elbow, then an arc
            ' through a point 3/4 above to 1 below, then a straight line to the wrist. No segment
            ' passes through BElbowPt itself.
            Locate(BElbowPt, BUArmPt, 1, P0)
            Locate(BElbowPt, BUArmPt, 3 / 4, P2)
            AddLineBP(BUArmPt, P0)
            Locate(BElbowPt, BWristPt, 1, P1)
            AddLineBP(P1, BWristPt)
            AddArcBP(P0, P2, P1)

            ' The centre seam from TopCap through ElbowCtr is drawn on both layers, so the back
            ' and front pieces share it.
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

            ' Layer 120 is the front piece. Everything drawn from here on belongs to it, and
            ' DrawText and AddSeams address it by 120.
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
            gsPieceName = "Sleeve Front"
            DrawText(dpP0, 120)

            'Sleeve name
            dpP0.X = -3
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Back"
            DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

            dpP0.X = -3 '20 Aug 2008
            dpP0.Y = 0
            SeparatePieces(119, dpP0)

            ' This is the vertical distance from the cap top to the back wrist corner. SlvLength
            ' 21.5 with the wrist at -0.5 gives 22.
            gdSleeveOverarmLength = SlvLength - BWristPt.Y

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub


    Friend Sub OffShoulderSleeve()
        'Purpose: Draws a one piece sleeve with cap that does not attach
        'to the shoulder.
        'Called by: MakeSleeves level modules
#Region "Error Handling"
        Try
#End Region


            Dim MidArm As Double

            MidArm = gdFArmTop + gdBArmTop

            '2. Solve for FCapline
            GetSleeveCapline(FCapline, BCapline, CapHeight)


            '4. Solve for BBicep and FBicep
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapEase
            BBicep = Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            '5. Determine the elbow width
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = Elbow / 2
            BElbow = Elbow / 2

            '6. Solve for sleeve length
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ' The elbow line sits one unit below half the underarm length rather than at a set
            ' elbow depth.
            ShldElbow = (UArmLength / 2) + 1

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)


            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)


            '8. Locate the control points
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            'Extend the cap lines according to the front and back armhole length
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            ' Cap3 is replaced by the point gdBArmBot from the underarm along the back cap, so the
            ' top arc starts where the back marking falls.
            Locate(Cap1, Cap3, gdBArmBot - BCap1, Cap3)

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            ' The front does the same: Cap5 ends up gdFArmBot from the underarm.
            Locate(Cap4, Cap5, gdFArmBot - FCap3, Cap5)

            'Check the leg length of the cap pieces
            LocateMid(Cap3, Cap5, P0)
            dpP0.X = P0.X
            dpP0.Y = P0.Y - 0.25

            LegLength = LENGTHOFARC(Cap3, dpP0, Cap5)

            ' Both branches apply the same shift. When LegLength exceeds MidArm the difference is
            ' negative, so the same formulas pull the sides in. With MidArm 8 and LegLength 6,
            ' each side moves out 1 and the chord widens by 2. The arc is not remeasured
            ' afterwards.
            If MidArm > LegLength Then
                Cap5.X = Cap5.X + (MidArm - LegLength) / 2
                Cap4.X = Cap4.X + (MidArm - LegLength) / 2
                FUarmPt.X = FUarmPt.X + (MidArm - LegLength) / 2

                Cap3.X = Cap3.X - (MidArm - LegLength) / 2
                Cap1.X = Cap1.X - (MidArm - LegLength) / 2
                BUArmPt.X = BUArmPt.X - (MidArm - LegLength) / 2
            ElseIf LegLength > MidArm Then
                Cap5.X = Cap5.X + (MidArm - LegLength) / 2
                Cap4.X = Cap4.X + (MidArm - LegLength) / 2
                FUarmPt.X = FUarmPt.X + (MidArm - LegLength) / 2

                Cap3.X = Cap3.X - (MidArm - LegLength) / 2
                Cap1.X = Cap1.X - (MidArm - LegLength) / 2
                BUArmPt.X = BUArmPt.X - (MidArm - LegLength) / 2
            End If

            Select Case udtStyle.SleeveStyle
                Case 42
                    ' Style 42 adds gathers. Each side moves out MidArm times SleeveGathers over
                    ' 4, so MidArm 8 with gathers 0.5 widens the chord by 2. LegLength is reused
                    ' here as scratch.
                    LegLength = MidArm * udtSetting.SleeveGathers / 4
                    Cap5.X = Cap5.X + LegLength
                    Cap4.X = Cap4.X + LegLength
                    FUarmPt.X = FUarmPt.X + LegLength

                    Cap3.X = Cap3.X - LegLength
                    Cap1.X = Cap1.X - LegLength
                    BUArmPt.X = BUArmPt.X - LegLength
            End Select


            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            AddArcBP(BUArmPt, dpP1, Cap1)
            AddLineBP(Cap1, Cap3)
            FilledCircleMarking(Cap3)

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            AddArcBP(Cap4, dpP1, FUarmPt)
            AddLineBP(Cap4, Cap5)
            FilledRectangleMarking(Cap5)


            LocateMid(Cap3, Cap5, P0)
            dpP0.X = P0.X
            dpP0.Y = P0.Y - 0.25
            AddArcBP(Cap3, dpP0, Cap5)

            DrawSleeveTreatment(SlvLength, FUarmPt, BUArmPt, XOffset)

            gdSleeveSloperYOffset = SlvLength

            dpP0.X = -1
            dpP0.Y = Cap5.Y - 5
            ' The label is always "Left Sleeve" here, whatever the style.
            gsPieceName = "Left Sleeve"
            DrawText(dpP0, 120)

            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            gdSleeveOverarmLength = SlvLength - BWristPt.Y

#Region "Error Handling"
        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
#End Region

    End Sub


    Friend Sub DrawFlaredSleeveSeam()
        Dim dExtent As Double

        dExtent = 10

        ' Elbow heights are reset from SleeveElbowDepth, overwriting the module elbow points for
        ' any later routine.
        BElbowPt.Y = BUArmPt.Y - udtSetting.SleeveElbowDepth
        FElbowPt.Y = FUarmPt.Y - udtSetting.SleeveElbowDepth

        ' The 0.25 gap between P0 and P1 lets the arc to P2 round the turn from the straight upper
        ' seam into the flared lower seam.
        Call Locate(FElbowPt, FUarmPt, 4, P0)
        Call Locate(FElbowPt, FUarmPt, 3.75, P1)

        Call AddLineBP(FUarmPt, P0)

        Call Locate(BElbowPt, BUArmPt, 4, P4)
        Call Locate(BElbowPt, BUArmPt, 3.75, P5)
        Call AddLineBP(BUArmPt, P4)

        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = 0
        ' SlvLength here is the module field, not the parameter of DrawSleeveUnderarmSeam, whose
        ' parameter of the same name hides the field there; the flare angle depends on whatever
        ' the field holds.
        dpP1.Y = SlvLength

        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.SleeveFlare)
        dpP1.X = FElbowPt.X
        dpP1.Y = 0
        LegLength = LINELENGTH(FElbowPt, dpP1)
        ' dpP1 lies straight below the elbow at Y = 0, so the wrist ends at the elbow's height
        ' above Y = 0, turned out by dAngle; the back uses -dAngle so both sides flare alike.
        Call LinePt(FElbowPt, dpP1, LegLength, dAngle, FWristPt)

        'add pivot line for flare
        Call Locate(FElbowPt, FWristPt, 4, P2)
        Call AddArcBP(P0, P1, P2)
        Call AddLineBP(P2, FWristPt)

        dpP1.X = BElbowPt.X
        dpP1.Y = 0
        LegLength = LINELENGTH(BElbowPt, dpP1)
        Call LinePt(BElbowPt, dpP1, LegLength, -dAngle, BWristPt)

        'add pivot line for flare
        Call Locate(BElbowPt, BWristPt, 4, P6)
        Call AddArcBP(P4, P5, P6)
        Call AddLineBP(P6, BWristPt)


        Select Case udtStyleText.SleeveTreatment
            ' This branch does not set gdFinWrist, so it keeps any earlier value.
            Case "Angel"
                'add circular inlay

                'PARAMETERS:
                '1. a 2 inch hole cut into the hem width, it is centered on the side seam
                '2. the notched edges of the inlay piece are cut and then a 30% notched
                '       measurement is added to the created length of the arc used to create the inlay.
                '3. anchor points for the arcs are staged in a side by side box format.

                'let's do the math once
                Call Locate(BWristPt, P6, -dExtent, P0)
                Call Locate(FWristPt, P2, -dExtent, P1)

                'locate arc points
                LegLength = LINELENGTH(BWristPt, FWristPt)
                ' P2 and P3 split the wrist line into thirds; the inlay arc between them is raised
                ' 1 at the centre.
                Call Locate(BWristPt, FWristPt, LegLength / 3, P2)
                Call Locate(FWristPt, BWristPt, LegLength / 3, P3)

                'USE PTS FOR ARC IF THEY HAVE AN ARC, LIKE ANGEL
                Call AddLineBP(BWristPt, P0)
                Call AddLineBP(P0, P2)

                Call AddLineBP(FWristPt, P1)
                Call AddLineBP(P3, P1)

                Call LocateMid(BWristPt, FWristPt, dpP0)
                dpP0.Y = dpP0.Y + 1

                Call AddArcBP(P2, dpP0, P3)


            Case Else

                dpP1.X = 0
                ' The hem arc passes through the fixed point (0, -0.25), so it relies on the
                ' sleeve centre being at X = 0; gdFinWrist is the arc length.
                dpP1.Y = -0.25
                Call AddArcBP(FWristPt, dpP1, BWristPt)
                gdFinWrist = LENGTHOFARC(FWristPt, dpP1, BWristPt)


        End Select


    End Sub


    ''' <summary>
    ''' Reads the module fields BUArmPt, FUarmPt, BBicep and Bicep, which must already hold this
    ''' sleeve's values, and overwrites the module CenterBicep and LegLength. The ByRef parameters
    ''' shadow module fields of the same names, so only the caller's variables change.
    ''' </summary>
    Friend Sub GetWristPts(ByVal XOffset As Double, ByRef BWristPt As modStructures.Point2d, ByRef FWristPt As modStructures.Point2d,
                           ByRef dHalfWrist As Double)
        ' Seam 2 keeps each wrist straight below its underarm point and leaves dHalfWrist alone.
        ' Seams 4 and 5 set only dHalfWrist, and any other seam value leaves all outputs as passed
        ' in.
        Select Case udtStyle.SleeveSeam
            Case 2
                BWristPt.X = BUArmPt.X
                BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                FWristPt.X = FUarmPt.X
                FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            Case 4, 5
                dHalfWrist = udtSetting.SleeveHemCir / 4
            Case 6
                CenterBicep = -(BBicep - (Bicep / 2))
                If Bicep > udtSetting.SleeveHemCir Then
                    dHalfWrist = udtSetting.SleeveHemCir / 2
                Else
                    dHalfWrist = Bicep / 2
                End If
                BWristPt.X = CenterBicep - dHalfWrist
                BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                FWristPt.X = CenterBicep + dHalfWrist + XOffset
                FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            Case 1, 3
                CenterBicep = -(BBicep - (Bicep / 2))
                ' The cuff or hem size applies only when the bicep is wider than the hem;
                ' otherwise the wrist is half the bicep, so the sleeve never widens toward the
                ' hem.
                If Bicep > udtSetting.SleeveHemCir Then
                    If udtStyle.SleeveCuff > 0 Then
                        Select Case udtStyle.SleeveCuff
                            Case 2
                                dHalfWrist = udtSetting.SleeveCuffLength / 2
                            Case 1, 4, 12, 13, 14, 19
                                Select Case udtStyleText.SleevePlacket
                                    Case "Tailored", "Bias Bound"
                                        dHalfWrist = udtSetting.SleeveCuffLength / 2
                                    Case Else
                                        dHalfWrist = udtSetting.SleeveCuffLength / 2
                                End Select
                            Case 17
                                dHalfWrist = udtSetting.SleeveCuffLength / 2
                            Case Else
                                dHalfWrist = udtSetting.SleeveHemCir / 2
                        End Select
                    Else
                        dHalfWrist = udtSetting.SleeveHemCir / 2
                    End If
                Else
                    dHalfWrist = Bicep / 2
                End If
        End Select

        ' For seams 1 and 3 the wrist points are set only here, and a hem shape not listed leaves
        ' them as passed in.
        Select Case udtStyle.SleeveSeam
            Case 1, 3
                Select Case udtStyle.SleeveHemShape
                    Case 1, 7
                        If udtStyle.SleeveStyle = 11 Then
                            If udtStyle.SleevePleat = 2 Then
                                BWristPt.X = CenterBicep - dHalfWrist
                                BWristPt.Y = BUArmPt.Y - (udtSetting.SleeveLength + udtSetting.SleevePleatWidth)
                                FWristPt.X = CenterBicep + dHalfWrist + XOffset
                                FWristPt.Y = BUArmPt.Y - (udtSetting.SleeveLength + udtSetting.SleevePleatWidth)
                            Else
                                BWristPt.X = CenterBicep - dHalfWrist
                                BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                                FWristPt.X = CenterBicep + dHalfWrist + XOffset
                                FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                            End If
                        Else
                            BWristPt.X = CenterBicep - dHalfWrist
                            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                            FWristPt.X = CenterBicep + dHalfWrist + XOffset
                            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        End If
                        Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        Call Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                        ' Levels the hem after each leg has been located on its own line.
                        FWristPt.Y = BWristPt.Y
                    Case 2
                        BWristPt.X = -(dHalfWrist + 0.25)
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = dHalfWrist + 0.25 + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        LegLength = LINELENGTH(BUArmPt, BWristPt)
                        ' The front wrist is placed at the back leg's length so both underarm
                        ' seams match.
                        Call Locate(FUarmPt, FWristPt, LegLength, FWristPt)
                    Case 3
                        ' Flares each leg 2 out beyond its underarm point.
                        BWristPt.X = BUArmPt.X - 2
                        FWristPt.X = FUarmPt.X + 2
                        Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        Call Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                        FWristPt.Y = BWristPt.Y
                    Case 4
                        BWristPt.X = -(dHalfWrist + udtSetting.SleevePleatWidth + 0.25)
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = dHalfWrist + udtSetting.SleevePleatWidth + 0.25 + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        LegLength = LINELENGTH(BUArmPt, BWristPt)
                        Call Locate(FUarmPt, FWristPt, LegLength, FWristPt)
                    Case 5
                        BWristPt.X = CenterBicep - dHalfWrist
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = CenterBicep + dHalfWrist + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        Call Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                        FWristPt.Y = BWristPt.Y
                    Case 6
                        BWristPt.X = CenterBicep - dHalfWrist
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = CenterBicep + dHalfWrist + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        Call Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                        FWristPt.Y = BWristPt.Y

                    Case 8
                        CenterBicep = -(BBicep - (Bicep / 2))
                        If Bicep > udtSetting.SleeveHemCir Then
                            dHalfWrist = udtSetting.SleeveHemCir / 2
                        Else
                            dHalfWrist = Bicep / 2
                        End If
                        BWristPt.X = CenterBicep - dHalfWrist
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = CenterBicep + dHalfWrist + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                End Select

        End Select

    End Sub

End Module
