' Draws sleeve pattern pieces into the active CAD document: a ruffle sleeve, a short flange sleeve
' and a tailored coat sleeve. Each routine builds its outline by loading the module-level points
' dpP0, dpP1 and dpP2 (and others such as P0, P1 and the Cap points) just before each drawing
' call, so every call uses whatever those points hold at that moment. Each routine picks a layer
' and colour first, draws the outline and markings, adds seam allowance only when
' udtSetting.SeamAll is positive, labels the piece through gsPieceName and then calls
' SeparatePieces. The ruffle and flange routines also call BoundArmholeFacing, while the coat
' sleeve leaves its cap lengths, finished wrist, bicep width and Y offset in globals. Any
' exception is passed to GeneralError together with the routine's name.
Option Strict Off
Option Explicit On

Partial Module modSleeves
    ''' <summary>
    ''' Builds a long piece that is symmetric about the X axis, with pointed ends at (0,0) and
    ''' (Length,0), straight top and bottom edges at Y = ±3 across the middle half, and curved
    ''' corners between them.
    ''' </summary>
    Friend Sub RuffleSleeve()
        '**************************************************************
        'PURPOSE:  Draws Ruffle Sleeve Block and Text Notes.
        '**************************************************************
        Try
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            ' Length is two and a half times the combined back and front armhole-top measures. For
            ' example, a total of 10 gives Length 25 and Cut 6.25, so the straight edges run from
            ' X 6.25 to 18.75.
            Dim Length As Double = (gdBArmTop + gdFArmTop) * 2.5
            Dim Width As Double = 3
            Dim Cut As Double = Length / 4
            ' The marking line runs along the centre axis from end to end. The filled circle at X
            ' 0 and the filled rectangle at X Length tell the two ends apart.
            dpP0.X = 0.0#
            dpP0.Y = 0.0#
            dpP1.X = Length
            dpP1.Y = 0.0#
            DrawMarkings(dpP0, dpP1)
            FilledCircleMarking(dpP0)
            FilledRectangleMarking(dpP1)
            ' The notches sit at the midpoint of both long edges and reach 0.25 in toward the
            ' axis: down from Y +3 and up from Y −3.
            dpP0.X = Length / 2
            dpP0.Y = Width
            dpP1.X = Length / 2
            dpP1.Y = Width - 0.25
            DrawNotch(dpP0, dpP1)
            dpP0.X = Length / 2
            dpP0.Y = -Width
            dpP1.X = Length / 2
            dpP1.Y = -(Width - 0.25)
            DrawNotch(dpP0, dpP1)
            ' The straight edges cover only X Cut to Length − Cut. The four arcs below fill the
            ' remaining quarter at each end.
            dpP0.X = Cut
            dpP0.Y = Width
            dpP1.X = Length - Cut
            dpP1.Y = Width
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = Cut
            dpP0.Y = -Width
            dpP1.X = Length - Cut
            dpP1.Y = -Width
            Call AddLineBP(dpP0, dpP1)
            ' Each three-point arc starts at a pointed end, passes through a point 0.25 short of
            ' the straight edge at the same height, and stops exactly where that edge starts, so
            ' the outline is closed.
            dpP0.X = 0.0#
            dpP0.Y = 0.0#
            dpP1.X = Cut - 0.25
            dpP1.Y = Width
            dpP2.X = Cut
            dpP2.Y = Width
            Call AddArcBP(dpP0, dpP1, dpP2)
            dpP0.X = Length
            dpP0.Y = 0.0#
            dpP1.X = Length - (Cut - 0.25)
            dpP1.Y = Width
            dpP2.X = Length - Cut
            dpP2.Y = Width
            Call AddArcBP(dpP0, dpP1, dpP2)
            dpP0.X = 0.0#
            dpP0.Y = 0.0#
            dpP1.X = Cut - 0.25
            dpP1.Y = -Width
            dpP2.X = Cut
            dpP2.Y = -Width
            Call AddArcBP(dpP0, dpP1, dpP2)
            dpP0.X = Length
            dpP0.Y = 0.0#
            dpP1.X = Length - (Cut - 0.25)
            dpP1.Y = -Width
            dpP2.X = Length - Cut
            dpP2.Y = -Width
            Call AddArcBP(dpP0, dpP1, dpP2)
            ' Seam allowance is added only after the whole outline is on layer 120, and only when
            ' SeamAll is positive.
            If udtSetting.SeamAll > 0.0# Then Call AddSeams(120, colUSleeve, True)
            dpP0.X = Length / 2
            dpP0.Y = Width / 2
            ' DrawText takes the label from the shared gsPieceName, so the label must be assigned
            ' before the call.
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            Call DrawText(dpP0, 120)
            '**************************************************************
            'NOW SEPARATE THE PIECES
            '**************************************************************
            dpP0.X = 5
            dpP0.Y = 4
            Call SeparatePieces(120, dpP0)
            '**************************************************************
            'CREATE SLEEVE ARMHOLE FACING BLOCK
            '**************************************************************
            Call BoundArmholeFacing()
        Catch ex As Exception
            ' GetCurrentMethod().Name gives the enclosing Sub's name, so GeneralError can report
            ' which routine failed.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a 6-unit-tall block whose width equals the armhole-top total, with vertical ends at X
    ''' 0 and X Length and the top and bottom edges between them.
    ''' </summary>
    Friend Sub ShortFlangeSleeve()
        Try


            '**************************************************************
            'PURPOSE:  Draws Short Flange Sleeve Block and Text Notes.
            '**************************************************************
            Dim Length As Double
            Dim Width As Double
            Dim Cut As Double
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            ' Unlike the ruffle, there is no multiplier: a back top of 5 and a front top of 4.5
            ' give Length 9.5.
            Length = gdBArmTop + gdFArmTop
            Width = 6
            dpP0.X = 0.0#
            dpP0.Y = Width / 2
            dpP1.X = Length
            dpP1.Y = Width / 2
            ' The marking line runs across at half height (Y 3). The circle and rectangle markings
            ' tell its two ends apart.
            DrawMarkings(dpP0, dpP1)
            FilledCircleMarking(dpP0)
            FilledRectangleMarking(dpP1)
            ' The left and right ends are drawn as full-height vertical lines from Y 6 down to 0.
            dpP0.X = 0.0#
            dpP0.Y = Width
            dpP1.X = 0.0#
            dpP1.Y = 0.0#
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = Length
            dpP0.Y = Width
            dpP1.X = Length
            dpP1.Y = 0.0#
            Call AddLineBP(dpP0, dpP1)
            ' The notches sit at mid-length, 0.25 deep: up from the bottom edge and down from the
            ' top edge.
            dpP0.X = Length / 2
            dpP0.Y = 0.0#
            dpP1.X = Length / 2
            dpP1.Y = 0.25
            DrawNotch(dpP0, dpP1)
            dpP0.X = Length / 2
            dpP0.Y = Width
            dpP1.X = Length / 2
            dpP1.Y = Width - 0.25
            DrawNotch(dpP0, dpP1)
            ' These two lines form the bottom (Y 0) and top (Y Width) edges of the block.
            dpP0.X = Cut
            dpP0.Y = 0.0#
            dpP1.X = Length - Cut
            dpP1.Y = 0.0#
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = Cut
            dpP0.Y = Width
            dpP1.X = Length - Cut
            dpP1.Y = Width
            Call AddLineBP(dpP0, dpP1)
            ' This call passes False as its last argument, where the ruffle and coat sleeve pass
            ' True.
            If udtSetting.SeamAll > 0.0# Then Call AddSeams(120, colUSleeve, False)
            dpP0.X = Length / 2
            dpP0.Y = 2
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            Call DrawText(dpP0, 120)
            '**************************************************************
            'NOW SEPARATE THE PIECES
            '**************************************************************
            dpP0.X = 5
            dpP0.Y = 0
            Call SeparatePieces(120, dpP0)
            '**************************************************************
            'CREATE SLEEVE ARMHOLE FACING BLOCK
            '**************************************************************
            Call BoundArmholeFacing()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts the back half on layer 119 and the front half on layer 120, which meet on the
    ''' vertical pivot line at X 0. Back points lie at negative X and front points at positive X.
    ''' The wrist is at Y 0, the bicep line at Y UArmLength and the cap top at Y SlvLength. Cap
    ''' shaping points are found first, then each half is drawn, marked, hemmed and labelled, and
    ''' the cap lengths and widths are stored in globals.
    ''' </summary>
    Friend Sub CoatSleeve()
        '**************************************************************
        'PURPOSE:  DRAWS Simple Tailored Coat Sleeve Block.
        '**************************************************************
        Try
            gbShirtSleeve = False
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)
            '*************************************************************
            'FIND CAP HEIGHT AND BICEP WIDTH.
            '*************************************************************
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            ' Each half bicep is the horizontal leg of a right triangle whose hypotenuse is the
            ' capline and whose vertical leg is Cap. For example, BCapline 10 with Cap 6 gives 8,
            ' and FCapline 7.5 gives 4.5, so Bicep is 12.5. Each capline must be at least Cap;
            ' otherwise Math.Sqrt returns NaN.
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            '*************************************************************
            'HOW LONG WILL THE ELBOW LINE BE?
            '*************************************************************
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            '*************************************************************
            'FIND CURRENT LENGTH OF SLEEVE.
            '*************************************************************
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            ' CenterBicep is the midpoint of the bicep line. With BBicep 8 and Bicep 12.5 it is
            ' −(8 − 6.25) = −1.75, halfway between −8 and +4.5.
            CenterBicep = -(BBicep - (Bicep / 2))
            ' ShldElbow is the Y of the elbow line, which lies SleeveElbowDepth below the bicep
            ' line.
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            '*************************************************************
            'WHAT SHOULD THE MEAS BE?
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                Wrist = Bicep / 2
            End If
            '*************************************************************
            'STEP 1: LOCATE TLC2
            '*************************************************************
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap1)
            '*************************************************************
            'STEP 2: TLC3 IS A NEW POINT AT THE INTERSECTION
            '*************************************************************
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            Call Locate(Cap2, PtA, -0.25, Cap2)
            '*************************************************************
            'STEP 3: TLC4 = 90 DEGREE POINT FROM SLEEVE CAP POINT
            '*************************************************************
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap3)
            '*************************************************************
            'locate TLC5
            '*************************************************************
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Call Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap5)
            ' dAngle is computed from Cap1, a point level with Cap1 on the pivot line, and 1.5. It
            ' is used below to adjust Cap3 and to place Cap0 and P1.
            dpP1.X = 0.0#
            dpP1.Y = Cap1.Y
            dAngle = INCHtoRAD(Cap1, dpP1, 1.5)
            '
            'Bicep for Back and Front Sleeve
            '
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            ' The back wrist X depends on the seam style. Case 1 centres the wrist on the bicep
            ' midpoint. Case 2 drops straight down from the underarm point. Case 3 centres the
            ' wrist on the pivot line. For any other value BWristPt keeps its previous contents.
            Select Case udtStyle.SleeveSeam
                Case 1 'STRAIGHT SEAM
                    CenterBicep = -(BBicep - (Bicep / 2))
                    If Bicep > udtSetting.SleeveHemCir Then
                        If udtStyle.SleeveCuff > 0 Then
                            Select Case udtStyle.SleeveCuff

                                ' The cuff style narrows the wrist only when the bicep is wider
                                ' than the hem. For example, SleeveCuffLength 9 gives Wrist 4.5
                                ' for button-up cuffs or Tailored/Bias Bound plackets, and 5 for
                                ' other plackets on cuff styles 1, 4, 12, 13, 14 and 19.
                                Case 2 'Buttoned Up
                                    Wrist = udtSetting.SleeveCuffLength / 2
                                Case 1, 4, 12, 13, 14, 19  'Standard, French Cuff, euro cuff, Bagley Cuff,
                                    Select Case udtStyleText.SleevePlacket
                                        Case "Tailored", "Bias Bound"
                                            Wrist = udtSetting.SleeveCuffLength / 2
                                        Case Else
                                            Wrist = (udtSetting.SleeveCuffLength + 1) / 2
                                    End Select
                                Case 17 'BUTTON BAND
                                    Wrist = (udtSetting.SleeveHemCir + 1) / 2
                                Case Else
                                    Wrist = udtSetting.SleeveHemCir / 2
                            End Select
                        Else
                            Wrist = udtSetting.SleeveHemCir / 2
                        End If
                    Else
                        Wrist = Bicep / 2
                    End If
                    BWristPt.X = CenterBicep - Wrist
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                ' Wrist is not reassigned in this case, so it keeps the default set above. The
                ' front wrist X in the later case 2 uses FUarmPt.X rather than Wrist.
                Case 2 'MIDDLE OF THE UNDERARM
                    BWristPt.X = BUArmPt.X
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                ' This case repeats the case 1 wrist rules, but the wrist is placed symmetric
                ' about X 0 instead of about CenterBicep.
                Case 3 'UNDERARM SEAM
                    If Bicep > udtSetting.SleeveHemCir Then
                        If udtStyle.SleeveCuff > 0 Then
                            Select Case udtStyle.SleeveCuff

                                Case 2 'Buttoned Up
                                    Wrist = udtSetting.SleeveCuffLength / 2
                                Case 1, 4, 12, 13, 14, 19  'Standard, French Cuff, euro cuff, Bagley Cuff,
                                    Select Case udtStyleText.SleevePlacket
                                        Case "Tailored", "Bias Bound"
                                            Wrist = udtSetting.SleeveCuffLength / 2
                                        Case Else
                                            Wrist = (udtSetting.SleeveCuffLength + 1) / 2
                                    End Select
                                Case 17 'BUTTON BAND
                                    Wrist = (udtSetting.SleeveHemCir + 1) / 2
                                Case Else
                                    Wrist = udtSetting.SleeveHemCir / 2
                            End Select
                        Else
                            Wrist = udtSetting.SleeveHemCir / 2
                        End If
                    Else
                        Wrist = Bicep / 2
                    End If
                    BWristPt.X = -(Wrist)
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            End Select
            '*************************************************************
            'DRAW BACK BASIC SLEEVE
            '*************************************************************
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            Select Case udtStyle.ArmholeType
                ' Armhole types 1 and 2 build the back cap from three pieces: an arc from the
                ' underarm to Cap1, the line from Cap1 to Cap3, and an arc from Cap3 to Cap0.
                ' Their lengths BCap1, BCap2 and BCap3 are summed.
                Case 1, 2
                    LegLength = LINELENGTH(Cap1, Cap3)
                    ' LinePt is given the existing Cap1–Cap3 length and dAngle, and its result
                    ' overwrites Cap3. Every later use of Cap3, including the pivot-line height on
                    ' both halves, therefore sees the adjusted point.
                    Call LinePt(Cap1, Cap3, LegLength, dAngle, Cap3)
                    dpP1.X = BUArmPt.X + 0.25
                    dpP1.Y = BUArmPt.Y
                    Call AddArcBP(BUArmPt, dpP1, Cap1)
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
                    Call AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)
                    ' The ease circle sits 1.5 along the line from Cap1 toward Cap3.
                    Call Locate(Cap1, Cap3, 1.5, dpEasePt)
                    Call EaseCircleMarking(dpEasePt)
                    ' The filled circle marks where the back armhole-bottom measure ends. The part
                    ' already used by the underarm arc (BCap1) is subtracted, and the rest is
                    ' measured along the cap line from Cap1.
                    Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    Call FilledCircleMarking(P0)
                    dpP0.X = 0.0#
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap1, dpP0)
                    ' Cap0, the back end of the cap at the pivot, and P1, the arc's middle point
                    ' 0.25 to its left, both come from LinePt with dAngle aimed at the cap top.
                    Call LinePt(Cap1, dpP0, LegLength, dAngle, Cap0)
                    dpP0.X = -0.25
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap1, dpP0)
                    Call LinePt(Cap1, dpP0, LegLength, dAngle, P1)
                    Call AddArcBP(Cap3, P1, Cap0)
                    BCap3 = LENGTHOFARC(Cap0, P1, Cap3)
                    ' gdBCapLength holds the total back cap seam length: the underarm arc plus the
                    ' straight line plus the upper arc.
                    gdBCapLength = BCap1 + BCap2 + BCap3
                    dpP0.X = Cap0.X
                    dpP0.Y = Cap0.Y - 0.25
                    DrawMarkings(Cap0, dpP0)
                ' Armhole type 3 replaces the three pieces with a single arc from the underarm
                ' point to Cap0. Its middle point is lifted 0.05, and gdBCapLength is that one
                ' arc's length. Any other armhole type draws no back cap.
                Case 3
                    dpP0.X = 0.0#
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap1, dpP0)
                    Call LinePt(Cap1, dpP0, LegLength, dAngle, Cap0)
                    dpP0.X = -0.25
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap1, dpP0)
                    Call LinePt(Cap1, dpP0, LegLength, dAngle, P1)
                    P1.Y = P1.Y + 0.05
                    Call AddArcBP(BUArmPt, P1, Cap0)
                    gdBCapLength = LENGTHOFARC(Cap0, P1, BUArmPt)
                    dpP0.X = Cap0.X
                    dpP0.Y = Cap0.Y - 0.25
                    DrawMarkings(Cap0, dpP0)
            End Select
            ' Seam styles 1 and 2 use a straight underarm seam. Style 3 bows it through a point
            ' 0.25 above the wrist end.
            Select Case udtStyle.SleeveSeam
                Case 1, 2
                    Call AddLineBP(BUArmPt, BWristPt)
                Case 3
                    dpP1.X = BWristPt.X
                    dpP1.Y = BWristPt.Y + 0.25
                    Call AddArcBP(BUArmPt, dpP1, BWristPt)
            End Select
            '***********************************************************
            'PIVOT MARK AND SLEEVE CAP NOTCH
            '***********************************************************
            dpP0.X = 0.0#
            dpP0.Y = BWristPt.Y
            dpP1.X = 0.0#
            dpP1.Y = Cap3.Y
            Call AddLineBP(dpP0, dpP1)
            Call CircleMarking(dpP1)
            '*************************************************************
            'NOW DRAW SLEEVE CAP TO BACK WRIST
            '*************************************************************
            dpP1.X = 0.0#
            dpP1.Y = Cap3.Y + 0.25
            dpP2.X = 0.0#
            dpP2.Y = Cap3.Y
            Call AddArcBP(Cap0, dpP1, dpP2)
            '*************************************************************
            'NOW TO THE HEM LINE -- NO EXTRA LENGTH
            '*************************************************************
            dpP0.X = -Wrist
            dpP0.Y = BWristPt.Y
            dpP1.X = 0.0#
            dpP1.Y = BWristPt.Y
            ' An uncuffed sleeve with seam style 1 or 3 gets a hemline. A cuffed sleeve, or seam
            ' style 2, gets a plain wrist line.
            If udtStyle.SleeveCuff = 0 Then
                Select Case udtStyle.SleeveSeam
                    Case 1, 3
                        Call DrawHemline(BWristPt, dpP1)
                        If udtSetting.SeamAll > 0.0# Then
                            ' With seam allowance, the hem turn-up is built on the seam line
                            ' offset outward by SeamAll. P0 starts SleeveHemWidth up that line
                            ' from the wrist.
                            dpP0.X = BUArmPt.X - udtSetting.SeamAll
                            dpP0.Y = BUArmPt.Y
                            dpP1.X = BWristPt.X - udtSetting.SeamAll
                            dpP1.Y = BWristPt.Y
                            Call Locate(dpP1, dpP0, udtSetting.SleeveHemWidth, P0)
                            dpP0.X = dpP1.X - 1
                            dpP0.Y = BWristPt.Y
                            ' DartAngle is measured between a horizontal reference point 1 unit to
                            ' the left and the offset seam line. P0 is then set again at
                            ' SleeveHemWidth, passing twice that angle negated, before the turn-up
                            ' edge, the hem top and the inner vertical at X SeamAll are drawn.
                            DartAngle = CalcAngle(dpP0, dpP1, P0)
                            Call LinePt(dpP0, P0, udtSetting.SleeveHemWidth, -(DartAngle * 2), P0)
                            dpP0.X = BWristPt.X - udtSetting.SeamAll
                            dpP0.Y = BWristPt.Y
                            Call DrawHemline(dpP0, P0)
                            dpP1.X = udtSetting.SeamAll
                            dpP1.Y = P0.Y
                            Call DrawHemline(P0, dpP1)
                            dpP0.X = udtSetting.SeamAll
                            dpP0.Y = BWristPt.Y
                            dpP1.X = udtSetting.SeamAll
                            dpP1.Y = P0.Y
                            Call DrawHemline(dpP0, dpP1)
                        End If
                    Case 2
                        Call AddLineBP(BWristPt, dpP1)
                End Select
            Else
                Call AddLineBP(BWristPt, dpP1)
            End If
            ' The front wrist points mirror the back cases: CenterBicep + Wrist, straight below
            ' the front underarm, or +Wrist.
            Select Case udtStyle.SleeveSeam
                Case 1 'STRAIGHT SEAM
                    FWristPt.X = CenterBicep + Wrist
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                Case 2 'MIDDLE OF THE UNDERARM
                    FWristPt.X = FUarmPt.X
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                Case 3 'UNDERARM SEAM
                    FWristPt.X = Wrist
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            End Select
            ' gdFinWrist is the finished wrist width, measured straight from the back wrist point
            ' to the front one.
            gdFinWrist = LINELENGTH(BWristPt, FWristPt)
            '*************************************************************
            'SLEEVE DART FOR CUFFED SLEEVES
            '*************************************************************
            Select Case udtStyle.SleeveCuff
                Case 1, 2, 4, 12, 13, 14, 17, 19 'CUFF ON SLEEVE
                    Dim SlashPt As modStructures.Point2d
                    Dim SlashPt2 As modStructures.Point2d
                    Select Case udtStyleText.SleevePlacket
                        Case "Tailored"
                            Dim DartLegLength As Double
                            ' The slash length is 6.5 when ProgramFlag is 1 and 4.5 otherwise.
                            Select Case udtGlobal.ProgramFlag
                                Case 1
                                    DartLegLength = 6.5
                                Case Else
                                    DartLegLength = 4.5
                            End Select
                            Call Locate(BWristPt, FWristPt, (gdFinWrist / 4) - 0.5, SlashPt)
                            dpP1.X = SlashPt.X
                            dpP1.Y = SlashPt.Y + DartLegLength
                            Call DrawDartLeg(SlashPt, dpP1)
                            dpP0.X = SlashPt.X
                            ' The "Slash Line" label sits at Y 2.5 above the slash and is rotated
                            ' by gdRAngle.
                            dpP0.Y = 2.5
                            gsPieceName = "Slash Line"
                            Call DrawTextToAngle(dpP0, gdRAngle)
                        ' A bias-bound placket draws three dart legs that all meet 3 above the
                        ' wrist, at 0.125 right of the slash. They start from the slash point,
                        ' from directly below the meeting point, and from a point 0.25 further
                        ' toward the front.
                        Case "Bias Bound"
                            Call Locate(BWristPt, FWristPt, (gdFinWrist / 4) - 0.5, SlashPt)
                            Call Locate(SlashPt, FWristPt, 0.25, SlashPt2)
                            dpP1.X = SlashPt.X + 0.125
                            dpP1.Y = FWristPt.Y + 3
                            Call DrawDartLeg(SlashPt, dpP1)
                            dpP0.X = SlashPt.X + 0.125
                            dpP0.Y = SlashPt.Y
                            dpP1.X = SlashPt.X + 0.125
                            dpP1.Y = FWristPt.Y + 3
                            Call DrawDartLeg(dpP0, dpP1)
                            dpP1.X = SlashPt.X + 0.125
                            dpP1.Y = FWristPt.Y + 3
                            Call DrawDartLeg(SlashPt2, dpP1)
                        ' With no named placket, cuff style 2 gets the same three-leg opening as
                        ' the bias-bound placket.
                        Case Else 'const text = "None""
                            Select Case udtStyle.SleeveCuff
                                Case 2
                                    Call Locate(BWristPt, FWristPt, (gdFinWrist / 4) - 0.5, SlashPt)
                                    Call Locate(SlashPt, FWristPt, 0.25, SlashPt2)
                                    dpP1.X = SlashPt.X + 0.125
                                    dpP1.Y = FWristPt.Y + 3
                                    Call DrawDartLeg(SlashPt, dpP1)
                                    dpP0.X = SlashPt.X + 0.125
                                    dpP0.Y = SlashPt.Y
                                    dpP1.X = SlashPt.X + 0.125
                                    dpP1.Y = FWristPt.Y + 3
                                    Call DrawDartLeg(dpP0, dpP1)
                                    dpP1.X = SlashPt.X + 0.125
                                    dpP1.Y = FWristPt.Y + 3
                                    Call DrawDartLeg(SlashPt2, dpP1)
                                ' Every other cuff style gets only two circle markings, 1 unit
                                ' apart along the wrist.
                                Case Else
                                    Call Locate(BWristPt, FWristPt, (gdFinWrist / 4) - 0.5, SlashPt)
                                    Call Locate(SlashPt, FWristPt, 1, SlashPt2)
                                    Call CircleMarking(SlashPt)
                                    Call CircleMarking(SlashPt2)
                            End Select
                    End Select
            End Select
            '*************************************************************
            'ADD GRAINLINE TEXT AND ARROWS
            dpP0.X = -(BBicep / 2.5)
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = -(BBicep / 2.5)
            dpP1.Y = SlvLength - 4
            Call DrawGrainline(dpP0, dpP1)
            ' Drawing switches to layer 120 for the front half. The front dAngle is computed at
            ' Cap4, and Cap5 is adjusted with −dAngle so it turns the opposite way from the back.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            dpP1.X = 0.0#
            dpP1.Y = Cap4.Y
            dAngle = INCHtoRAD(Cap4, dpP1, 1.5)
            LegLength = LINELENGTH(Cap4, Cap5)
            Call LinePt(Cap4, Cap5, LegLength, -dAngle, Cap5)
            '*************************************************************
            'ADD CAP AND SEAM LINE FOR FRONT SLEEVE
            '*************************************************************
            Select Case udtStyle.ArmholeType
                ' The front cap mirrors the back cap, but its pieces are drawn from the top down:
                ' the arc from Cap5 to P0, the line from Cap4 to Cap5, then the arc to the
                ' underarm. FCap1, FCap2 and FCap3 are summed into gdFCapLength.
                Case 1, 2
                    dpP0.X = 0.0#
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap4, dpP0)
                    Call LinePt(Cap4, dpP0, LegLength, -dAngle, P0)
                    ' Forcing P0 to Cap0's height makes the front and back caps meet at the same
                    ' level at the pivot.
                    P0.Y = Cap0.Y
                    dpP0.X = 0.25
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap4, dpP0)
                    Call LinePt(Cap4, dpP0, LegLength, -dAngle, P1)
                    Call AddArcBP(Cap5, P1, P0)
                    FCap1 = LENGTHOFARC(P0, P1, Cap5)
                    dpP0.X = P0.X
                    dpP0.Y = P0.Y - 0.25
                    DrawMarkings(P0, dpP0)
                    Call AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)
                    dpP1.X = FUarmPt.X - 0.25
                    dpP1.Y = FUarmPt.Y
                    Call AddArcBP(Cap4, dpP1, FUarmPt)
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
                    gdFCapLength = FCap1 + FCap2 + FCap3
                    Call EaseCircleMarking(Cap4)
                    ' The filled rectangle (the front counterpart of the back's filled circle)
                    ' marks where gdFArmBot, less the underarm arc length FCap3, ends along the
                    ' line from Cap4 toward Cap5.
                    Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    Call FilledRectangleMarking(dpP1)
                ' The single-arc front cap lifts its middle point 0.15, where the back lifts 0.05.
                Case 3
                    dpP0.X = 0.0#
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap4, dpP0)
                    Call LinePt(Cap4, dpP0, LegLength, -dAngle, P0)
                    P0.Y = Cap0.Y
                    dpP0.X = 0.25
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap4, dpP0)
                    Call LinePt(Cap4, dpP0, LegLength, -dAngle, P1)
                    P1.Y = P1.Y + 0.15
                    Call AddArcBP(FUarmPt, P1, P0)
                    gdFCapLength = LENGTHOFARC(FUarmPt, P1, P0)
                    dpP0.X = P0.X
                    dpP0.Y = P0.Y - 0.25
                    DrawMarkings(P0, dpP0)
            End Select
            Select Case udtStyle.SleeveSeam
                Case 1, 2
                    Call AddLineBP(FUarmPt, FWristPt)
                Case 3
                    dpP1.X = FWristPt.X
                    dpP1.Y = FWristPt.Y + 0.25
                    Call AddArcBP(FUarmPt, dpP1, FWristPt)
            End Select
            ' The pivot line and its circle are drawn again so layer 120 carries its own copy.
            dpP0.X = 0.0#
            dpP0.Y = FWristPt.Y
            dpP1.X = 0.0#
            dpP1.Y = Cap3.Y
            Call AddLineBP(dpP0, dpP1)
            Call CircleMarking(dpP1)
            dpP1.X = 0.0#
            dpP1.Y = Cap3.Y + 0.25
            dpP2.X = 0.0#
            dpP2.Y = Cap3.Y
            ' The front cap closes at the pivot top, which uses the back's Cap3 height so both
            ' halves share one cap point.
            Call AddArcBP(P0, dpP1, dpP2)
            dpP0.X = 0.0#
            dpP0.Y = FWristPt.Y
            ' The front hem repeats the back construction mirrored. The seam offset is +SeamAll,
            ' the reference point is 1 unit to the right, and the inner vertical is at X −SeamAll.
            If udtStyle.SleeveCuff = 0 Then
                Select Case udtStyle.SleeveSeam
                    Case 1, 3
                        Call DrawHemline(dpP0, FWristPt)
                        If udtSetting.SeamAll > 0.0# Then
                            dpP0.X = FUarmPt.X + udtSetting.SeamAll
                            dpP0.Y = FUarmPt.Y
                            dpP1.X = FWristPt.X + udtSetting.SeamAll
                            dpP1.Y = FWristPt.Y
                            Call Locate(dpP1, dpP0, udtSetting.SleeveHemWidth, P1)
                            dpP0.X = dpP1.X + 1
                            dpP0.Y = FWristPt.Y
                            DartAngle = CalcAngle(dpP0, dpP1, P1)
                            Call LinePt(dpP0, P1, udtSetting.SleeveHemWidth, -(DartAngle * 2), P1)
                            dpP0.X = FWristPt.X + udtSetting.SeamAll
                            dpP0.Y = FWristPt.Y
                            Call DrawHemline(dpP0, P1)
                            dpP1.X = -udtSetting.SeamAll
                            dpP1.Y = P1.Y
                            Call DrawHemline(P1, dpP1)
                            dpP0.X = -udtSetting.SeamAll
                            dpP0.Y = FWristPt.Y
                            dpP1.X = -udtSetting.SeamAll
                            dpP1.Y = P1.Y
                            Call DrawHemline(dpP0, dpP1)
                        End If
                    Case 2
                        Call AddLineBP(dpP0, FWristPt)
                End Select
            Else
                Call AddLineBP(dpP0, FWristPt)
            End If
            ' The front grainline runs at X FBicep/3, between the same heights as the back
            ' grainline.
            dpP0.X = FBicep / 3
            dpP0.Y = SlvLength - 4
            dpP1.X = FBicep / 3
            dpP1.Y = BWristPt.Y + 1
            Call DrawGrainline(dpP0, dpP1)
            '***********************************************************
            'GET Y OFFSET VALUES FOR CALL CALL OPENING ARMHOLES
            '***********************************************************
            Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            gdSleeveSloperYOffset = SlvLength
            ' Since the underarm points share a Y, gdBicepWidth equals BBicep + FBicep.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.X = FBicep / 3
            dpP0.Y = SlvLength - 3
            gsPieceName = "Front Sleeve"
            Call DrawText(dpP0, 120)
            dpP0.X = -(BBicep / 3)
            dpP0.Y = SlvLength - 3
            gsPieceName = "Back Sleeve"
            Call DrawText(dpP0, 119)
            ' Seam allowance is added to both layers only after both outlines and labels exist.
            ' The front layer 120 is then given to SeparatePieces with offset (3, 0).
            If udtSetting.SeamAll > 0.0# Then Call AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0.0# Then Call AddSeams(120, colUSleeve, True)
            dpP0.X = 3
            dpP0.Y = 0
            Call SeparatePieces(120, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
End Module
