Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modSleeves
	
	Friend Sub FlangeSleeve()
		'----------------------------------------------------------------------------------------------------------------
		' Procedure : FlangeSleeve
		' Date      : 2/8/2001
		' Purpose   : Create one piece flanged sleeve
		' Modified  : 11/25/02, add some new notches
		' ---------------------------------------------------------------------------------------------------------------
		'
		' Rev. 9/30/2001 12:30:18 PM
		'   Re-write
        Try
            ' May need to draw the sleeve caplines at different locations
            modLIBGlobals.gbShirtSleeve = False

            ' SleeveCapEase enters both caplines and again in Cap below. With arm lengths of 8.85
            ' and no ease, the caplines are 9.0, and with CapHeight 0.7 Cap is 6.3.
            FCapline = modLIBGlobals.gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = modLIBGlobals.gdBArmLength + 0.15 + udtSetting.SleeveCapEase
            ' Adjustment for fitting as when pattern pivoted at back armscye up toward shoulder creating more ease at back of sleeve
            CapHeight = 0.7 - modLIBGlobals.gdCapIncrement 'Default is 0.7"
            ' Length of sleeve in inches
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapEase

            ' The cap line is the slanted side of a right triangle whose height is Cap, so each
            ' half bicep is the other leg. Caplines of 9 with Cap 6.3 give sqrt(81 - 39.69) = 6.43
            ' per half. A Cap longer than the capline makes the root argument negative, Math.Sqrt
            ' returns NaN, and that NaN flows into every point below.
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            ' When the drafted bicep is larger than the measured one, the elbow comes from the
            ' measurement less 1/8. Otherwise it comes from the drafted bicep less 1/4.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = Elbow / 2
            BElbow = Elbow / 2

            ' Y runs from the wrist at 0 up to the underarm at UArmLength and the cap top at
            ' SlvLength, so UArmLength is just SleeveLength.
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = SlvLength - Cap

            ' Bring center bicep to center of sleeve
            CenterBicep = -(BBicep - (Bicep / 2))

            ' Elbow ellipse starts 1 in up of UArmLength
            ShldElbow = (UArmLength / 2) + 1

            ' Wrist 1/2 cir
            Wrist = udtSetting.SleeveHemCir / 4

            ' Cap 1
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            modCalculations.Locate(dpP0, dpP1, Distance, Cap1)
            ' Back sleeve cap is deeper to allow for more ease
            Cap1.X = Cap1.X - 4

            ' Cap 2
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            modCalculations.FindInt(PtA, PtB, PtC, PtD, Cap2)
            ' The negative 1/4 offsets Cap2 the opposite way from a positive distance along Cap2
            ' to PtA.
            modCalculations.Locate(Cap2, PtA, -0.25, Cap2)
            Cap2.X = Cap2.X - 4

            ' Cap 3
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            modCalculations.Locate(dpP0, dpP1, Distance, Cap3)

            ' Cap 4
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            modCalculations.Locate(dpP0, dpP1, Distance, Cap4)

            ' Cap 4 is the starting point, so it is closer to the sleeve seam
            Cap4.X = Cap4.X + 4

            ' Cap 5
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            modCalculations.Locate(dpP0, dpP1, Distance, Cap5)

            '  Set begin and end points
            '    ---+   +-------------+   +----
            '       \  /               \  /
            '        BUarmPt  <  >  FUarmPt
            '          |             |
            '          |             |
            '          |             |
            '     BWristPt        FWristPt
            '
            ' Extra width for cutting fabric
            BUArmPt.X = -BBicep - 4
            BUArmPt.Y = UArmLength

            ' Extra width for cutting fabric
            FUarmPt.X = FBicep + 4
            FUarmPt.Y = UArmLength

            BWristPt.X = BUArmPt.X
            BWristPt.Y = 0

            FWristPt.X = FUarmPt.X
            FWristPt.Y = 0

            ' Show this piece as a separate piece
            modLIBGlobals.gActiveCAD.SetLayer(-1, 119)    ' Back Sleeve (plain)
            modLIBGlobals.gActiveCAD.SetColor(-1, colSleeve)

            ' Back cap
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            Call modFunctionCalls.AddArcBP(BUArmPt, dpP1, Cap1)
            ' Back Sleeve cap from Bottom of Cap1 to center bicep at hem
            BCap1 = modCalculations.LENGTHOFARC(BUArmPt, dpP1, Cap1)
            P0.X = Cap3.X - 4  ' Cap3 = center bicep at hem
            P0.Y = Cap3.Y
            Call modFunctionCalls.AddLineBP(Cap1, P0)
            ' Back Sleeve cap from Cap1 to center bicep at hem
            BCap2 = modCalculations.LINELENGTH(Cap1, P0)
            ' Back Sleeve Bottom Arm
            modCalculations.Locate(Cap1, P0, modLIBGlobals.gdBArmBot - BCap1, dpP0)
            modMarkings.FilledCircleMarking(dpP0)
            ' Center bicep cap to sleeve wrist
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, Cap3)
            ' Back sleeve Ease from center bicep at hem to center wrist
            BCap3 = modCalculations.LENGTHOFARC(dpP0, dpP1, Cap3)

            ' Global value to measure sleeve length and ease of back Bottom Arm
            modLIBGlobals.gdBCapLength = BCap1 + BCap2 + BCap3

            ' Flange strip: two uprights from Cap3 and P0 plus a cross line. Each upright is as
            ' tall as the arc length BCap3, so the strip depth matches the back ease arc.
            dpP0.X = Cap3.X
            dpP0.Y = (Cap3.Y + BCap3)
            Call modFunctionCalls.AddLineBP(Cap3, dpP0)
            dpP1.X = P0.X
            dpP1.Y = (P0.Y + BCap3)
            Call modFunctionCalls.AddLineBP(P0, dpP1)
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)
            dpP0.X = P0.X
            dpP0.Y = BWristPt.Y
            Call modMarkings.DrawMarkings(P0, dpP0)
            dpP0.X = Cap3.X
            dpP0.Y = FWristPt.Y
            Call modMarkings.DrawMarkings(Cap3, dpP0)

            ' Front sleeve cap from center bicep at hem to Bottom of Cap4
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, Cap5)
            ' Front Flange Ease from center bicep at hem to center wrist
            FCap1 = modCalculations.LENGTHOFARC(dpP0, dpP1, Cap5)
            P1.X = Cap5.X + 4
            P1.Y = Cap5.Y
            Call modFunctionCalls.AddLineBP(Cap4, P1)
            ' Front Sleeve cap from Cap4 to center wrist
            FCap2 = modCalculations.LINELENGTH(Cap4, P1)
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            ' Front Sleeve Bottom Arm
            Call modFunctionCalls.AddArcBP(Cap4, dpP1, FUarmPt)
            ' Front Sleeve cap from Bottom of Cap1 to center bicep at hem
            FCap3 = modCalculations.LENGTHOFARC(Cap4, dpP1, FUarmPt)
            ' Global value to measure sleeve length and ease of front Flange
            modLIBGlobals.gdFCapLength = FCap1 + FCap2 + FCap3
            ' Same flange strip for the front, with depth FCap1.
            dpP0.X = Cap5.X
            dpP0.Y = (Cap5.Y + FCap1)
            Call modFunctionCalls.AddLineBP(Cap5, dpP0)
            dpP1.X = P1.X
            dpP1.Y = (P1.Y + FCap1)
            Call modFunctionCalls.AddLineBP(P1, dpP1)
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)
            dpP0.X = P1.X
            dpP0.Y = BWristPt.Y
            Call modMarkings.DrawMarkings(P1, dpP0)
            dpP0.X = Cap5.X
            dpP0.Y = FWristPt.Y
            Call modMarkings.DrawMarkings(Cap5, dpP0)

            ' Draw Bottom Arm
            modCalculations.Locate(Cap4, P1, modLIBGlobals.gdFArmBot - FCap3, dpP1)
            modMarkings.FilledRectangleMarking(dpP1)

            Call modFunctionCalls.AddLineBP(BUArmPt, BWristPt)
            Call modFunctionCalls.AddLineBP(FUarmPt, FWristPt)

            ' Only the no-cuff case adds a hem, and only when SeamAll is above 0. Cuff styles
            ' other than rolled just close the wrist with a straight line.
            Select Case udtStyle.SleeveCuff
                Case eSleeveCuff.scNone   ' None
                    Call modMarkings.DrawHemline(BWristPt, FWristPt)

                    ' Add sleeve hem only if Seam all is set to more than zero.
                    If udtSetting.SeamAll > 0 Then
                        Call AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
                    End If

                Case eSleeveCuff.scRolled   ' Rolled
                    Call modMarkings.DrawHemline(BWristPt, FWristPt)
                    Call modPantLengths.StraightLegRolledCuff(BUArmPt, BWristPt, FWristPt)

                Case Else
                    Call modFunctionCalls.AddLineBP(BWristPt, FWristPt)

            End Select

            modLIBGlobals.gdFinWrist = modCalculations.LINELENGTH(BWristPt, FWristPt)
            CapDiff = 0
            modLIBGlobals.gdCapDiff = 0
            modLIBGlobals.gdSleeveSloperYOffset = SlvLength

            ' Place a grainline in center of sleeve
            dpP0.X = 0
            dpP0.Y = SlvLength - 2

            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1

            Call modMarkings.DrawGrainline(dpP0, dpP1)

            ' Drop notch 1/4" in from cap
            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25
            Call modMarkings.DrawNotch(dpP0, dpP1)

            ' Add text
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            ' The label text goes through gsPieceName, so it must be set right before each
            ' DrawText call.
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            Call DrawText(dpP0, 119)

            ' Add seams
            If udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(119, colSleeve, True)   ' Back Sleeve
            End If

            ' No notches or marks around cap

            ' No Adjust name or other marks on this layer either.


            '--------------------------------------------------------------------------------------


        Catch ex As Exception
            ' Errors are reported through GeneralError and not rethrown. Anything drawn before the
            ' failure stays on the layers, and the caller carries on.
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name()

            Call GeneralError(sProcName, ex)

        End Try

	End Sub
	
	
	Friend Sub DrapedSleeve()
		'----------------------------------------------------------------------------------------------------------------
		' Procedure : DrapedSleeve
		' Date      : 11/22/2002
		' Purpose   : Selecting the Draped Armhole will have haven't create the
		'           :sleeve pattern This is needed to have them make a bodice sloper with the
		'           :Draped-Drop Back. Before the reference to a gathered sleeve pattern pdf in
		'           :the help file was going to be sufficent. But the customers insisted on
		'           :having a sloper to pattern none gathered set-in sleeve and they would like
		'           :that this be done with the Draped-Drop Armhole This results from a requirement
		'           :presented with the narrow-boat shoulder on a tight sleeve.
		' Modified  : 11/22/02
		'           :Rev. 9/30/2001 12:30:18 PM, re-write
        Try
            modLIBGlobals.gActiveCAD.SetLayer(-1, 119)    ' Sleeve (plain)
            modLIBGlobals.gActiveCAD.SetColor(-1, colSleeve)

            ' May need to draw the sleeve caplines at different locations
            modLIBGlobals.gbShirtSleeve = False

            ' Unlike FlangeSleeve, no 0.15, cap ease or gdCapIncrement is added. Cap here only
            ' sets the bicep width used for the rectangle.
            FCapline = modLIBGlobals.gdFArmLength
            BCapline = modLIBGlobals.gdBArmLength

            ' Adjustment for fitting as when pattern pivoted at back armscye up toward shoulder creating more ease at back of sleeve
            CapHeight = 0.7
            ' Length of sleeve in inches
            Cap = ((BCapline + FCapline) / 2) * CapHeight

            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep

            ' Draw the sloper centered on the page so I can see where things are and don't have to pick the entire sloper.
            ' Point 1 is at the lower left
            ' Point 2 is at the upper right
            Dim SleeveWidth As Double
            Dim SleeveHeight As Double
            ' Height is gdFArmBot times SleeveGathers, since the /2 and *2 cancel. A gdFArmBot of
            ' 4 with gathers of 1.5 gives 6. A SleeveGathers of 0 collapses the rectangle to a
            ' line.
            SleeveHeight = modLIBGlobals.gdFArmBot / 2 * udtSetting.SleeveGathers * 2
            ' Width is the full bicep plus 3 in, so Bicep 12.85 gives 15.85.
            SleeveWidth = FBicep + BBicep + 3
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = SleeveHeight
            ' Parentheses around each argument pass copies, so AddLineBP cannot change dpP0 or
            ' dpP1 even if it takes them ByRef.
            AddLineBP((dpP0), (dpP1))
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = SleeveWidth
            dpP1.Y = 0
            AddLineBP((dpP0), (dpP1))
            dpP0.X = SleeveWidth
            dpP0.Y = 0
            dpP1.X = SleeveWidth
            dpP1.Y = SleeveHeight
            AddLineBP((dpP0), (dpP1))
            dpP0.X = SleeveWidth
            dpP0.Y = SleeveHeight
            dpP1.X = 0
            dpP1.Y = SleeveHeight
            AddLineBP((dpP0), (dpP1))
            'Draw Crosshair for Centers
            modLIBGlobals.gdSleeveSloperYOffset = SleeveHeight

            ' Draw the cross centerlines
            dpP0.X = 0
            dpP0.Y = SleeveHeight / 2
            dpP1.X = SleeveWidth
            dpP1.Y = SleeveHeight / 2
            modMarkings.DrawMarkings(dpP0, dpP1)

            ' Add text
            dpP0.X = 2
            dpP0.Y = SleeveHeight - 1
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            Call DrawText(dpP0, 119)

            ' Add text
            dpP0.X = 2
            ' Each label is placed relative to the previous one, so reordering these blocks moves
            ' the labels.
            dpP0.Y = dpP0.Y - 1
            gsPieceName = "Gather or pleat into lower bodice"
            Call DrawTextToAngle(dpP0, 0)

            ' Add text
            dpP0.X = 2
            dpP0.Y = dpP0.Y - 0.25
            gsPieceName = "armhole to desired armhole depth"
            Call DrawTextToAngle(dpP0, 0)

            ' Add text
            dpP0.X = 2
            ' The foldline label sits 1/4 in above the centre line drawn at half height.
            dpP0.Y = (SleeveHeight / 2) + 0.25
            gsPieceName = "Foldline"
            Call DrawTextToAngle(dpP0, 0)

            ' Add seams
            If udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(119, colSleeve, True)   ' Back Sleeve
            End If


        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name()

            Call GeneralError(sProcName, ex)

        End Try

	End Sub
	
	Friend Sub SlitSleeve()
		'----------------------------------------------------------------------------------------------------------------
		' Procedure : SlitSleeve
		' Date      : 2/8/2001
		' Purpose   : Create Slit sleeve
		' Modified  : 12/30/02 Correct positioning of Elbow Centere in relationship to the
		'           :cap line This allow all gather ratios to works with this sleeve Removed the
		'           :ease at the back armhole Added 1/4" Cup ease into the back Upper Arm from
		'           :the cap line to the the center of the Upper Arm
		' Modified  : 1/19/03 Resolve problem with only a back Shirt Sleeve Cap
		' ---------------------------------------------------------------------------------------------------------------
		'
        Try

            ' Caplines and CapHeight are read back from this call; nothing else in this procedure
            ' sets them.
            GetSleeveCapline(FCapline, BCapline, CapHeight)

            ' Added Cap Height from size tables to length of Cap
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

            ' A Cap of exactly 4 still counts as a shirt sleeve.
            If Cap <= 4 Then
                modLIBGlobals.gbShirtSleeve = True
            Else
                modLIBGlobals.gbShirtSleeve = False
            End If

            ' Bicep half circumference
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            ' Bicep full circumference
            Bicep = BBicep + FBicep
            ' Elbow circumference
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            ' Elbow 1/2 cir
            ' modification Elbow circumference is based on user entry.
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2


            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength

            ' Bring center bicep to center of sleeve
            CenterBicep = -(BBicep - (Bicep / 2))

            ' Elbow ellipse 1pnt up of sleeveLength from menu input
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth  'modified for user control on sleeve length measurments. 11nov02

            ' This local hides the module-level Wrist, which keeps its earlier value.
            Dim Wrist As Double

            ' Wrist 1/2 cir
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                Wrist = Bicep / 2
            End If

            ' Cap 1
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            modCalculations.Locate(dpP0, dpP1, Distance, Cap1)

            ' Cap 2
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            modCalculations.FindInt(PtA, PtB, PtC, PtD, Cap2)
            modCalculations.Locate(Cap2, PtA, -0.25, Cap2)

            ' Cap 3
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            modCalculations.Locate(dpP0, dpP1, Distance, Cap3)

            ' Cap 4
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            modCalculations.Locate(dpP0, dpP1, Distance, Cap4)

            ' Cap 5
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            modCalculations.Locate(dpP0, dpP1, Distance, Cap5)

            '  Set begin and end points
            '    ---+   +-------------+   +----
            '       \  /               \  /
            '        BUarmPt  <  >  FUarmPt
            '          |             |
            '          |             |
            '          |             |
            '     BWristPt        FWristPt

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength

            ' add more for Flange depth 
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            BWristPt.X = -Wrist
            ' UArmLength equals SleeveLength here, so both wrist points sit at Y 0.
            BWristPt.Y = (BUArmPt.Y - udtSetting.SleeveLength)

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            FWristPt.X = Wrist
            FWristPt.Y = (BUArmPt.Y - udtSetting.SleeveLength)

            ' Show this piece as a separate piece
            modLIBGlobals.gActiveCAD.SetLayer(-1, 119)    ' Back Sleeve
            modLIBGlobals.gActiveCAD.SetColor(-1, colSleeve)

            Select Case udtStyle.ArmholeType
                Case eArmholeType.atShirt ' Shirt sleeve cap
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = -0.25
                    dpP1.Y = SlvLength
                    modFunctionCalls.AddArcBP(dpP0, dpP1, BUArmPt)
                    ' For a shirt cap the whole cap length is reported through gdFCapLength and
                    ' the back length is set to 0.
                    gdFCapLength = modCalculations.LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0
                Case Else
                    '---------------------------------------- Lapped Armhole Sleeve --------------------------------------
                    ' Back cap
                    ' Show no cap notch
                    dpP1.X = -(BBicep - 0.25)
                    dpP1.Y = BUArmPt.Y
                    modFunctionCalls.AddArcBP(BUArmPt, dpP1, Cap1)
                    ' Back Sleeve cap from Bottom of Cap1 to center bicep at hem
                    BCap1 = modCalculations.LENGTHOFARC(BUArmPt, dpP1, Cap1)
                    dpP0.X = (Cap2.X + 0.23)
                    dpP0.Y = Cap2.Y
                    modFunctionCalls.AddLineBP(Cap1, dpP0)
                    ' Back Sleeve cap from Cap1 to center bicep at hem
                    BCap2 = modCalculations.LINELENGTH(Cap1, dpP0)
                    ' Draw the 1.5" ease mark 
                    modCalculations.Locate(Cap1, Cap3, 1.5, dpEasePt)
                    modMarkings.EaseCircleMarking(dpEasePt)

                    ' Back Sleeve Bottom Arm
                    modCalculations.Locate(Cap1, dpP0, gdBArmBot - BCap1, P0)
                    modMarkings.FilledCircleMarking(P0)
                    ' Center bicep cap to sleeve wrist
                    dpP0.X = (Cap2.X + 0.23)
                    dpP0.Y = Cap2.Y
                    '  Cap3= center bicep at hem
                    modFunctionCalls.AddLineBP(dpP0, Cap3)
                    LegLength = modCalculations.LINELENGTH(dpP0, Cap3)
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = -0.25
                    dpP1.Y = SlvLength
                    modFunctionCalls.AddArcBP(dpP0, dpP1, Cap3)
                    ' Back sleeve Ease from center bicep at hem to center wrist
                    BCap3 = modCalculations.LENGTHOFARC(dpP0, dpP1, Cap3) + LegLength

                    ' Global value to measure sleeve length and ease of back
                    gdBCapLength = BCap1 + BCap2 + BCap3
            End Select

            modFunctionCalls.AddLineBP(BUArmPt, BWristPt)
            ' P0 is reused here. It held the back bottom-arm marker, which is already drawn, and
            ' from here on it is the hem midpoint where the back and front hem lines meet. In the
            ' shirt case it was never set before this line.
            modCalculations.LocateMid(BWristPt, FWristPt, P0)
            modFunctionCalls.AddLineBP(BWristPt, P0)
            Dim BackHemLength As Double
            BackHemLength = modCalculations.LINELENGTH(BWristPt, P0)

            ' Place a grainline in center of sleeve
            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = SlvLength
            modFunctionCalls.AddLineBP(dpP0, dpP1)
            modMarkings.CircleMarking(dpP0)


            ' The slit edge runs from 2 in below the cap top to 2 in above the hem midpoint,
            ' bowing 1/4 in toward the back at mid height. The front layer bows +1/4 the other
            ' way.
            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = -0.25
            dpP1.Y = SlvLength / 2
            dpP2.X = 0
            dpP2.Y = P0.Y + 2
            modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
            modMarkings.CircleMarking(dpP2)

            dpP0.X = 0
            dpP0.Y = P0.Y + 2
            modFunctionCalls.AddLineBP(dpP0, P0)
            ' P4 is 3 in up the slit from the hem midpoint. It is marked only when SleeveCuff is
            ' above 0.
            modCalculations.Locate(P0, dpP0, 3, P4)

            If udtStyle.SleeveCuff > 0 Then
                modMarkings.CircleMarking(P4)
            End If


            'Place a grainline in center of sleeve
            dpP0.X = -1
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = -1
            dpP1.Y = SlvLength - 2
            modMarkings.DrawGrainline(dpP0, dpP1)

            ' Show this piece as a separate piece
            modLIBGlobals.gActiveCAD.SetLayer(-1, 120)    ' Upper Sleeve
            modLIBGlobals.gActiveCAD.SetColor(-1, colUSleeve)

            Select Case udtStyle.ArmholeType
                Case eArmholeType.atShirt ' Shirt sleeve cap
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = 0.25
                    dpP1.Y = SlvLength
                    modFunctionCalls.AddArcBP(dpP0, dpP1, FUarmPt)
                Case Else
                    '---------------------------------------- Lapped Armhole Sleeve --------------------------------------
                    ' Front sleeve cap from center bicep at hem to Bottom of Cap4
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = 0.25
                    dpP1.Y = SlvLength
                    modFunctionCalls.AddArcBP(dpP0, dpP1, Cap5)
                    ' Front Flange Ease from center bicep at hem to center wrist
                    FCap1 = modCalculations.LENGTHOFARC(dpP0, dpP1, Cap5)
                    modFunctionCalls.AddLineBP(Cap4, Cap5)
                    ' Front Sleeve cap from Cap4 to center wrist
                    FCap2 = modCalculations.LINELENGTH(Cap4, Cap5)
                    dpP1.X = FBicep - 0.25
                    dpP1.Y = UArmLength
                    ' Front Sleeve Bottom Arm
                    modFunctionCalls.AddArcBP(Cap4, dpP1, FUarmPt)
                    ' Front Sleeve cap from Bottom of Cap1 to center bicep at hem
                    FCap3 = modCalculations.LENGTHOFARC(Cap4, dpP1, FUarmPt)
                    ' Global value to measure sleeve length and ease of front Upper Arm
                    gdFCapLength = FCap1 + FCap2 + FCap3
                    modMarkings.EaseCircleMarking(Cap4)

                    ' Draw Bottom Arm
                    modCalculations.Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    modMarkings.FilledRectangleMarking(dpP1)
            End Select

            modFunctionCalls.AddLineBP(FUarmPt, FWristPt)
            modFunctionCalls.AddLineBP(P0, FWristPt)
            Dim FrontHemLength As Double
            FrontHemLength = modCalculations.LINELENGTH(P0, FWristPt)
            ' Set the hem circumefrance, which in this case is the sum of the front and back hem lengths
            udtSetting.SleeveHemCir = FrontHemLength + BackHemLength

            ' Place a grainline in center of sleeve
            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = SlvLength
            modFunctionCalls.AddLineBP(dpP0, dpP1)
            modMarkings.CircleMarking(dpP0)

            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0.25
            dpP1.Y = SlvLength / 2
            dpP2.X = 0
            dpP2.Y = P0.Y + 2
            modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
            modMarkings.CircleMarking(dpP2)

            dpP0.X = 0
            dpP0.Y = P0.Y + 2
            modFunctionCalls.AddLineBP(dpP0, P0)
            modCalculations.Locate(P0, dpP0, 3, P4)

            If udtStyle.SleeveCuff > 0 Then
                modMarkings.CircleMarking(P4)
            End If

            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

            modLIBGlobals.gdSleeveSloperYOffset = SlvLength

            ' Save for front pattern generation in ALTR's
            modLIBGlobals.gdBicepWidth = modCalculations.LINELENGTH(BUArmPt, FUarmPt)

            'Place a grainline in center of sleeve
            dpP0.X = 1
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = 1
            dpP1.Y = SlvLength - 2
            modMarkings.DrawGrainline(dpP0, dpP1)

            ' No marks around armcap on this layer

            ' Add text
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve Front"
            Call DrawText(dpP0, 120)

            ' Add text
            dpP0.X = Cap1.X
            dpP0.Y = Cap2.Y - 5

            gsPieceName = udtStyleText.SleeveStyle & " Sleeve Back"
            Call DrawText(dpP0, 119)

            ' Add seams
            If udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(119, colSleeve, True)   ' Back Sleeve
            End If

            If udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(120, colUSleeve, True)   ' Front Upper Sleeve
            End If

            ' Separate the layers
            dpP0.X = -3
            ' This runs after both layers have their seams.
            dpP0.Y = 0
            modMarkings.SeparatePieces(119, dpP0)        ' Back Sleeve

            '-------------------------------------------------------------------------
            ' Measure the upper arm overarm length so I can use this number later if
            ' I need to know how much length the lower arm laid over the upper arm.
            '-------------------------------------------------------------------------
            gdSleeveOverarmLength = SlvLength - BWristPt.Y

            '--------------------------------------------------------------------------------------


        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name()

            Call GeneralError(sProcName, ex)

        End Try

	End Sub
	
End Module
