' modSleeves routines of modSleeves.3.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On
Imports System.Math
Imports CADEngineCameo.NET

Partial Module modSleeves

    ''' <summary>
    ''' Sets the shared sleeve points (BUArmPt, FUarmPt, the elbow points and Cap1 to Cap5) and the
    ''' globals that GetWristPts and DrawSleeveTreatment read. It also sets the gd sleeve globals
    ''' for later pieces. Every step depends on GetSleeveCapline running first.
    ''' </summary>
    Friend Sub OffShoulderSleeve()
        'Purpose: Draws a one piece sleeve with cap that does not attach
        'to the shoulder.
        'Called by: MakeSleeves level modules
#Region "Error Handling"
        Try
#End Region


            Dim MidArm As Double

            ' The front and back arm-top lengths together give the target length of the cap's
            ' middle arc, which joins Cap3 to Cap5.
            MidArm = gdFArmTop + gdBArmTop

            '2. Solve for FCapline
            GetSleeveCapline(FCapline, BCapline, CapHeight)


            '4. Solve for BBicep and FBicep
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapEase
            ' Each bicep half is a leg of a right triangle with the capline as hypotenuse and Cap
            ' as the other leg. For example, a capline of 8 and a Cap of 5 give Sqrt(39), about
            ' 6.24. If Cap exceeds the capline, Math.Sqrt returns NaN.
            BBicep = Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            '5. Determine the elbow width
            If Bicep > udtMeas.Bicep Then
                ' The elbow is always narrower than the bicep. It is 1/8 under the measured bicep
                ' when the draft is wider, otherwise 1/4 under the draft.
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
            ' The elbow level sits one unit above half the underarm length.
            ShldElbow = (UArmLength / 2) + 1

            ' Layer 120 is used again for the label and the seams below.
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
            ' The back underarm curve is measured, then Cap3 is moved along Cap1–Cap3 so that the
            ' curve plus the line equals gdBArmBot. For example, gdBArmBot 3 and a curve of 1.2
            ' put Cap3 1.8 from Cap1.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            Locate(Cap1, Cap3, gdBArmBot - BCap1, Cap3)

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            Locate(Cap4, Cap5, gdFArmBot - FCap3, Cap5)

            'Check the leg length of the cap pieces
            LocateMid(Cap3, Cap5, P0)
            dpP0.X = P0.X
            dpP0.Y = P0.Y - 0.25

            ' The middle arc is measured with the same 0.25 sag that is drawn later.
            LegLength = LENGTHOFARC(Cap3, dpP0, Cap5)

            ' Half the shortfall or excess moves each side outward or inward. For example, MidArm
            ' 10 and LegLength 9 move each side 0.5 outward. Both branches use the same formula,
            ' and the sign does the work.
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
                    ' Style 42 spreads each side by a further quarter of MidArm times the gathers
                    ' setting.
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
            ' A circle marks the back and a rectangle marks the front.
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
            gsPieceName = "Left Sleeve"
            DrawText(dpP0, 120)

            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            ' BWristPt here is the value left after DrawSleeveTreatment, so this must run after
            ' it.
            gdSleeveOverarmLength = SlvLength - BWristPt.Y

#Region "Error Handling"
        Catch ex As System.Exception
            ' Errors go to GeneralError under this method's name, and the caller sees no
            ' exception.
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
#End Region

    End Sub

End Module
