' Drafts the sleeve piece into the active CAD drawing on layer 119, in one of three shapes: a
' one-piece sleeve with a shaped cap, a circle sleeve, or a circle sleeve whose outer edge is
' offset. All three size the sleeve from the armhole lengths gdBArmLength and gdFArmLength and
' from udtSetting. They work through shared module-level points such as dpP0 and dpP1 and write
' results back to globals: the cap lengths, gdCapDiff and gsPieceName. Each routine catches any
' exception and passes it to GeneralError together with its own method name.
Option Strict Off
Option Explicit On

Imports System.Math
Imports CADEngineCameo.NET

Partial Module modSleeves

#Region "Module level variable declarations"


#End Region

    Friend Sub CapSleeve()
        'Purpose: Draws a one piece sleeve with cap
        'Called by: MakeSleeves level modules
#Region "Error Handling"
        Try
#End Region

            gbShirtSleeve = False
            ' Each capline is its armhole length plus cap ease, and becomes the hypotenuse of a
            ' right triangle whose legs are the cap height and that side's half bicep.
            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase

            ' An ArmholeType other than 1, 2 or 3 leaves CapHeight at its previous value.
            Select Case udtStyle.ArmholeType
                Case 1
                    CapHeight = 0.6 - gdCapIncrement
                Case 2
                    CapHeight = 0.4 - gdCapIncrement
                Case 3
                    CapHeight = 0.2 - gdCapIncrement
            End Select


            '4. Solve for BBicep and FBicep
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            ' Example: capline 10 on both sides, CapHeight 0.6 and SleeveCapHeight 0 give Cap 6,
            ' so each half bicep is Sqrt(100 - 36) = 8 and Bicep is 16. Each capline must be at
            ' least Cap, otherwise Sqrt returns NaN.
            BBicep = Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            ' The cap is lowered by half an inch only after the bicep widths are solved, so the
            ' triangle above uses the full height.
            Cap = Cap - 0.5

            '5. Determine the elbow width
            If Bicep > udtMeas.Bicep Then
                ' When the drafted bicep is wider than the measured one, the elbow is taken from
                ' the body measurement instead. Elbow is used only to place PtB below.
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2


            '6. Solve for sleeve length
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            ' The wrist sits at Y = 0, the underarm at SleeveLength and the cap top at SlvLength.
            ' Back points lie at negative X and front points at positive X.
            UArmLength = udtSetting.SleeveLength
            ' This works out to (FBicep - BBicep) / 2, the offset of the bicep midpoint from X =
            ' 0.
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' The wrist starts as wide as the bicep and is narrowed by 0.125 on each side further
            ' down.
            dHalfWrist = Bicep / 2

            '7. Locate the cap vertex points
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
            ' Cap2 comes from the intersection of line A-B with line C-D, then is moved with a
            ' distance of -0.25 relative to PtA.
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
            BWristPt.X = -dHalfWrist
            BWristPt.Y = 0
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = dHalfWrist
            FWristPt.Y = 0
            'Using the math calculations, set the hem to rise
            'according to the rail angle.
            Locate(FUarmPt, FWristPt, 1, FWristPt)
            Locate(BUArmPt, BWristPt, 1, BWristPt)

            'Adjust the hem for hem width
            FWristPt.X = FWristPt.X - 0.125
            BWristPt.X = BWristPt.X + 0.125
            ' MidHem is placed from the back side seam using gdRAngle, and then dropped 0.1 so the
            ' hem curve sags slightly in the middle.
            LinePt(BWristPt, BUArmPt, 0.5, -gdRAngle, MidHem)
            'Lower the middle hem point a bit so it's easier to sew.
            MidHem.Y = MidHem.Y - 0.1

            '9. Draw the ONEPCSL
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)


            ' Types 1 and 2 draw the cap in pieces: an arc, a line and an arc on each side, with
            ' each piece measured into gdBCapLength and gdFCapLength. Type 3 draws one arc across
            ' the whole cap.
            Select Case udtStyle.ArmholeType
                Case 1, 2
                    dpP1.X = BUArmPt.X + 0.25
                    dpP1.Y = BUArmPt.Y
                    AddArcBP(BUArmPt, dpP1, Cap1)
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
                    AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)

                    ' The ease circle sits 1.5 along the back cap line from Cap1.
                    Locate(Cap1, Cap3, 1.5, dpEasePt)
                    EaseCircleMarking(dpEasePt)

                    ' The back notch lies gdBArmBot along the cap overall; the arc length already
                    ' used up (BCap1) is taken off before measuring along the line.
                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)

                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = -0.25
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, Cap3)
                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
                    gdBCapLength = BCap1 + BCap2 + BCap3

                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = 0.25
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, Cap5)
                    FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
                    AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)
                    dpP1.X = FUarmPt.X - 0.25
                    dpP1.Y = FUarmPt.Y
                    AddArcBP(Cap4, dpP1, FUarmPt)

                    EaseCircleMarking(Cap4)

                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
                    gdFCapLength = FCap1 + FCap2 + FCap3

                    ' The front notch uses the same method with gdFArmBot and FCap3, and is marked
                    ' with a rectangle rather than a circle.
                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    FilledRectangleMarking(dpP1)

                Case 3
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    AddArcBP(BUArmPt, dpP0, FUarmPt)
                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    ' With a single-arc cap, the full cap length is stored as the front length and
                    ' the back length is zero.
                    gdBCapLength = 0
            End Select

            AddLineBP(BUArmPt, BWristPt)
            AddLineBP(FUarmPt, FWristPt)
            AddArcBP(BWristPt, MidHem, FWristPt)

            ' CapDiff sets where the grainline and the shoulder notch fall horizontally. Both are
            ' drawn at X = -CapDiff.
            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

            dpP0.X = -CapDiff
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)


            dpP0.X = -1
            dpP0.Y = SlvLength - 1
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            ' Seam allowances are added only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If

#Region "Error Handling"
        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
#End Region

    End Sub

    Friend Sub CircleSleeve()

#Region "Error Handling"
        Try
#End Region

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            Dim dPathLength As Double
            Dim dRadius As Double
            dPathLength = gdBArmLength + gdFArmLength
            ' The armhole path length is treated as a circumference: dividing by 2π gives the
            ' radius. Example: 9 + 9 = 18 gives a radius of about 2.865.
            dRadius = dPathLength / 6.28318530717958

            'Draws a 2D circle sleeve by the path length
            'and the length of the sleeve.
            Dim dpOrigin As Point2d
            Dim dpCenter As Point2d
            dpOrigin.X = 0
            dpOrigin.Y = 0

            dpCenter.X = 0
            dpCenter.Y = dRadius
            ' Both circles are anchored at dpOrigin. The second point lies dRadius away for the
            ' inner circle and SleeveLength + dRadius away for the outer one, so the ring between
            ' them is SleeveLength wide.
            AddCircleBP(dpOrigin, dpCenter)
            dpCenter.Y = udtSetting.SleeveLength + dRadius
            AddCircleBP(dpOrigin, dpCenter)

            If udtSetting.SeamAll > 0 Then    'Draw the seams for the sleeve
                ' The inner seam line moves SeamAll toward the centre and the outer one moves
                ' SeamAll outward. Each new circle is fetched with Last so it can be recoloured.
                dpCenter.Y = dRadius - udtSetting.SeamAll
                AddCircleBP(dpOrigin, dpCenter)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                gActiveCAD.SetColor(glEHandle0, colSeams)
                dpCenter.Y = udtSetting.SleeveLength + dRadius + udtSetting.SeamAll
                AddCircleBP(dpOrigin, dpCenter)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                gActiveCAD.SetColor(glEHandle0, colSeams)
            End If

            ' A circle sleeve has no cap, so the cap differences are cleared for later steps that
            ' read them.
            gdCapDiff = 0
            gdBCapDiff = 0

            ' The label is placed 2 beyond the inner circle's radius, to the right.
            dpP0.X = dRadius + 2
            dpP0.Y = 0

            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            giBodySideXData = 209
            DrawText(dpP0, 119)


#Region "Error Handling"
        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
#End Region


    End Sub

    Friend Sub OffsetCircleSleeve()

        '  Purpose: Used to draw a circle sleeve offset from
        '           the center of the sleeve.
        '  Called By: DrawSleevePattern

#Region "Error Handling"
        Try
#End Region


            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            Dim dPathLength As Double
            Dim dRadius As Double
            dPathLength = gdBArmLength + gdFArmLength
            dRadius = dPathLength / 6.28318530717958

            Dim dpOrigin As Point2d
            Dim dpCenter As Point2d
            dpOrigin.X = 0
            dpOrigin.Y = 0

            dpCenter.X = 0
            dpCenter.Y = dRadius
            AddCircleBP(dpOrigin, dpCenter)

            ' The outer circle is anchored at (0, -dRadius) rather than the origin. Its second
            ' point is therefore SleeveLength + 2 × dRadius away, which offsets it from the inner
            ' circle.
            dpP0.X = dpOrigin.X
            dpP0.Y = dpOrigin.Y - dRadius
            dpCenter.Y = udtSetting.SleeveLength + dRadius
            AddCircleBP(dpP0, dpCenter)

            If udtSetting.SeamAll > 0 Then    'Draw the seams for the sleeve
                dpCenter.Y = dRadius - udtSetting.SeamAll
                AddCircleBP(dpOrigin, dpCenter)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                ' Unlike CircleSleeve, the seam colour is applied only when Last reports success.
                If bReturnVal Then
                    gActiveCAD.SetColor(glEHandle0, colSeams)
                End If

                dpP0.X = dpOrigin.X
                dpP0.Y = dpOrigin.Y - dRadius
                dpCenter.Y = udtSetting.SleeveLength + dRadius + udtSetting.SeamAll
                AddCircleBP(dpP0, dpCenter)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then
                    gActiveCAD.SetColor(glEHandle0, colSeams)
                End If

            End If

            dpP0.X = dRadius + 2
            dpP0.Y = 0

            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            giBodySideXData = 209
            DrawText(dpP0, 119)

            gdCapDiff = 0
            gdBCapDiff = 0

#Region "Error Handling"
        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
#End Region

    End Sub


End Module
