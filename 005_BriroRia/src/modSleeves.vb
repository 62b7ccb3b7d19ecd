Imports System.Math
Imports DevExpress.XtraRichEdit
Imports Microsoft.VisualBasic.FileIO
Imports CADEngineCameoNET

Partial Module modSleeves

#Region "Variables"
    ''' <summary>
    ''' These are module-level fields shared by all three subs. Values persist between calls, so a
    ''' sub reads whatever was last assigned unless it sets the field first.
    ''' </summary>
    Dim bReturnVal As Boolean
    Dim Ph0 As Point2d
    Dim Ph1 As Point2d
    Dim Ph2 As Point2d
    Dim Ph3 As Point2d
    Dim Ph4 As Point2d
    Dim BElbowLength As Double
    Dim CRadius As Double
    Dim CircleLength As Double
    Dim CCenter As Point2d
    Dim CCircum As Point2d
    Dim OpeningPt1 As Point2d
    Dim OpeningPt2 As Point2d
    Dim WristLen1 As Double
    Dim WristLen2 As Double
    Dim BTopPt As Point2d
    Dim FTopPt As Point2d
    Dim dHalfWrist As Double
    Dim MidWrist As Point2d
    Dim FCapUnderInt As Point2d
    Dim BCapUnderInt As Point2d
    Dim FElbowUnderInt As Point2d
    Dim BElbowUnderInt As Point2d
    Dim FWristUnderInt As Point2d
    Dim BWristUnderInt As Point2d
    Dim BUarmLength1 As Double
    Dim BUarmLength2 As Double

    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim dpEasePt As Point2d
    Dim Pivot1 As Point2d
    Dim Pivot2 As Point2d
    Dim DartPoint As Point2d
    Dim DartBottom As Point2d
    Dim FUarmPt As Point2d
    Dim BUArmPt As Point2d
    Dim FElbowPt As Point2d
    Dim BElbowPt As Point2d
    Dim FWristPt As Point2d
    Dim BWristPt As Point2d
    Dim MidHem As Point2d
    Dim Cap0 As Point2d
    Dim BCap1 As Double
    Dim BCap2 As Double
    Dim BCap3 As Double
    Dim FCap1 As Double
    Dim FCap2 As Double
    Dim FCap3 As Double

    Dim UArmLength As Double
    Dim CapDiff As Double
    Dim dAngle As Double
    Dim SlvLength As Double
    Dim Distance As Double
    Dim BCapline As Double
    Dim FCapline As Double
    Dim FBicep As Double
    Dim BBicep As Double
    Dim Bicep As Double
    Dim Cap As Double
    Dim BElbow As Double
    Dim FElbow As Double
    Dim Elbow As Double
    Dim Wrist As Double
    Dim ShldElbow As Double
    Dim CenterBicep As Double
    Dim PtA As Point2d
    Dim PtB As Point2d
    Dim PtD As Point2d
    Dim PtC As Point2d
    Dim Cap1 As Point2d
    Dim Cap2 As Point2d
    Dim Cap3 As Point2d
    Dim Cap4 As Point2d
    Dim Cap5 As Point2d
    Dim Cap6 As Point2d
    Dim Int1 As Point2d
    Dim Gathers As Double
    Dim GAmount As Double
    Dim CapHeight As Double
    Dim DartAngle As Double
    Dim LegLength As Double
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d
    Dim P5 As Point2d
#End Region

    Friend Sub FittedSleeve()
        '===============================================================================
        ' SUB:      FittedSleeve
        ' PURPOSE:  Add Sleeve pattern After punching it's variables. The pattern
        '           computed here is specially designed for men's size 40 sleeve.
        '===============================================================================
        '....................................................................................
        Try
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)

            ' Cap height is the mean of the front and back caplines times the CapHeight factor,
            ' plus the style setting. For example, caplines 10 and 8 with factor 0.5 and setting
            ' 0.5 give 5.
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            '............................................................................................
            ' Front and back sleevecap measurements
            '............................................................................................
            If Cap <= 4 Then  'check for shirt type sleeve to modify the cap height
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            ' Each half bicep is the other leg of a right triangle whose hypotenuse is the capline
            ' and whose height is Cap; capline 10 with Cap 6 gives 8. If Cap exceeds the capline,
            ' Sqrt returns NaN rather than throwing, and every point built from it is NaN.
            BBicep = Sqrt(BCapline ^ 2 - Cap ^ 2) 'Back Bicep is the 1/2 back cap x, and y Offset
            FBicep = Sqrt(FCapline ^ 2 - Cap ^ 2) 'Front Bicep is the 1/2 front cap x, and y Offset
            '

            '............................................................................................
            Bicep = BBicep + FBicep
            ' The elbow width only sets PtB, the lower end of the line used to find Cap2. When the
            ' drafted bicep exceeds the body measurement, 1/8 comes off the measurement; otherwise
            ' 1/4 comes off the drafted bicep. For example, drafted 14 against measured 13 gives
            ' 12.875, and drafted 12 gives 11.75.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            '...................................................................................
            FElbow = udtSetting.SleeveElbowCir / 2 'front sleeve elbow cir is 1/2
            BElbow = udtSetting.SleeveElbowCir / 2 'back sleeve elbow cir is 1/2
            ' The underarm line sits at y=SleeveLength and the cap top Cap above it. x=0 is the
            ' cap centre line, with the back toward negative x and the front toward positive x.
            SlvLength = Cap + udtSetting.SleeveLength 'from noodle down to hem (not incl cap)
            UArmLength = udtSetting.SleeveLength 'from noodle down to base sleeve
            '------------------------------------------------------------------------------
            ' Set up Y-Offset and X-Offset points
            '------------------------------------------------------------------------------
            CenterBicep = -(BBicep - Bicep / 2)
            ' The elbow line lies SleeveElbowDepth below the underarm line.
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth 'Shoulder to Elbow
            '(From Cap point down to y-offset line)
            Call gActiveCAD.SetLayer(-1, 119)
            Call gActiveCAD.SetColor(-1, colSleeve)
            '............................................................................
            'Make the cap with two arcs Arc1 is from the y-offset (0,Slvlength) to the
            'cap point that has an x-coordinate = BBicep / 8 .. on the y-offset line.
            ' SO the start(center) point is 0,Slvlength
            'and the end point is -bBicep/8= x, slvlength
            'the second arc is from 0,slvlength to the x-offset (-bicep/8,Uarmlength)
            'Arc2 is from ArmLength to the section that is bicep / 8 from y-offset
            ' line or (Bicep / 8, Uarmlength)
            '............................................................................
            'Cap arc 1
            '.....................................................................
            'DPP1 is start pt (the y offset line) at bicep/8 down and slvlength
            'dpp0 is the um X-offset at Uarmlength
            dpP0.x = -(BBicep - BBicep / 8)
            dpP0.y = UArmLength
            'Add point for up arm line---------------------------
            dpP1.x = -(Bicep / 8)
            dpP1.y = SlvLength
            Distance = BBicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap1) 'Locate the cap1 that is down from the
            'armlevel at bicep / 8
            '...............................................................................
            'Armdpal and visible cap
            '...............................................................................
            'FindInt is used to locate a point that is the intersection of two segments
            'A and B is the first segment, C and D is the second segment.
            'The Found point is in Cap2
            PtA.x = -(BBicep - BBicep / 2) 'this is bicep /4 from uarm point at the shoulder
            PtA.y = UArmLength
            PtB.x = -(Elbow / 4) 'This is the bottom arm line (just above elbow point
            PtB.y = ShldElbow
            PtC.x = -(Bicep / 8) 'This is the half cap points on the y-offset line
            PtC.y = SlvLength
            ' PtD = x-offset point at the cap line
            PtD.x = -(BBicep - BBicep / 8)
            PtD.y = UArmLength
            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            '.........................................................................
            'Cap2 is the x-offset point near the shirt type sleeve or the end of the
            'transferred darts,  so move it up by -.25
            '..........................................................................
            Call Locate(Cap2, PtA, -0.25, Cap2)

            'Cap arc 2
            '****************************************************************************************
            ' Cap3 is the point on the y-offset line down at the (bicep/ 8 )
            ' PT aX, ay is the x-coord at the bicep / 8, and the x, y offset
            ' Cap1 is the begin cap1 (it's at the arm level and bbicep / 8 to the back
            ' from the y-offset)
            ' PTBx, By is the point at the elbow line and Elbowline (just above the elbow)
            '****************************************************************************************
            dpP0.x = -(Bicep / 8)
            dpP0.y = SlvLength
            dpP1.x = -(BBicep - BBicep / 8)
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap3)
            '-------------------------------------------------------------------------------------
            'This arc is at the lower Bicep line with half of the lower Bicep
            ' alignment 2/25/2001:  change to center and point of bicep / 4 from
            ' y-offset to create the bicep / 2 dartpoint
            '--------------------------------------------------------------------------------
            'Front and Back Sleeve Cap, Dart Arc locators
            '--------------------------------------------------------------------------------
            'ayx, y is the center point of the dart arc (back side dart arc) at the cap line
            'bicep/4 to the front from the vertical y-offset
            'Move to the good dartpoint in (x=-5 back side, At the front +5.5*.25 "back"
            'from -5
            dpP0.x = FBicep / 2 + FBicep / 4
            dpP0.y = UArmLength
            'This is the front Center dart arc point (on front half circumference)
            'with a bicep /8 from the y-offset measured up to ArmLength
            dpP1.x = Bicep / 8
            dpP1.y = SlvLength
            Distance = FBicep / 4
            Call Locate(dpP0, dpP1, Distance, Cap4)
            '-------------------------------------------------------------------------------------
            dpP0.x = Bicep / 8
            dpP0.y = SlvLength
            dpP1.x = FBicep / 2 + FBicep / 4
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap5)
            '-------------------------------------------------------------------------------------
            'UArmDartLine is the Bottom Front Dart line (and the line that
            'sits on the horizontal X-offset line going through the dart arcs
            '-------------------------------------------------------------------------------------
            'Outside point on x - axis
            BUArmPt.x = -BBicep
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            FUarmPt.x = FBicep
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow
            '..................................................................................
            'Now, find the notch points on the armdart line .25" from the x-coordinate of
            'the Fcap4 and the Bcap1
            'put markings at the Uarm (and sleeve bottom)
            '==================================================================================
            If giGarmentType = 1 Or giGarmentType = 12 Then
                DrawMarkings(FUarmPt, BUArmPt)
            End If

            'Now add cap under sleeve (other side)
            Select Case udtStyle.ArmholeType
                ' Types 1 and 2 draw the back cap and the front cap each as arc, line, arc, and
                ' sum each into gdBCapLength and gdFCapLength. A type other than 1, 2 or 3 draws
                ' no cap and leaves both lengths as they were.
                Case 1, 2
                    '....................................................................
                    '....................................................................
                    dpP1.x = BUArmPt.x + 0.25
                    dpP1.y = (BUArmPt.y)
                    AddArcBP(BUArmPt, dpP1, Cap1)        'Build arc that ends going up
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)   'Length of arc
                    '.....................................................................
                    AddLineBP(Cap1, Cap3)                'Build line from arc to end of sleeve
                    BCap2 = LINELENGTH(Cap1, Cap3)            'Length of line
                    '..................................................................................
                    '..................................................................................
                    Call Locate(Cap1, Cap3, 1.5, dpEasePt)      'Locate  1.5 inch ease from the bot
                    'back point of the shoulder
                    EaseCircleMarking(dpEasePt)              'Draw circle at ease point
                    '..................................................................................
                    'Locate the outside bicep (Bot Arm dart line point) on the back sleeve bot to
                    'draw the filled circle marking 3 inches up
                    '..................................................................................
                    Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)
                    dpP0.x = 0
                    dpP0.y = SlvLength  'bsleeve
                    dpP1.x = -0.25
                    dpP1.y = SlvLength  'bsleeve
                    AddArcBP(dpP0, dpP1, Cap3)             'Add arc at bottom of sleeve
                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)        'Length of arc
                    gdBCapLength = (BCap1 + BCap2 + BCap3)
                    '..................................................................................
                    '..................................................................................
                    dpP0.x = 0
                    dpP0.y = SlvLength
                    dpP1.x = 0.25
                    dpP1.y = SlvLength
                    AddArcBP(dpP0, dpP1, Cap5)              'Add arc at bottom of sleeve
                    FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)          'Length of arc
                    '................................................................................
                    AddLineBP(Cap4, Cap5)                  'Add Line row of front muscle
                    FCap2 = LINELENGTH(Cap4, Cap5)              'Length of line
                    '................................................................................
                    EaseCircleMarking(Cap4)               'Put ease circle at Bicep/8 of Fcap4 on arm level
                    '...............................................................................
                    dpP1.x = FUarmPt.x - 0.25
                    dpP1.y = FUarmPt.y
                    AddArcBP(Cap4, dpP1, FUarmPt)          'Add arc at bottom of sleeve
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt) 'Length of arc
                    gdFCapLength = (FCap1 + FCap2 + FCap3)
                    ' As on the back, this subtracts the arc FCap3 from gdFArmBot and measures the
                    ' rest from Cap4, where that arc ends.
                    Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)  'Locate the outside bicep on the
                    'sleeve bottom at 3 inches up
                    FilledRectangleMarking(dpP1)           'Draw rectangle marking at outside bicep
                    '------------------------------------------------------------------------------------------
                Case 3
                    ' Type 3 draws one arc from the back to the front underarm through the cap
                    ' top. Its whole length is booked as the front cap length, with the back cap
                    ' length set to 0.
                    dpP0.x = 0
                    dpP0.y = SlvLength
                    AddArcBP(BUArmPt, dpP0, FUArmPt)
                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUArmPt)
                    gdBCapLength = 0
            End Select
            '................................................................................
            '................................................................................
            Call DrawSleeveUnderarmSeam(SlvLength, 0)    'Sleeve underarm Seam
            '....................................................................................................
            'Mark the start and end point on the sleeve to notch
            '....................................................................................................
            Call CalcSleeveCapDiff(FUarmPt, BUarmPt, SlvLength, CapDiff)   'calculate the notch points
            gdSleeveSloperYOffset = SlvLength 'Used to raise the Mitts pattern to the wrist hem
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)  ' the distance from arm slevel x coord to
            'arm level x coord is the bottom bicep width
            If udtStyle.SleeveDetachable Then 'draw grainline on the upper detachable sleeve
                dpP0.x = 0
                dpP0.y = SlvLength - 2
                dpP1.x = 0
                dpP1.y = SlvLength - (udtDefault.SleeveShortLen + 2)
                Call DrawGrainline(dpP0, dpP1)
            Else
                dpP0.x = 0
                dpP0.y = SlvLength - 2
                dpP1.x = 0
                dpP1.y = BWristPt.y + 1
                Call DrawGrainline(dpP0, dpP1)
            End If
            dpP0.x = -CapDiff
            dpP0.y = SlvLength
            dpP1.x = -CapDiff
            dpP1.y = SlvLength - 0.25
            Call DrawNotch(dpP0, dpP1)
            dpP0.x = -1
            dpP0.y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            Call DrawText(dpP0, 119)    'SLEEVE UNDERARM
            'Add seams of sleeve cap line and wrist hem
            If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)
            ' The lower detachable piece is labelled and seamed on layer 126, then moved 5 down by
            ' SeparatePieces.
            If udtStyle.SleeveDetachable Then 'If sleeve detachable, add a new piece for the shorter sleeve
                dpP0.x = -1
                dpP0.y = FWristPt.y + 4
                gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
                Call DrawText(dpP0, 126)
                'Add seams of sleeve cap line and wrist hem
                If udtSetting.SeamAll > 0 Then Call AddSeams(126, colSleeveShort, True)
                'Separate pieces
                dpP0.x = 0
                dpP0.y = -5
                Call SeparatePieces(126, dpP0)
            End If

            Exit Sub

        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try

    End Sub

    Friend Sub MockTwoPcSleeve()  'Used for Dolman Torso
        ' This local hides the module-level dpEasePt, so the module field keeps the value other
        ' subs gave it.
        Dim dpEasePt As Point2d
        Try
            Call gActiveCAD.SetLayer(-1, 119)
            Call gActiveCAD.SetColor(-1, colSleeve)
            '................................................................................
            ' Get Cap Height factor
            '................................................................................
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)

            ' Cap, bicep and elbow are derived the same way as in FittedSleeve.
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            '................................................................................
            ' Front and back sleevecap measurements
            '................................................................................
            If Cap <= 4 Then  'check for shirt type sleeve to modify the cap height
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            BBicep = Sqrt(BCapline ^ 2 - Cap ^ 2) 'Back Bicep is the 1/2 back cap x, and y Offset
            FBicep = Sqrt(FCapline ^ 2 - Cap ^ 2) 'Front Bicep is the 1/2 front cap x, and y Offset
            '...............................................................................
            ' Upper Arm Width and Bicep Width
            ' BBicep and FBicep are 1/2 of Bicep
            '...............................................................................
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            '...............................................................................
            ' Due to back of elbow not being straight like front of elbow
            ' assign the same elbow circumference to the back and the front
            '...............................................................................
            FElbow = udtSetting.SleeveElbowCir / 2 'front sleeve elbow cir is 1/2
            BElbow = udtSetting.SleeveElbowCir / 2 'back sleeve elbow cir is 1/2
            '...............................................................................
            ' Total Sleeve Length
            ' SlvLength = total sleeve length (Including Cap)
            ' UArmLength = lenght from noodle to UArm  (or the length of the front and back cap
            '...............................................................................
            SlvLength = Cap + udtSetting.SleeveLength 'from noodle down to hem (not incl cap)
            UArmLength = udtSetting.SleeveLength 'from noodle down to base sleeve
            '................................................................................
            ' Set up Y-Offset and X-Offset points
            '................................................................................
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth 'Shoulder to Elbow
            'From Cap point down to y-offset line
            '................................................................................
            'Outside point on x-offset line(bbicep from center - 0, UArmLength(dpP0)
            '................................................................................
            BUArmPt.x = -BBicep
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            FUarmPt.x = FBicep
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow
            '................................................................................
            dHalfWrist = udtSetting.SleeveHemCir / 2
            Cap0.x = 0
            Cap0.y = SlvLength
            '................................................................................
            ' Create back of sleeve from Cap0 to arm level
            '................................................................................
            'Locate cap points from the Uarm X to the Cap0.x line
            LegLength = LINELENGTH(BUArmPt, Cap0)
            'Locate the back arm ease at the Leglength / 3
            'An arbitrary point
            Call Locate(BUArmPt, Cap0, LegLength / 3, dpEasePt)
            '................................................................................
            ' Create back of cap Arc 1 from Arm level to ease line (line from BUArm to
            ' Cap0x, slvlength
            '................................................................................
            dpP1.x = BUArmPt.x + 0.25
            dpP1.y = BUArmPt.y
            ' BCap1 is measured with dpP1 0.25 inside BUArmPt, and only its length goes into
            ' gdBCapLength.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, dpEasePt)
            '................................................................................
            ' Create back of cap Arc 2 from ease line to Cap0
            '................................................................................
            dpP1.x = -0.25    'Go back a little
            dpP1.y = SlvLength
            AddArcBP(Cap0, dpP1, dpEasePt)
            BCap2 = LENGTHOFARC(Cap0, dpP1, dpEasePt)
            gdBCapLength = BCap1 + BCap2

            '................................................................................
            ' Create front of cap arc 1 from cap0 to ease line
            '................................................................................
            Dim FPt As Point2d
            Dim GaugeEase As Double
            ' This is the horizontal offset of the back ease point from the back underarm point; x
            ' values -8 and -5.5 give 2.5. FPt repeats this offset outside the front underarm
            ' point, at the ease point's height.
            GaugeEase = System.Math.Abs(BUArmPt.x - dpEasePt.x)
            dpP1.x = 0.25
            dpP1.y = SlvLength
            ' Cap1 is the midpoint of the straight line from the cap top to the front underarm
            ' point, where the two front arcs meet.
            LocateMid(Cap0, FUArmPt, Cap1)
            AddArcBP(Cap0, dpP1, Cap1)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap1)

            '................................................................................
            ' Create front of cap arc 2 from ease line to arm level
            '................................................................................
            dpP2.x = FUarmPt.x - 0.25
            dpP2.y = FUarmPt.y
            AddArcBP(Cap1, dpP2, FUarmPt)
            FCap2 = LENGTHOFARC(Cap1, dpP2, FUarmPt)
            '................................................................................
            ' Total Front Cap Length
            '................................................................................
            gdFCapLength = (FCap1 + FCap2)
            '................................................................................
            ' GaugeEase is the distance from the x-offset to the point on the
            ' back of the sleeve on the Arm Level
            ' Mark off the Uarm x-coordinate from the x-offset to the locate point
            ' on the front of the sleeve on the armlevel
            '................................................................................
            FPt.x = FUarmPt.x + GaugeEase
            FPt.y = dpEasePt.y  'Y-Offset will be the same
            '................................................................................
            ' Locate the back of the sleeve from the Uarmx at the arm level down the
            ' F UArm half cap length (same as Fcap)
            '................................................................................
            dpP1.x = FUarmPt.x + 0.25
            dpP1.y = FUarmPt.y
            AddArcBP(FUarmPt, dpP1, FPt)
            '................................................................................
            ' We will use the same cap locator points to find the wrist bottom points
            ' Locate the wrist from cap points BCap1 and B
            ' Then locate the wrist circum length down from the cap points
            '................................................................................
            BWristPt.x = CenterBicep - dHalfWrist
            BWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            FWristPt.x = CenterBicep + dHalfWrist
            FWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            'Locate the wristpoint up a little if contoured wristband
            Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
            Call Locate(FUArmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
            gdFinWrist = LINELENGTH(BWristPt, FWristPt)
            '................................................................................
            ' Draw 4-piece sleeve at wrist
            '................................................................................
            Dim BWristBackPt As Point2d
            ' The back wrist point drops straight below the back ease point, and the back wrist
            ' line joins them. The front wrist line runs from FPt.
            BWristBackPt.x = dpEasePt.x
            BWristBackPt.y = BWristPt.y
            AddLineBP(dpEasePt, BWristBackPt)  'Draw back wrist line
            AddLineBP(FPt, FWristPt)  'Draw front wrist line
            ' Both wrist arcs end at (0, wrist y): the front arc bows 0.25 up and the back arc
            ' 0.25 down. gdFinWrist ends as their summed length.
            dpP1.x = 2
            dpP1.y = FWristPt.y + 0.25
            dpP2.x = 0
            dpP2.y = FWristPt.y
            AddArcBP(FWristPt, dpP1, dpP2)
            gdFinWrist = LENGTHOFARC(FWristPt, dpP1, dpP2)
            dpP0.x = BWristBackPt.x
            dpP0.y = FWristPt.y
            dpP1.x = -2
            dpP1.y = FWristPt.y - 0.25
            dpP2.x = 0
            dpP2.y = FWristPt.y
            AddArcBP(BWristBackPt, dpP1, dpP2)
            gdFinWrist = gdFinWrist + LENGTHOFARC(BWristBackPt, dpP1, dpP2)

            Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)   'calculate the notch points

            dpP0.x = 0
            dpP0.y = SlvLength - 2
            dpP1.x = 0
            dpP1.y = BWristPt.y + 1
            Call DrawGrainline(dpP0, dpP1)

            dpP0.x = -1
            dpP0.y = SlvLength - 3
            ' The label here is plain "Sleeve", not the style text the other sleeves use.
            gsPieceName = "Sleeve"
            Call DrawText(dpP0, 119)    'SLEEVE UNDERARM
            'Add seams of sleeve cap line and wrist hem
            If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)
            'if this is the relaxed sleeve, then we have to add the covered button facing
            'Also need to draw the wrist with notches
            If udtStyle.SleeveCuff = 21 Then
                MockTwoPcSleeveFacing(BWristBackPt, FWristPt, FPt)
            End If

            Exit Sub
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try
    End Sub

    Friend Sub LanternSleeve()
        Try
            'DESCRIPTION:   This pattern was derived from actual pattern 1058 size 40 dress
            'for a lantern sleeve.  This was blended with a contour sleeve to provide a
            'regular sleeve for the camisa. See ISLEEVE for more info!
            gbShirtSleeve = False
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            'definition of front and back sleevecap
            BBicep = Sqrt(BCapline ^ 2 - Cap ^ 2) 'Back Bicep is the 1/2 back cap x, and y Offset
            FBicep = Sqrt(FCapline ^ 2 - Cap ^ 2) 'Front Bicep is the 1/2 front cap x, and y Offset
            'definition of bicep
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            'definition of back and front elbowline
            FElbow = udtSetting.SleeveElbowCir / 2 'front sleeve elbow cir is 1/2
            BElbow = udtSetting.SleeveElbowCir / 2 'back sleeve elbow cir is 1/2
            'definition of cap height and length of sleeve
            SlvLength = Cap + udtSetting.SleeveLength 'from noodle down to hem (not incl cap)
            UArmLength = udtSetting.SleeveLength 'from noodle down to base sleeve
            'Shoulder to Elbow
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            '........................................................................
            'Cap arc 1
            '......................................................................
            'defines all the points for the FAST IN / FAST OUT macro in cap
            'DPP1 is start pt on the X offset line, UarmLength
            'dpp0 is the um X-offset at Uarmlength
            dpP0.x = -(BBicep - BBicep / 8)
            dpP0.y = UArmLength
            'Add point for up arm line---------------------------
            dpP1.x = -(Bicep / 8)
            dpP1.y = SlvLength
            Distance = BBicep / 8
            ' Cap1 to Cap5 are found exactly as in FittedSleeve; the turns further down then move
            ' them.
            Call Locate(dpP0, dpP1, Distance, Cap1) 'Locate the cap point
            '....................................................................
            'Armdpal and visible cap
            'changed from FastINFastOut to FindInt because cuurent page is 2250
            'and the sub is limited to 50 points.
            '....................................................................
            PtA.x = -(BBicep - BBicep / 2)
            PtA.y = UArmLength
            PtB.x = -(Elbow / 4)
            PtB.y = ShldElbow
            PtC.x = -(Bicep / 8)
            PtC.y = SlvLength
            PtD.x = -(BBicep - BBicep / 8)
            PtD.y = UArmLength
            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            Call Locate(Cap2, PtA, -0.25, Cap2)

            'Cap arc 2
            '................................................................................
            '................................................................................
            dpP0.x = -(Bicep / 8)
            dpP0.y = SlvLength
            dpP1.x = -(BBicep - BBicep / 8)
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap3)
            '...................................................................................
            dpP0.x = FBicep / 2 + FBicep / 4
            dpP0.y = UArmLength
            dpP1.x = Bicep / 8
            dpP1.y = SlvLength
            Distance = FBicep / 4
            Call Locate(dpP0, dpP1, Distance, Cap4)
            '...................................................................................
            dpP0.x = Bicep / 8
            dpP0.y = SlvLength
            dpP1.x = FBicep / 2 + FBicep / 4
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap5)
            '....................................................................................
            Cap0.x = 0
            Cap0.y = SlvLength
            BUArmPt.x = -BBicep
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            ' The wrist points start straight below the underarm points at y=0, since UArmLength
            ' equals SleeveLength.
            BWristPt.x = -BBicep
            BWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            FUarmPt.x = FBicep
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow
            FWristPt.x = FBicep
            FWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            Call gActiveCAD.SetLayer(-1, 119)
            Call gActiveCAD.SetColor(-1, colSleeve)
            'calculate the angle for each dart
            dpP0.x = Cap2.x
            dpP0.y = 0
            ' The angle is measured at Cap2 against the vertical from Cap2 down to y=0, the wrist
            ' level. Every turn below is a multiple of it, 1.5 or 2.5.
            DartAngle = INCHtoRAD(Cap2, dpP0, 2)
            LegLength = LINELENGTH(Cap2, BUArmPt)
            ' DartAngle*2.5 swings the back underarm point about Cap2, and Cap1 gets the same turn
            ' next, so the back cap arc is drawn between the turned points. LegLength is the
            ' present distance from the pivot, so each moved point keeps its distance to it.
            LinePt(Cap2, BUArmPt, LegLength, -(DartAngle * 2.5), BUArmPt)
            dpP1.x = BUArmPt.x + 0.25
            dpP1.y = BUArmPt.y
            LegLength = LINELENGTH(Cap2, Cap1)
            LinePt(Cap2, Cap1, LegLength, -(DartAngle * 2.5), Cap1)
            AddArcBP(BUArmPt, dpP1, Cap1)        'Build arc that ends going up
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)   'Length of arc
            LegLength = LINELENGTH(Cap3, Cap2)
            ' Cap2 moves here. This comes after it served as the pivot for BUArmPt and Cap1, and
            ' before it becomes the pivot for BWristPt, so the wrist turns about the moved Cap2.
            ' Reordering these calls changes the back seam.
            LinePt(Cap3, Cap2, LegLength, -(DartAngle * 1.5), Cap2)
            LegLength = LINELENGTH(Cap3, Cap0)
            ' The length is measured from Cap3 but the pivot is Cap0; the distance is the same
            ' either way. Cap2 and Cap3 turn by 1.5 times the angle, less than the 2.5 used at the
            ' underarm and wrist.
            LinePt(Cap0, Cap3, LegLength, -(DartAngle * 1.5), Cap3)
            AddLineBP(Cap1, Cap3)                'Build line from arc to end of sleeve
            BCap2 = LINELENGTH(Cap1, Cap3)            'Length of line
            Call Locate(Cap1, Cap3, 1.5, dpEasePt)      'Locate  1.5 inch ease from the bot
            EaseCircleMarking(dpEasePt)              'Draw circle at ease point
            '....................................................................
            'Locate the outside bicep on the back sleeve bot to draw the filled circle
            'marking 3 inches up
            '....................................................................
            Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)
            dpP0.x = 0
            dpP0.y = SlvLength   'bsleeve
            dpP1.x = -0.25
            dpP1.y = SlvLength  'bsleeve
            AddArcBP(dpP0, dpP1, Cap3)             'Add arc at bottom of sleeve
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)        'Length of arc
            gdBCapLength = BCap1 + BCap2 + BCap3
            'now move the wrist points in and snap to the uarmline (line 1-9)
            Call Locate(FWristPt, FUarmPt, 6, FWristPt)
            Call Locate(BWristPt, BUArmPt, 6, BWristPt)
            LegLength = LINELENGTH(Cap2, BWristPt)
            LinePt(Cap2, BWristPt, LegLength, -(DartAngle * 2.5), BWristPt)
            AddLineBP(BUArmPt, BWristPt)  'add back wrist line
            '..................................................................................
            '..................................................................................
            dpP0.x = 0
            dpP0.y = SlvLength  'bsleeve
            dpP1.x = 0.25
            dpP1.y = SlvLength  'bsleeve
            'Cap5 has to be adjusted out by dart
            LegLength = LINELENGTH(Cap0, Cap5)
            ' Front points turn by +DartAngle*2.5, the opposite sign to the back. Each turns about
            ' the next point toward the cap top: Cap5 about Cap0 here, then FUarmPt about Cap4,
            ' Cap4 about the moved Cap5, and FWristPt about the moved Cap5.
            LinePt(Cap0, Cap5, LegLength, DartAngle * 2.5, Cap5)
            AddArcBP(dpP0, dpP1, Cap5)              'Add arc at bottom of sleeve
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)          'Length of arc
            'FUarmpt has to be adjusted out by dart
            LegLength = LINELENGTH(Cap4, FUarmPt)
            ' FUarmPt turns about Cap4 before Cap4 itself is moved. dpP1 is then taken from the
            ' turned FUarmPt, so the arc helper sits 0.25 inside the new underarm point.
            LinePt(Cap4, FUarmPt, LegLength, DartAngle * 2.5, FUarmPt)
            dpP1.x = FUarmPt.x - 0.25
            dpP1.y = FUarmPt.y
            'CAP4 has to be adjusted out by dart
            LegLength = LINELENGTH(Cap5, Cap4)
            LinePt(Cap5, Cap4, LegLength, DartAngle * 2.5, Cap4)
            AddArcBP(Cap4, dpP1, FUarmPt)          'Add arc at bottom of sleeve
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt) 'Length of arc
            AddLineBP(Cap4, Cap5)                  'Add Line row of front muscle
            FCap2 = LINELENGTH(Cap4, Cap5)              'Length of line
            gdFCapLength = FCap1 + FCap2 + FCap3
            EaseCircleMarking(Cap4)               'Draw circle marking
            Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)  'Locate point
            FilledRectangleMarking(dpP1)           'Draw rectangle marking
            'Wrist arc on the moved in line
            LegLength = LINELENGTH(Cap5, FWristPt)
            LinePt(Cap5, FWristPt, LegLength, DartAngle * 2.5, FWristPt)
            AddLineBP(FUarmPt, FWristPt)
            dpP0.x = FWristPt.x - 0.25
            dpP0.y = FWristPt.y
            dpP1.x = 0
            dpP1.y = BUArmPt.y - (udtSetting.SleeveLength - 5.75)
            AddArcBP(FWristPt, dpP0, dpP1)
            ' WristLen1 and WristLen2 are the front and back halves of the upper piece's wrist
            ' edge. The lower piece's top corners are placed with these lengths so its top edge
            ' matches the upper wrist.
            WristLen1 = LENGTHOFARC(FWristPt, dpP0, dpP1)
            dpP0.x = BWristPt.x + 0.25
            dpP0.y = BWristPt.y - 0.1
            dpP1.x = 0
            dpP1.y = BUArmPt.y - (udtSetting.SleeveLength - 5.75)
            AddArcBP(BWristPt, dpP0, dpP1)
            WristLen2 = LENGTHOFARC(BWristPt, dpP0, dpP1)
            '....................................................................................................
            'Mark the start and end point on the sleeve to notch
            '....................................................................................................
            Call CalcSleeveCapDiff(FUarmPt, BUarmPt, SlvLength, CapDiff)   'calculate the notch points
            dpP0.x = 0
            dpP0.y = SlvLength - 2
            dpP1.x = 0
            dpP1.y = BWristPt.y + 1
            Call DrawGrainline(dpP0, dpP1)
            dpP0.x = -CapDiff
            dpP0.y = SlvLength
            dpP1.x = -CapDiff
            dpP1.y = SlvLength - 0.25
            Call DrawNotch(dpP0, dpP1)
            dpP0.x = -2
            dpP0.y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Upper Sleeve"
            Call DrawText(dpP0, 119)    'SLEEVE UNDERARM
            'Draw Lower stay in the arm
            'The lower sleeves is going to be 8 inches less
            'and will NOT be noodle notched
            Call gActiveCAD.SetLayer(-1, 120)
            Call gActiveCAD.SetColor(-1, colUSleeve)
            'Add line from the 6 inch mark to center back on lower sleeve
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'add hem width to BWristPt.x - 3 on each side
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            BTopPt.x = -(udtSetting.SleeveHemCir / 2 + 6)
            BTopPt.y = 0
            dpP1.x = -0.25
            dpP1.y = 8
            dpP2.x = 0
            dpP2.y = 8
            LocatePtArc(dpP2, dpP1, BTopPt, WristLen2, BTopPt)
            FTopPt.x = udtSetting.SleeveHemCir / 2 + 6
            FTopPt.y = 0
            dpP1.x = 0.25
            dpP1.y = 8
            LocatePtArc(dpP2, dpP1, FTopPt, WristLen1, FTopPt)
            AddArcBP(BTopPt, dpP2, FTopPt)   '- Wrist arc
            ' The hem arc runs from -HemCir/2 to +HemCir/2 through (0,2). Straight sides join each
            ' top corner to the hem end on its side.
            dpP0.x = -(udtSetting.SleeveHemCir / 2)
            dpP0.y = 0
            dpP1.x = 0
            dpP1.y = 2
            dpP2.x = udtSetting.SleeveHemCir / 2
            dpP2.y = 0
            AddArcBP(dpP0, dpP1, dpP2)
            dpP0.x = -(udtSetting.SleeveHemCir / 2)
            dpP0.y = 0
            AddLineBP(BTopPt, dpP0)
            dpP0.x = udtSetting.SleeveHemCir / 2
            dpP0.y = 0
            AddLineBP(FTopPt, dpP0)

            gdSleeveSloperYOffset = SlvLength 'Used to raise the Mitts pattern to the wrist hem
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)  ' the distance from arm slevel x coord to
            'arm level x coord is the bottom bicep width
            dpP0.x = 0
            ' The lower piece's grainline runs on the centre line from y=8 down to y=2.
            dpP0.y = 8
            dpP1.x = 0
            dpP1.y = 2
            Call DrawGrainline(dpP0, dpP1)
            dpP0.x = -2
            dpP0.y = 4
            gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
            Call DrawText(dpP0, 120)    ' UPPER SLEEVE (The stay inside sleeve when Dart bottom
            'is opened.  This is discussed is Alternate Sleeve
            'Add seams of sleeve cap line and wrist hem
            If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(120, colUSleeve, True)
            'Separate pieces
            dpP0.x = 0
            ' Only layer 120 is shifted, 6 down, so the lower piece clears the upper one.
            dpP0.y = -6
            Call SeparatePieces(120, dpP0)
            '........................(END SUB)...................................................
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try
    End Sub


End Module
