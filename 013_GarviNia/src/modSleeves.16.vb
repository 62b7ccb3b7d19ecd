' Drafts sleeve pattern pieces on the shared CAD drawing: a three-panel ruched sleeve, a gathered
' rectangular chemise sleeve, a one-piece puffed-cap sleeve opened by rotated darts, and an
' underarm gusset. Each routine reads measurements and settings from udtMeas, udtSetting and
' udtStyle and armhole lengths from globals. For the ruched and puffed sleeves the wrist line sits
' at Y 0, the underarm line at SleeveLength and the cap top higher still, with back points at
' negative X and front points at positive X. Points live in module-level variables such as Cap1 to
' Cap5, dpP0, dpP1 and P0 that are reused and overwritten step by step, so statement order decides
' which value each drawing call sees. Each piece is drawn on a numbered layer chosen with SetLayer
' and SetColor, seams are added per layer when SeamAll is positive, and results such as cap
' lengths, gdCapDiff, bicep width and overarm length are left in globals.
Option Strict Off
Option Explicit On

Imports GarviNia.modStructures

Partial Module modSleeves
	
	'MAKE SURE EVERY POINT IS INITIALIZED
	
	'SLEEVE VARIABLES
	
	'Chemise Sleeve
	
	
	Friend Sub RuchedSleeve()
        ' Builds three panels, back on layer 119, mid on layer 120 and front on layer 101, then
        ' returns to layer 120 for the CapDiff notch, adds seams and moves the side panels apart;
        ' any exception goes to GeneralError with this method's name.
        Try
            Dim Wrist1 As Point2d
            Dim Wrist2 As Point2d

            gbShirtSleeve = False
            GetSleeveCapline(FCapline, BCapline, CapHeight)

            'MOVED SO THAT BAMOR IS USED IN ALL TYPES OF SLEEVES
            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight

            ' Each half bicep is the horizontal leg of a right triangle whose hypotenuse is that
            ' side's capline and whose vertical leg is Cap; for BCapline 10 and Cap 6, BBicep is
            ' 8. Cap must not exceed either capline, or Math.Sqrt returns NaN and every point
            ' built from it is NaN.
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            ' Elbow only feeds PtB's X: when the drafted bicep is wider than the measured one the
            ' measurement minus 1/8 is used, otherwise the drafted bicep minus 1/4.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 1 / 8
            Else
                Elbow = Bicep - 1 / 4
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            ' CenterBicep is the midpoint of the bicep line from -BBicep to FBicep; with BBicep 9
            ' and FBicep 7 it is -(9 - 8) = -1, and the wrist points are centred on it.
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            dHalfWrist = udtSetting.SleeveHemCir / 2
            ' Cap1 and Cap3 both lie on the back diagonal from 7/8 of BBicep at underarm height to
            ' -Bicep/8 at the cap top; Cap1 is taken from the underarm end and Cap3 from the top
            ' end, and the straight part of the back cap runs between them.
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            'Locate point on line
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength

            ' Cap2 is where the line through PtA and PtB meets the back diagonal PtC to PtD, then
            ' it is moved by Locate with a distance of -1/4 relative to PtA.
            FindInt(PtA, PtB, PtC, PtD, Cap2)

            Locate(Cap2, PtA, -1 / 4, Cap2)


            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            'Locate point on line
            Locate(dpP0, dpP1, Distance, Cap3)

            ' Cap4 and Cap5 mirror Cap1 and Cap3 on the front diagonal, which starts at 3/4 of
            ' FBicep at underarm height; Cap4 uses FBicep/4 from that end and Cap5 uses Bicep/8
            ' from the top end.
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            'Locate point on line
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            'Locate point on line
            Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            'REVERSE FBICEP AND BBICEP FOR FRONT SLEEVE
            FUarmPt.X = FBicep 'if you changed these set the front or back variable to dCapLength.
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            ' The wrist is SleeveHemCir wide, centred under CenterBicep, on the line UArmLength
            ' minus SleeveLength, which is Y 0.
            BWristPt.X = CenterBicep - dHalfWrist

            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FWristPt.X = CenterBicep + dHalfWrist

            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            'Find 1/3 point on line

            Locate(BWristPt, FWristPt, udtSetting.SleeveHemCir / 3, Wrist1)
            ' Wrist1 and Wrist2 are taken SleeveHemCir/3 in from each wrist end, splitting the hem
            ' into thirds; for a hem of 9 centred at 0 they fall at -1.5 and 1.5, and each third
            ' becomes one panel's hem.
            Locate(FWristPt, BWristPt, udtSetting.SleeveHemCir / 3, Wrist2)

            gActiveCAD.SetLayer(-1, 119)

            gActiveCAD.SetColor(-1, colSleeve)
            dpP1.X = BUArmPt.X + 1 / 4
            dpP1.Y = BUArmPt.Y
            'OR Cap2 LINES RUSHED OFF THE SIDE OF THE SLEEVE
            'IF Cap1 or CAP2 > BArmBot-Capheight.  NOT QUITE RIGHT>  THE CAP IS
            'VERY SHORT IF CAP IS LESS THAN BOTTOM<
            AddArcBP(BUArmPt, dpP1, Cap1)

            'Change B Cap Line
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            AddLineBP(Cap1, Cap3)
            'Add to Capline

            BCap2 = LINELENGTH(Cap1, Cap3)

            'indicate ease

            Locate(Cap1, Cap3, 1.5, dpEasePt)
            EaseCircleMarking(dpEasePt)

            ' The back notch goes where the cap seam measured from the underarm reaches gdBArmBot:
            ' the arc already covers BCap1, so the rest is laid from Cap1 toward Cap3; with
            ' gdBArmBot 3 and BCap1 1.2 it sits 1.8 from Cap1.
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)

            FilledCircleMarking(P0)

            AddLineBP(BUArmPt, BWristPt)
            AddLineBP(Cap3, Wrist1)
            AddLineBP(BWristPt, Wrist1)

            ' The grainline takes the back notch's X, so P0 must still hold the notch here; P0 is
            ' overwritten for the mid panel further down.
            dpP0.X = P0.X
            dpP0.Y = SlvLength - 4
            dpP1.X = dpP0.X
            dpP1.Y = BWristPt.Y + 1

            DrawGrainline(dpP0, dpP1)
            dpP0.X = dpP0.X - 2
            dpP0.Y = SlvLength - 6

            gsPieceName = udtStyleText.SleeveStyle & " Back Sleeve"
            DrawText(dpP0, 119)
            '-----End Back
            '------Start Under sleeve
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -1 / 4
            dpP1.Y = SlvLength
            ' Both top arcs of the mid panel start at the cap top (0, SlvLength), reaching back to
            ' Cap3 and front to Cap5; their lengths become BCap3 and FCap1, so this panel carries
            ' the top of both cap seams.
            AddArcBP(dpP0, dpP1, Cap3)

            'Change BCap Line
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            gdBCapLength = BCap1 + BCap2 + BCap3

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 1 / 4
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            ' The mid panel's hem points keep the X of Wrist1 and Wrist2 but sit SlvLength below
            ' the wrist line, so this panel runs from the cap top to -SlvLength while the side
            ' panels stop at Y 0.
            P0.X = Wrist1.X
            P0.Y = Wrist1.Y - SlvLength
            P1.X = Wrist2.X
            P1.Y = Wrist2.Y - SlvLength
            AddLineBP(Cap3, P0)
            AddLineBP(Cap5, P1)
            AddLineBP(P0, P1)
            'DRAW GRAINLINES

            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)
            'Up arm sleeve with no back cap notches.
            If udtStyle.ArmholeType = 3 Then
                ' Only ArmholeType 3 clears the global cap difference; for other types gdCapDiff
                ' keeps whatever value it already had.
                gdCapDiff = 0
            End If
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Mid Sleeve"
            DrawText(dpP0, 120)
            '------End Under sleeve
            '------Start Front sleeve
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            AddLineBP(Cap4, Cap5)
            'Add to Capline

            FCap2 = LINELENGTH(Cap4, Cap5)

            EaseCircleMarking(Cap4)

            'master sleeves
            dpP1.X = FUarmPt.X - 1 / 4
            dpP1.Y = FUarmPt.Y
            ' This arc's length FCap3 completes gdFCapLength together with FCap1 from the mid
            ' panel's top arc and the straight FCap2.
            AddArcBP(Cap4, dpP1, FUarmPt)

            'Change F Cap Line
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3

            ' Same rule as the back: the notch sits gdFArmBot into the seam from the front
            ' underarm, so FCap3 is subtracted and the rest laid from Cap4 toward Cap5; front
            ' notches get a filled rectangle, back notches a filled circle.
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)

            FilledRectangleMarking(dpP1)
            AddLineBP(FUarmPt, FWristPt)
            AddLineBP(Cap5, Wrist2)
            AddLineBP(FWristPt, Wrist2)
            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            ' The front grainline reads its X from dpP1, which still holds the front notch, before
            ' dpP1 is overwritten on the next lines.
            dpP0.X = dpP1.X
            dpP0.Y = SlvLength - 4
            dpP1.X = dpP0.X
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)
            dpP0.Y = SlvLength - 6
            gsPieceName = udtStyleText.SleeveStyle & " Front Sleeve"
            DrawText(dpP0, 101)
            '------End Front sleeve
            ' The mid sleeve's notch needs the CapDiff worked out from both caps just above.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - (1 / 4)
            DrawNotch(dpP0, dpP1)
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

            dpP0.X = -6
            dpP0.Y = 0
            ' SeparatePieces gets an X offset of -6 for the back layer and 6 for the front layer;
            ' the mid layer 120 gets no call.
            SeparatePieces(119, dpP0)
            dpP0.X = 6
            dpP0.Y = 0
            SeparatePieces(101, dpP0)

        Catch e As System.Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, e)
        End Try
    End Sub

	
	''' <summary>
	''' Draws one rectangle on layer 119, Bicep times SleeveGathers wide and SleeveLength long,
	''' whose P0 to P1 edge is replaced by arcs dipping 2 below it at the centre; with Bicep 12 and
	''' SleeveGathers 1.5 the width is 18 and P4 is (9, -2). There is no Try/Catch here.
	''' </summary>
	Friend Sub ChemiseSleeve()
		
		gActiveCAD.SetLayer(-1, 119)
		gActiveCAD.SetColor(-1, colSleeve)
		
		P0.X = 0
		P0.Y = 0
		P1.X = udtMeas.Bicep * udtSetting.SleeveGathers
		P1.Y = 0
		P2.X = 0
		P2.Y = udtSetting.SleeveLength
		P3.X = P1.X
		P3.Y = P2.Y
		P4.X = P1.X / 2
		P4.Y = -2
		' P5 is first the midpoint of P0 to P4 for the two left arcs and is then overwritten with
		' the midpoint of P1 to P4, so the left arcs must be drawn before that.
		LocateMid(P0, P4, P5)
		dpP0.X = P4.X - 1 / 4
		dpP0.Y = P4.Y
		AddArcBP(P5, dpP0, P4)
		dpP0.X = P0.X + 1 / 4
		dpP0.Y = P0.Y
		AddArcBP(P5, dpP0, P0)
		
		LocateMid(P1, P4, P5)
		dpP0.X = P4.X + 1 / 4
		dpP0.Y = P4.Y
		AddArcBP(P4, dpP0, P5)
		dpP0.X = P1.X - 1 / 4
		dpP0.Y = P1.Y
		AddArcBP(P5, dpP0, P1)
		AddLineBP(P0, P2)
		AddLineBP(P2, P3)
		AddLineBP(P1, P3)
		
		dpP0.X = P0.X
		dpP0.Y = P2.Y / 2
		dpP1.X = P1.X
		dpP1.Y = dpP0.Y
		' The marking line spans the full width at half the length, and the rectangle marking sits
		' at the middle of the P2 to P3 edge.
		DrawMarkings(dpP0, dpP1)
		dpP0.X = P1.X / 2
		dpP0.Y = P2.Y
		
		RectangleMarking(dpP0)
		dpP0.X = P1.X / 2
		dpP0.Y = P2.Y - 3
		gsPieceName = "Sleeve"
		DrawText(dpP0, 119)
		gdSleeveOverarmLength = P2.Y
		If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
	End Sub

    ''' <summary>
    ''' Uses the armhole lengths directly as caplines, drafts the same cap points as the ruched
    ''' sleeve, then turns the back and front points about two pivots so the cap opens to take the
    ''' gathers; errors go to GeneralError.
    ''' </summary>
    Friend Sub PuffedCapSleeve()
        Try
            gbShirtSleeve = False
            'We are now using new code for Ruched and Puffed Sleeve
            FCapline = gdFArmLength
            BCapline = gdBArmLength
            ' CapHeight is 0.7 less gdCapIncrement; with both caplines 10 and an increment of 0.1,
            ' Cap is 6. No SleeveCapHeight is added here.
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2) * CapHeight
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 1 / 8
            Else
                Elbow = Bicep - 1 / 4
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            'Slv length is used for placing a dimension (cap height)
            '"This sleeve ... will have approximately the same cap height
            'as a set-in sleeve"
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            'dhalfwrist - wrist circumference divided by 2
            dHalfWrist = udtSetting.SleeveHemCir / 2
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            'Locate point on line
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

            Locate(Cap2, PtA, -1 / 4, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            'Locate point on line
            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            'Locate point on line
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            'Locate point on line
            Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength

            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            ' Unlike the ruched sleeve, the wrist here is centred on X 0, not on CenterBicep.
            BWristPt.X = -dHalfWrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = dHalfWrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            'Determine amount of gathers for the sleeve:
            Gathers = (gdBArmTop + gdFArmTop) * udtSetting.SleeveGathers
            'The leftover amount of gathers to be taken up by darts
            GAmount = (Gathers - (gdBArmTop + gdFArmTop)) / 4

            'Determine the lower edge of the sleeve:
            Locate(FUarmPt, FWristPt, 1, FWristPt)
            ' Each wrist point goes to Locate with distance 1 from its underarm point, written
            ' back into itself, then moved 1/8 toward the centre; MidHem comes from the back wrist
            ' and is lowered 1/10 to shape the hem arc.
            Locate(BUArmPt, BWristPt, 1, BWristPt)
            FWristPt.X = FWristPt.X - 1 / 8
            BWristPt.X = BWristPt.X + 1 / 8
            LinePt(BWristPt, BUArmPt, 1 / 2, -gdRAngle, MidHem)
            MidHem.Y = MidHem.Y - 1 / 10

            'Determine the darts:
            Pivot1.X = Cap2.X
            ' GAmount is a quarter of the gather excess: with gdBArmTop plus gdFArmTop of 10 and
            ' SleeveGathers 1.5, Gathers is 15 and GAmount 1.25. The pivots sit at Y 0 below Cap2
            ' and Cap4, and INCHtoRAD gets Pivot1, Cap2 and GAmount to give DartAngle.
            Pivot1.Y = 0
            Pivot2.X = Cap4.X
            Pivot2.Y = 0
            'Position the darts:
            DartAngle = INCHtoRAD(Pivot1, Cap2, (GAmount))
            'Adjust these points a little so that the dart is sewn in fully:
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            ' Each back point is measured from Pivot1 and passed to LinePt with that same leg
            ' length and DartAngle*3/2; front points use Pivot2 and the negative angle. A point
            ' must be turned before any arc or line that uses it is drawn.
            LegLength = LINELENGTH(Pivot1, BUArmPt)
            LinePt(Pivot1, BUArmPt, LegLength, (DartAngle * 3 / 2), BUArmPt)
            LegLength = LINELENGTH(Pivot1, Cap1)
            LinePt(Pivot1, Cap1, LegLength, (DartAngle * 3 / 2), Cap1)
            dpP1.X = BUArmPt.X + 1 / 4
            dpP1.Y = BUArmPt.Y + 1 / 10
            AddArcBP(BUArmPt, dpP1, Cap1)
            'Change B Cap Line
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            LegLength = LINELENGTH(Pivot1, Cap2)
            LinePt(Pivot1, Cap2, LegLength, (DartAngle * 3 / 2), Cap2)
            LegLength = LINELENGTH(Pivot1, Cap3)
            LinePt(Pivot1, Cap3, LegLength, (DartAngle * 3 / 2), Cap3)

            AddLineBP(Cap1, Cap3)
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            dpP0.X = 0
            ' The cap top here is SlvLength + 2, and the centre notch drawn later sits at the same
            ' height.
            dpP0.Y = SlvLength + 2
            dpP1.X = -1 / 4
            dpP1.Y = SlvLength + 2
            AddArcBP(dpP0, dpP1, Cap3)
            dpP0.X = 0
            dpP0.Y = SlvLength + 2
            dpP1.X = 1 / 4
            dpP1.Y = SlvLength + 2

            LegLength = LINELENGTH(Pivot2, Cap5)
            LinePt(Pivot2, Cap5, LegLength, -(DartAngle * 3 / 2), Cap5)
            AddArcBP(dpP0, dpP1, Cap5)
            LegLength = LINELENGTH(Pivot2, Cap4)
            LinePt(Pivot2, Cap4, LegLength, -(DartAngle * 3 / 2), Cap4)

            AddLineBP(Cap4, Cap5)
            'Add to CapLine
            FCap2 = LINELENGTH(Cap4, Cap5)

            LegLength = LINELENGTH(Pivot2, FUarmPt)
            LinePt(Pivot2, FUarmPt, LegLength, -(DartAngle * 3 / 2), FUarmPt)
            dpP1.X = FUarmPt.X - 1 / 4
            dpP1.Y = FUarmPt.Y + 1 / 10
            AddArcBP(Cap4, dpP1, FUarmPt)
            'Change F Cap Line
            FCap3 = LENGTHOFARC(FUarmPt, dpP1, Cap4)
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            LegLength = LINELENGTH(Pivot2, FWristPt)
            LinePt(Pivot2, FWristPt, LegLength, -(DartAngle * 3 / 2), FWristPt)
            LegLength = LINELENGTH(Pivot1, BWristPt)
            LinePt(Pivot1, BWristPt, LegLength, (DartAngle * 3 / 2), BWristPt)

            ' Copying the back wrist's Y onto the front wrist puts both hem ends at one height for
            ' the hem arc through MidHem.
            FWristPt.Y = BWristPt.Y

            AddLineBP(BUArmPt, BWristPt)
            AddLineBP(FUarmPt, FWristPt)
            AddArcBP(BWristPt, MidHem, FWristPt)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = MidHem.Y + 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = SlvLength + 2
            dpP1.X = 0
            dpP1.Y = SlvLength + 2 - 1 / 4
            DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            gdCapDiff = 0
            gdSleeveSloperYOffset = SlvLength
            ' gdBicepWidth is measured between the turned underarm points, so it includes the dart
            ' spread.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

        Catch e As System.Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, e)
        End Try
    End Sub


	''' <summary>
	''' Draws a lens of two arcs on layer 128 spanning gdFArmBot + gdBArmBot and 3 across at the
	''' centre; with 2.5 and 3 the first span is 5.5 and ptTop is (2.75, 1.5).
	''' </summary>
	Friend Sub SleeveGusset()
		
		Dim ptLeft As Point2d
		Dim ptRight As Point2d
        Dim ptTop As Point2d
        Dim ptBottom As Point2d
		
		Dim W As Double
		
		
		W = 3
		gActiveCAD.SetLayer(-1, 128)
		gActiveCAD.SetColor(-1, colSleeveGusset)
		
		ptLeft.X = 0
		ptLeft.Y = 0
		ptRight.X = gdFArmBot + gdBArmBot
		ptRight.Y = 0
		ptTop.X = (gdFArmBot + gdBArmBot) / 2
		ptTop.Y = W / 2
		ptBottom.X = ptTop.X
		ptBottom.Y = -(W / 2)
		' ptRight is re-placed by LocatePtArc using the full underarm length along the top arc,
		' then its Y is reset to 0 so both arcs end on the X axis; ptTop and ptBottom keep the
		' first midpoint X.
		LocatePtArc(ptLeft, ptTop, ptRight, gdFArmBot + gdBArmBot, ptRight)
		ptRight.Y = ptLeft.Y
		AddArcBP(ptLeft, ptTop, ptRight)
		AddArcBP(ptLeft, ptBottom, ptRight)
		' Circles at gdBArmBot along each arc from ptLeft match the back underarm length, and the
		' filled circle and rectangle at the ends match the back and front notch markers on the
		' sleeves.
		LocatePtArc(ptLeft, ptTop, ptRight, gdBArmBot, P0)
		CircleMarking(P0)
		LocatePtArc(ptLeft, ptBottom, ptRight, gdBArmBot, P0)
		CircleMarking(P0)
		FilledCircleMarking(ptLeft)
		FilledRectangleMarking(ptRight)
		dpP0.X = ptTop.X - 1
		dpP0.Y = 1 / 2
		gsPieceName = "Sleeve Gusset"
		DrawText(dpP0, 128)
		DrawBiasGrainline(ptTop, ptBottom, -gd45Angle)
		If udtSetting.SeamAll > 0 Then AddSeams(128, colSleeveGusset, True)
        ' Sleeve style 16 moves the gusset 22 in X; every other style moves it 8.
        Select Case udtStyle.SleeveStyle
            Case 16
                dpP0.X = 22
                dpP0.Y = 0
            Case Else
                dpP0.X = 8
                dpP0.Y = 0
        End Select
		SeparatePieces(128, dpP0)
	End Sub
End Module
