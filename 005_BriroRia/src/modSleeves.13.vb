' Drafts sleeve pattern pieces on the active CAD drawing and marks their hems, plackets and
' notches. JacketUpperSleeve sizes the cap, bicep, elbow and wrist from udtSetting and the armhole
' lengths, then draws the upper sleeve. It stores BUArmPt, FUarmPt and the cap lengths in
' module-level fields, then passes its key points to JacketUnderSleeve. AddSleeveHem reads BUArmPt
' and FUarmPt, so a sleeve draft must set them before it is called. Every routine overwrites the
' shared scratch points dpP0–dpP2 and P0–P5, so no caller can rely on their values afterwards.
' Each routine catches its own exceptions and reports them through GeneralError under the method
' name, so a failure stops only that routine and the caller carries on.
Imports BriroRia.FocusedTextBox
Imports BriroRia.modComboBoxes
Imports BriroRia.modControls
Imports CADEngineCameo.NET
Imports CADEngineCameo.General

Imports DevExpress.XtraBars
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraEditors.Mask.Design
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils

Partial Module modSleeves

    ''' <summary>
    ''' Draws the hem turn-back below a wrist line dSleeveHemWidth deep, sitting SeamAll outside
    ''' each wrist point, and picks the shape from how much the sleeve narrows from bicep to wrist.
    ''' </summary>
    Friend Sub AddSleeveHem(ByVal dpFWristPt As Point2d, ByVal dpBWristPt As Point2d, ByVal dSleeveHemWidth As Double)

        Try
            Dim BicepLength As Double
            BicepLength = LINELENGTH(BUArmPt, FUarmPt)
            Dim BottomLength As Double
            BottomLength = LINELENGTH(dpBWristPt, dpFWristPt)

            'Check for Bicep dart
            If Math.Abs(BicepLength - BottomLength) = 0 Then

                dpP0.X = dpBWristPt.X - udtSetting.SeamAll
                dpP0.Y = dpBWristPt.Y
                dpP1.X = dpBWristPt.X - udtSetting.SeamAll
                dpP1.Y = dpBWristPt.Y - dSleeveHemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = dpFWristPt.X + udtSetting.SeamAll
                dpP0.Y = dpFWristPt.Y
                dpP1.X = dpFWristPt.X + udtSetting.SeamAll
                dpP1.Y = dpFWristPt.Y - dSleeveHemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = dpBWristPt.X - udtSetting.SeamAll
                dpP0.Y = dpBWristPt.Y - dSleeveHemWidth
                dpP1.X = dpFWristPt.X + udtSetting.SeamAll
                dpP1.Y = dpFWristPt.Y - dSleeveHemWidth
                DrawHemlineSeam(dpP0, dpP1)

            ElseIf Math.Abs(BicepLength - BottomLength) > 0 And Math.Abs(BicepLength - BottomLength) < 3 Then

                dpP0.X = dpBWristPt.X - udtSetting.SeamAll
                dpP0.Y = dpBWristPt.Y
                dpP1.X = dpBWristPt.X - 0.25 - udtSetting.SeamAll
                dpP1.Y = dpBWristPt.Y - dSleeveHemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = dpFWristPt.X + udtSetting.SeamAll
                dpP0.Y = dpFWristPt.Y
                dpP1.X = dpFWristPt.X + 0.25 + udtSetting.SeamAll
                dpP1.Y = dpFWristPt.Y - dSleeveHemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = dpBWristPt.X - 0.25 - udtSetting.SeamAll
                dpP0.Y = dpBWristPt.Y - dSleeveHemWidth
                dpP1.X = dpFWristPt.X + 0.25 + udtSetting.SeamAll
                dpP1.Y = dpFWristPt.Y - dSleeveHemWidth
                DrawHemlineSeam(dpP0, dpP1)

            Else
                ' The back seam is stepped off by SeamAll at both ends, and the rotations by
                ' gdRAngle swing those points out to the seam-allowance line.
                Locate(BUArmPt, dpBWristPt, udtSetting.SeamAll, P0)
                Locate(dpBWristPt, BUArmPt, udtSetting.SeamAll, P1)
                LinePt(BUArmPt, P0, udtSetting.SeamAll, -gdRAngle, P0)
                LinePt(dpBWristPt, P1, udtSetting.SeamAll, gdRAngle, P1)
                Locate(P1, P0, dSleeveHemWidth, P2)
                dpP1.X = P1.X - dSleeveHemWidth
                dpP1.Y = P1.Y
                ' DartAngle is the angle between the allowance line and a horizontal reference
                ' through P1. Turning the line by twice that angle mirrors it about the
                ' horizontal, so the hem edge follows the sleeve's taper when folded up.
                DartAngle = CalcAngle(P1, dpP1, P2)
                LinePt(P1, P2, dSleeveHemWidth, -DartAngle * 2, P2)

                Locate(FUarmPt, dpFWristPt, udtSetting.SeamAll, P3)
                Locate(dpFWristPt, FUarmPt, udtSetting.SeamAll, P4)
                LinePt(FUarmPt, P3, udtSetting.SeamAll, gdRAngle, P3)
                LinePt(dpFWristPt, P4, udtSetting.SeamAll, -gdRAngle, P4)
                Locate(P4, P3, dSleeveHemWidth, P5)
                dpP1.X = P4.X + dSleeveHemWidth
                dpP1.Y = P4.Y
                DartAngle = CalcAngle(P4, dpP1, P5)
                LinePt(P4, P5, dSleeveHemWidth, -DartAngle * 2, P5)
                Locate(P4, P5, dSleeveHemWidth, P5)

                DrawHemlineSeam(P4, P5)

                Locate(P1, P2, dSleeveHemWidth, P2)
                DrawHemlineSeam(P1, P2)
                ' The closing line joins the two mirrored side ends to form the hem's fold edge.
                DrawHemlineSeam(P2, P5)

            End If
        Catch ex As Exception

            ' Errors are reported and swallowed, so a partly drawn hem can remain on the drawing.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Places the placket slash and cuff marks along the shirt wrist, then adds pleat marks when
    ''' the hem shape is "Pleated".
    ''' </summary>
    Friend Sub DrawShirtSleeveHem()

        Try
            Dim Length As Double
            Dim dpSPt As Point2d
            Dim dpEPt As Point2d
            Dim dpFMidPt As Point2d
            Dim dpBMidPt As Point2d

            ' Every branch sets dpSPt, the placket position, plus the ease marks around it. For
            ' example, a straight wrist 10 long puts dpSPt 2.5 from the back wrist, dpFMidPt at
            ' 2.0, dpEPt at 3.5 and dpBMidPt at 4.0.
            Select Case udtStyleText.SleeveHemShape
                Case "Straight"
                    Length = LINELENGTH(FWristPt, BWristPt)
                    Locate(BWristPt, FWristPt, Length / 4, dpSPt)
                    Locate(BWristPt, FWristPt, Length / 4 - 0.5, dpFMidPt)
                    Locate(dpSPt, FWristPt, 1, dpEPt)
                    Locate(dpSPt, FWristPt, 1.5, dpBMidPt)
                Case "Gathered"
                    ' A gathered hem is curved through a midpoint lowered by 0.5, and the same
                    ' offsets are measured along that arc.
                    LocateMid(BWristPt, FWristPt, P0)
                    P0.Y = P0.Y - 0.5
                    Length = LENGTHOFARC(FWristPt, P0, BWristPt)
                    LocatePtArc(BWristPt, P0, FWristPt, Length / 4, dpSPt)
                    LocatePtArc(BWristPt, P0, FWristPt, Length / 4 - 0.5, dpFMidPt)
                    LocatePtArc(dpSPt, P0, FWristPt, 1, dpEPt)
                    LocatePtArc(dpSPt, P0, FWristPt, 1.5, dpBMidPt)
                Case Else
                    ' Any other shape, "Pleated" included, draws two shallow arcs from each wrist
                    ' point to the centre at X = 0. The marks are then measured along the back
                    ' arc, because dpP1 and dpP2 still hold the back arc's values.
                    dpP1.X = 2.0 : dpP1.Y = FWristPt.Y + 0.25
                    dpP2.X = 0.0 : dpP2.Y = FWristPt.Y
                    AddArcBP(FWristPt, dpP1, dpP2)
                    Length = LENGTHOFARC(FWristPt, dpP1, dpP2)

                    dpP1.X = -2.0 : dpP1.Y = FWristPt.Y - 0.25
                    dpP2.X = 0.0 : dpP2.Y = FWristPt.Y
                    AddArcBP(BWristPt, dpP1, dpP2)
                    Length = LENGTHOFARC(BWristPt, dpP1, dpP2)

                    dpP0.X = BWristPt.X : dpP0.Y = BWristPt.Y
                    LocatePtArc(dpP0, dpP1, dpP2, 2.0, dpSPt)
                    LocatePtArc(dpP0, dpP1, dpP2, 3.0, dpEPt)
                    LocatePtArc(dpP0, dpP1, dpP2, 1.5, dpFMidPt)
                    LocatePtArc(dpP0, dpP1, dpP2, 3.5, dpBMidPt)
            End Select

            Select Case udtStyleText.SleevePlacket
                Case "Tailored"
                    Dim Length1 As Double = 4.5

                    ' The slash line runs at dpSPt.X from -SeamAll up to 4.5, which are absolute Y
                    ' values rather than offsets from the wrist. Its label sits at Y 2.5.
                    dpP0.X = dpSPt.X : dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = dpSPt.X : dpP1.Y = Length1
                    DrawDartLeg(dpP0, dpP1)
                    dpP0.X = dpSPt.X : dpP0.Y = 2.5
                    gsPieceName = "Slash Line"
                    DrawTextToAngle(dpP0, gdRAngle)
                Case "Bias Bound"
                    ' A bias-bound placket is a narrow wedge 0.25 wide at its base, closing to a
                    ' point at Y 3, with a centre line between.
                    dpP0.X = dpSPt.X + 0.125 : dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = dpSPt.X : dpP1.Y = 3
                    DrawDartLeg(dpP0, dpP1)
                    dpP0.X = dpSPt.X - 0.125 : dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = dpSPt.X : dpP1.Y = 3
                    DrawDartLeg(dpP0, dpP1)
                    ' dpP0 still holds the left base corner here, so the filled circle marks that
                    ' corner.
                    FilledEaseCircleMarking(dpP0)
                    dpP0.X = dpSPt.X : dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = dpSPt.X : dpP1.Y = 3
                    DrawDartLeg(dpP0, dpP1)
                Case Else
                    ' A SleeveCuff of zero or less adds no marks at all. The cuff codes listed in
                    ' the next Case add none either.
                    If udtStyle.SleeveCuff > 0 Then
                        Select Case udtStyle.SleeveCuff
                            Case 3, 5, 6, 7, 8, 9, 10, 11, 15, 16, 18, 21, 22, 23, 24, 25
                            Case 2
                                ' Cuff code 2 repeats the bias-bound wedge, but measured from
                                ' dpSPt.Y rather than from fixed Y values.
                                dpP0.X = dpSPt.X + 0.125 : dpP0.Y = dpSPt.Y
                                dpP1.X = dpSPt.X : dpP1.Y = dpSPt.Y + 3
                                DrawDartLeg(dpP0, dpP1)
                                dpP0.X = dpSPt.X - 0.125 : dpP0.Y = dpSPt.Y
                                dpP1.X = dpSPt.X : dpP1.Y = dpSPt.Y + 3
                                DrawDartLeg(dpP0, dpP1)
                                FilledEaseCircleMarking(dpP0)
                                dpP1.X = dpSPt.X : dpP1.Y = dpSPt.Y + 3
                                DrawDartLeg(dpSPt, dpP1)
                            Case Else
                                FilledEaseCircleMarking(dpSPt)
                                EaseCircleMarking(dpEPt)
                                EaseRectangleMarking(dpFMidPt)
                                EaseRectangleMarking(dpBMidPt)
                        End Select
                    End If
            End Select

            'Add pleat when pleated is selected
            If udtStyleText.SleeveHemShape = "Pleated" Then
                ' The front arc's control point is rebuilt so the pleat marks can be measured
                ' along that arc, starting from the centre.
                dpP1.X = 2.0 : dpP1.Y = FWristPt.Y + 0.25
                dpP2.X = 0.0 : dpP2.Y = FWristPt.Y
                LocatePtArc(dpP2, dpP1, FWristPt, 1.0, P0)
                ' Marks stand SleevePleatWidth apart, starting 1.0 from the centre. For example, a
                ' width of 1.5 puts them at 1.0 and 2.5. Each mark is a 1-unit tick drawn upward.
                LocatePtArc(dpP2, dpP1, FWristPt, udtSetting.SleevePleatWidth + 1.0, P1)
                dpP0.X = P0.X
                dpP0.Y = P0.Y + 1.0
                DrawMarkings(P0, dpP0)
                dpP0.X = P1.X
                dpP0.Y = P1.Y + 1.0
                DrawMarkings(P1, dpP0)

                dpP0.X = 0.0 : dpP0.Y = FWristPt.Y
                dpP1.X = -2.0 : dpP1.Y = FWristPt.Y - 0.25
                dpP2.X = BWristPt.X : dpP2.Y = FWristPt.Y
                ' On the back the first mark starts only 0.25 from the centre.
                LocatePtArc(dpP0, dpP1, dpP2, 0.25, P0)
                LocatePtArc(dpP0, dpP1, dpP2, udtSetting.SleevePleatWidth + 0.25, P1)
                dpP0.X = P0.X
                dpP0.Y = P0.Y + 1.0
                DrawMarkings(P0, dpP0)
                dpP0.X = P1.X
                dpP0.Y = P1.Y + 1.0
                DrawMarkings(P1, dpP0)
            End If
        Catch ex As Exception

            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Drafts the upper sleeve on layer 120, draws it, and then hands its corner points to
    ''' JacketUnderSleeve. Y rises from the wrist (about 0) through the underarm line (UArmLength)
    ''' to the crown (SlvLength).
    ''' </summary>
    Friend Sub JacketUpperSleeve()

		Try
			gActiveCAD.SetLayer(-1, 120)
			gActiveCAD.SetColor(-1, colUSleeve)
			gbShirtSleeve = False

			' Each cap line is its armhole length plus 0.15 plus the cap ease.
			FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
			BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
			' The cap is a fraction of the average cap line, plus a fixed extra height.
			CapHeight = (0.7 - gdCapIncrement)
			Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight
			' Each half-bicep is the horizontal leg of a right triangle, with the cap line as
			' hypotenuse and Cap as the vertical leg. With both cap lines at 10, gdCapIncrement
			' 0.1 and no extra height, Cap = 6 and each half is 8, so Bicep = 16. Math.Sqrt
			' returns NaN when Cap exceeds a cap line, and that NaN carries into every point built
			' from it.
			BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
			FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
			Bicep = BBicep + FBicep
			FElbow = udtSetting.SleeveElbowCir / 2
			BElbow = udtSetting.SleeveElbowCir / 2
			SlvLength = (Cap + udtSetting.SleeveLength)
			UArmLength = udtSetting.SleeveLength
			CenterBicep = -1 * (BBicep - (Bicep / 2))
			' The elbow depth is measured downward from the underarm line.
			ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
			Wrist = (udtSetting.SleeveHemCir - 1) / 4

			' Back points sit at negative X and front points at positive X, with X = 0 as the
			' sleeve's centre line.
			BUArmPt.X = -BBicep
			BUArmPt.Y = UArmLength
			BElbowPt.X = -BElbow
			BElbowPt.Y = ShldElbow
			FUarmPt.X = FBicep
			FUarmPt.Y = UArmLength
			FElbowPt.X = FElbow
			FElbowPt.Y = ShldElbow

			gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

			dpP0.X = -(BBicep - (BBicep / 8)) : dpP0.Y = UArmLength
			dpP1.X = -(Bicep / 8) : dpP1.Y = SlvLength
			Distance = BBicep / 8
			Locate(dpP0, dpP1, Distance, Cap1)

			PtA.X = -(BBicep - (BBicep / 2)) : PtA.Y = UArmLength
			PtB.X = -(Elbow / 4) : PtB.Y = ShldElbow
			PtC.X = -(Bicep / 8) : PtC.Y = SlvLength
			PtD.X = -(BBicep - (BBicep / 8)) : PtD.Y = UArmLength
			FindInt(PtA, PtB, PtC, PtD, Cap2)
			Locate(Cap2, PtA, -0.25, Cap2)

			dpP0.X = -(Bicep / 8) : dpP0.Y = SlvLength
			dpP1.X = -(BBicep - (BBicep / 8)) : dpP1.Y = UArmLength
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap3)

			dpP1.X = BUArmPt.X + 0.25 : dpP1.Y = BUArmPt.Y
			' BCapUnderInt is placed so the curved part BCap1 plus the remaining straight distance
			' matches the back armhole bottom length gdBArmBot.
			BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
			Locate(Cap1, Cap3, gdBArmBot - BCap1, BCapUnderInt)

			dpP1.X = BUArmPt.X + 0.25 : dpP1.Y = BUArmPt.Y
			BElbowUnderInt.X = BCapUnderInt.X + 1
			BElbowUnderInt.Y = ShldElbow

			dpP0.X = Bicep / 8 : dpP0.Y = SlvLength
			dpP1.X = (FBicep / 2) + (FBicep / 4) : dpP1.Y = UArmLength
			Distance = Bicep / 8
			Locate(dpP0, dpP1, Distance, Cap4)

			dpP0.X = (FBicep / 2) + (FBicep / 4) : dpP0.Y = UArmLength
			dpP1.X = Bicep / 8 : dpP1.Y = SlvLength
			Distance = FBicep / 4
			' The front underarm point is FBicep/4 from the underarm-line point toward the crown.
			' FCap3 measures the curve from there to FUarmPt.
			Locate(dpP0, dpP1, Distance, FCapUnderInt)

			dpP1.X = FUarmPt.X - 0.25 : dpP1.Y = FUarmPt.Y
			FCap3 = LENGTHOFARC(FCapUnderInt, dpP1, FUarmPt)

			FElbowUnderInt.X = FCapUnderInt.X - 0.125
			FElbowUnderInt.Y = ShldElbow

			BWristUnderInt.X = -1.5
			BWristUnderInt.Y = -0.375

			' This first FWristUnderInt only fixes the wrist length. For example, a hem
			' circumference of 10 gives X 4.5 and a length of about 6.01. The next two lines keep
			' that length but square the wrist line to the back seam direction.
			FWristUnderInt.X = (udtSetting.SleeveHemCir * 0.6) - 1.5
			FWristUnderInt.Y = 0

			LegLength = LINELENGTH(BWristUnderInt, FWristUnderInt)
			Locate(BWristUnderInt, BElbowUnderInt, LegLength, FWristUnderInt)
			LinePt(BWristUnderInt, FWristUnderInt, LegLength, -gdRAngle, FWristUnderInt)

			AddLineBP(Cap3, BCapUnderInt)
			FilledCircleMarking(BCapUnderInt)
			' BCap1 is replaced by the straight length from the crown side to the underarm point.
			BCap1 = LINELENGTH(Cap3, BCapUnderInt)

			dpP0.X = 0 : dpP0.Y = SlvLength
			dpP1.X = -0.25 : dpP1.Y = SlvLength
			AddArcBP(dpP0, dpP1, Cap3)
			BCap2 = LENGTHOFARC(dpP0, dpP1, Cap3)

			dpP0.X = 0 : dpP0.Y = SlvLength
			dpP1.X = 0.25 : dpP1.Y = SlvLength
			AddArcBP(dpP0, dpP1, Cap4)
			FCap1 = LENGTHOFARC(dpP0, dpP1, Cap4)

            AddLineBP(Cap4, FCapUnderInt)

            ' The filled rectangle notch is placed gdFArmBot - FCap3 from the front underarm
            ' point, matching the front armhole bottom.
            Locate(FCapUnderInt, Cap4, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)
            FCap2 = LINELENGTH(FCapUnderInt, Cap4)

            AddArcBP(FCapUnderInt, FElbowUnderInt, FWristUnderInt)

			' MidWrist sits 0.25 along the wrist from the back and is raised 0.05. It is used only
			' by JacketUnderSleeve.
			Locate(BWristUnderInt, FWristUnderInt, 0.25, MidWrist)
			MidWrist.Y = MidWrist.Y + 0.05
			DrawHemline(BWristUnderInt, FWristUnderInt)

            RectangleMarking(FElbowUnderInt)

            LegLength = LENGTHOFARC(BCapUnderInt, BElbowUnderInt, BWristUnderInt)

            ' Matching notches sit LegLength/2 - 3 from each end of the back seam. For example, a
            ' seam 20 long gets notches 7 from each end, 6 apart around the middle.
            LocatePtArc(BCapUnderInt, BElbowUnderInt, BWristUnderInt, LegLength / 2 - 3, P0)
            CircleMarking(P0)
			BUarmLength1 = LINELENGTH(BCapUnderInt, P0)
			LocatePtArc(BWristUnderInt, BElbowUnderInt, BCapUnderInt, LegLength / 2 - 3, P0)
            CircleMarking(P0)
			BUarmLength2 = LINELENGTH(P0, BWristUnderInt)

			' P0 is the top of the back vent, 4 along the seam from the wrist. P1 and P2 form a
			' box extending 2 out from it, which is closed to the wrist only when there is no seam
			' allowance.
			LocatePtArc(BWristUnderInt, BElbowUnderInt, BCapUnderInt, 4, P0)
            Locate(P0, BWristUnderInt, 2, P1)
            LinePt(P0, P1, 2, -gdRAngle, P1)
            Locate(BWristUnderInt, P0, 2, P2)
            LinePt(BWristUnderInt, P2, 2, gdRAngle, P2)
            DrawHemlineSeam(P0, P1)
            DrawHemlineSeam(P1, P2)
            DrawMarkings(P0, BWristUnderInt)
            If udtSetting.SeamAll = 0 Then DrawHemlineSeam(P2, BWristUnderInt)

            If udtSetting.SeamAll > 0 Then
                ' These points outline the hem allowance from the vent across to the front seam
                ' allowance. Ph1 first holds the offset elbow point, used to aim Ph0, and is then
                ' reused for the hem point at the front wrist.
                Locate(P2, P1, -udtSetting.SleeveHemWidth, Ph3)
                Locate(FWristUnderInt, FElbowUnderInt, udtSetting.SeamAll, Ph4)
                Locate(FElbowUnderInt, FWristUnderInt, udtSetting.SeamAll, Ph1)
                LinePt(FWristUnderInt, Ph4, udtSetting.SeamAll, -gdRAngle, Ph4)
                LinePt(FElbowUnderInt, Ph1, udtSetting.SeamAll, gdRAngle, Ph1)
                Locate(Ph4, Ph1, -udtSetting.SleeveHemWidth, Ph0)
                Locate(FWristUnderInt, FElbowUnderInt, -udtSetting.SleeveHemWidth, Ph1)
                Locate(BWristUnderInt, BElbowUnderInt, -udtSetting.SleeveHemWidth, Ph2)
                DrawHemlineSeam(P2, Ph3)
                DrawHemlineSeam(Ph3, Ph2)
                DrawHemlineSeam(Ph2, Ph1)
                DrawHemlineSeam(Ph1, Ph0)
                DrawHemlineSeam(Ph0, Ph4)
            End If

            AddArcBP(BCapUnderInt, BElbowUnderInt, P0)

            dpP0.X = 0.0 : dpP0.Y = BWristPt.Y + 1.0
            dpP1.X = 0.0 : dpP1.Y = SlvLength - 2.0
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -1.0 : dpP0.Y = gdShWrist - 3.0
            gsPieceName = udtStyleText.SleeveStyle + " Upper Sleeve"
            DrawText(dpP0, 120)

            ' The three front cap lengths are stored together for the front armhole check.
            gdFCapLength = FCap1 + FCap2 + FCap3
            gdSleeveSloperYOffset = SlvLength
            ' Seam allowances are added to layer 120 before the under sleeve is drafted.
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
            JacketUnderSleeve(Cap1, FUarmPt, BUArmPt, FCapUnderInt, BCapUnderInt, FElbowUnderInt, BElbowUnderInt, FWristUnderInt, BWristUnderInt, MidWrist)

            ' Layer and colour are set again so the crown notch lands on layer 120, whatever
            ' JacketUnderSleeve left active.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            dpP0.X = CapDiff : dpP0.Y = SlvLength
            dpP1.X = CapDiff : dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)
        Catch ex As Exception

            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        Finally

        End Try
    End Sub

End Module
