''' <summary>
''' Draws the front and back shoulder seams on the active CAD drawing. Every routine writes through
''' the shared scratch points P0–P3, so none of them keeps a value from one call to the next.
''' </summary>
Friend Module modDrawShoulderlines

    ' NOTES:
    '   - Leg Length of back is same as front
    '   - For Front bodices that are the length of the pattern piece, the back shoulder line is IN (-) by 3/8"

    Private LegLength As Double
    ''' <summary>
    ''' LegLength is reused. The front placket routine sets it from the back neck-to-shoulder line,
    ''' and the back placket routine overwrites it from the line it has just drawn.
    ''' </summary>
    Private P0, P1, P2, P3 As Point2d

    ' -- DRAW SHOULDER LINE ON FRONT PATTERN PIECE -- 
    Friend Sub DrawFrontShoulderLine(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, _
    ByRef ShoulderRight As Point2d, ByRef ShoulderLeft As Point2d)

        ' The placket path draws the whole line and sets gdFShLth itself, so nothing below runs
        ' for it.
        If udtStyle.ShoulderPlacket = True Then
            DrawFrontShoulderLinePlacket(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Exit Sub
        End If
        ' This takes Y from the global front shoulder plus 1/4" and drops the caller's Y. The back
        ' Case Else and the facing routine make the same 1/4" raise, so both sides match.
        If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

        ' ************* SHOULDER DISSOLVED INTO NECKLI0NE ROUTINE ******************************
        ' Default Shoulder Points
        '8/6/98 Changed
        'FN9: Raised Neckline /w Facing - DrawFNeckLine - DrawFront Shoulder I0N; Puffed Modifications I0N DrawShape

        ' TOP 2" SHOULDER POINT & BOTTOM 1" SHOULDER POINT ADJUSTMENT
        ' If shoulder length is short enough then Shoulder pt is at top.
        Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
        ' gdFShLth is the front length that the back routines size to. This must run before
        ' DrawBackShoulderLine and GetBackShoulderPtForFacing.
        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
        AddLineBP(NeckPt, ShoulderPt)
    End Sub

    ''' <summary>
    ''' Outside the placket path, both ByRef points are reset from gdpBNeckPt and gdpBShldPt. The
    ''' caller's input is ignored, and the caller gets the final points back.
    ''' </summary>
    Friend Sub DrawBackShoulderLine(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)

        If udtStyle.ShoulderPlacket = True Then
            ' The same ShoulderPt goes in as ShoulderRight and ShoulderLeft. Those two are ByVal,
            ' so they keep the point as it was at the call while ShoulderPt itself may be moved.
            ' NeckPt is not reset here; its zero coordinates are filled from the globals inside.
            DrawBackShoulderLinePlacket(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
            Exit Sub
        End If

        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        Select Case udtStyleText.UStyle
            ' Bodysuit and Leotard get a plain back line of front length. They exit before the
            ' darts and before the dress ease marks at the end.
            Case "Bodysuit", "Leotard"      '5/09/2012
                ' ADDED 8/19/2010
                Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
                AddLineBP(NeckPt, ShoulderPt)
                Exit Sub
            Case Else
        End Select

        ' ************* SHOULDER DISSOLVED INTO NECKLI0NE ROUTINE ******************************
        ' Default Shoulder Points
        '8/6/98 Changed
        'BN11 - Raised Backnecline w/ Facing - DrawBNeckline, DrawBackShoulderLI0N, Shape

        ' THE DARTS WERE CALCULATED FIRST TO CK FOR DOUBLE GIVE OR 1" HIGHER SHOULDER PT
        Select Case udtStyle.BDarts
            ' CalcBackShoulderDarts sets gbBackShoulderDart and the dart points used below, so it
            ' must run first.
            Case 1      ' there are Back Shoulder Darts
                ' *** Since the dart intake is 1/2 ADD 1/2" ***
                CalcBackShoulderDarts()
                ' With a dart, the line is drawn in two pieces: neck to the left leg, and right
                ' leg to the shoulder. The dart intake lies between them. With FNeckline 7 the
                ' line is always one straight piece.
                If gbBackShoulderDart = False Or udtStyle.FNeckline = 7 Then
                    AddLineBP(NeckPt, ShoulderPt) ' end of piShoulderType
                Else
                    ' Add the line to the 1/4 inch shoulder and ck for true dart
                    AddLineBP(NeckPt, gdpLeftBackDt)
                    DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
                    DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
                    AddLineBP(ShoulderPt, gdpRightBackDt)
                    ' END TRUE BACK SHOULDER DART CALCULATIONS
                    TrueBackShoulderDart()
                End If
            Case 2      ' No Back Darts
                If giGarmentType = 4 Then
                    Select Case udtStyleText.UStyle     '5/27/05 For Shoulder Dart Insertion
                        Case "Classic", "Box", "Peplum", "Blazer"
                            ' For dress styles, the -0.5 moves the shoulder point 1/2" away from
                            ' the neck to lengthen the line.
                            Locate(ShoulderPt, NeckPt, -0.5, ShoulderPt)
                        Case Else
                    End Select
                End If
                AddLineBP(NeckPt, ShoulderPt)
            Case 3      ' piAmscyeDartPosition form setting is On if there are Back Armscye Darts
                ' *** CALCULATE ARMSCYE DART SHOULDER POINTS *****************
                CalcBackArmscyeDarts() ' in modDartCalculations.bas
                ' This is sized along gdpBShldPt, not the local ShoulderPt. The line is drawn in
                ' one piece, and the dart legs are added over it.
                Locate(NeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                If giGarmentType = 4 Then
                    Select Case udtStyleText.UStyle     '5/27/05 For Shoulder Dart Insertion
                        Case "Classic", "Box", "Peplum", "Blazer"
                        Case Else
                    End Select
                End If
                AddLineBP(NeckPt, ShoulderPt)
                DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
                DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
                ' END TRUE BACK SHOULDER DART CALCULATIONS
                TrueBackShoulderDart()
            ' Calls CalcBackArmscyeDarts but draws no dart legs.
            Case 7      ' BN7: Wide Back Neb/TRUE Back Armscye Darts
                ' *** CALCULATE ARMSCYE DART SHOULDER POINTS *****************
                CalcBackArmscyeDarts() ' in modDartCalculations.bas
                Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
                If giGarmentType = 4 Then
                    Select Case udtStyleText.UStyle     '5/27/05 For Shoulder Dart Insertion
                        Case "Classic", "Box", "Peplum", "Blazer"
                            Locate(ShoulderPt, NeckPt, -0.5, ShoulderPt)        ' Lengthen shdr line
                        Case Else
                    End Select
                End If
                AddLineBP(gdpBNeckPt, ShoulderPt)
            Case 4  ' Sports collar No back shoulder darts
                If giGarmentType = 4 Then
                    Select Case udtStyleText.UStyle
                        Case "Classic", "Box", "Peplum", "Blazer"
                            Locate(ShoulderPt, NeckPt, -0.5, ShoulderPt)        ' Lengthen shdr line
                        Case Else
                    End Select
                End If
                AddLineBP(NeckPt, ShoulderPt)
            Case Else
                ' Same 1/4" raise as the front shoulder point when a shoulder length is set. It
                ' happens before sizing to gdFShLth.
                If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y += 0.25

                Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
                If giGarmentType = 4 Then
                    Select Case udtStyleText.UStyle     '5/27/05 For Shoulder Dart Insertion
                        Case "Classic", "Box", "Peplum", "Blazer"
                            Locate(ShoulderPt, NeckPt, -0.5, ShoulderPt)  ' Lengthen shdr line
                        Case Else
                    End Select
                End If
                AddLineBP(NeckPt, ShoulderPt)
        End Select
        ' Reached by every BDarts case. For these dress styles it puts a filled ease circle 1/2"
        ' in from each end of the back shoulder.
        If giGarmentType = 4 Then       ' Dresses 04/2000
            Select Case udtStyleText.UStyle
                Case "Classic", "Box", "Peplum", "Blazer"
                    Locate(ShoulderPt, NeckPt, 0.5, P0)
                    Locate(NeckPt, ShoulderPt, 0.5, P1)
                    FilledEaseCircleMarking(P0)
                    FilledEaseCircleMarking(P1)
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Draws the front shoulder with an optional placket tab and sets gdFShLth. When FDarts is 1,
    ''' ShoulderRight and ShoulderLeft bound the gap between the two shoulder pieces.
    ''' </summary>
    Friend Sub DrawFrontShoulderLinePlacket(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, _
                ByRef ShoulderRight As Point2d, ByRef ShoulderLeft As Point2d)
        Const placketOn As Boolean = True : Dim btnWidth As Double
        ' ButtonWidth 0.5 gives 2 * 0.5 + 0.375 = 1.375".
        btnWidth = (udtSetting.ButtonWidth * 2) + 0.375         ' button + 3/8"
        ' Back neck-to-shoulder length. It is compared with the front length to decide the
        ' eased-shoulder marks.
        LegLength = Math.Round(LINELENGTH(gdpBNeckPt, gdpBShldPt), 3)

        Select Case udtStyle.FDarts
            Case 1              ' Waist/Shoulder Darts
                gActiveCAD.SetLayer(-1, 100)    ' FRONT-CUTLINES
                gActiveCAD.SetColor(-1, colUFront)

                ' placketOn is the constant True, so this is the Case True of the Boolean.
                Select Case udtStyle.ShoulderPlacket
                    Case placketOn      ' 1/8/99
                        DrawMarkings(NeckPt, ShoulderRight)
                        Locate(NeckPt, ShoulderRight, btnWidth, P0)   ' Add placket?
                        Locate(ShoulderRight, NeckPt, btnWidth, P1)

                        ' The angle signs flip for giFBodySide 1, so the tab turns to the other
                        ' side of the seam.
                        Select Case giFBodySide
                            Case 1      ' Left
                                LinePt(NeckPt, P0, btnWidth, gdRAngle, P0)
                                LinePt(ShoulderRight, P1, btnWidth, -gdRAngle, P1)
                            Case Else
                                LinePt(NeckPt, P0, btnWidth, -gdRAngle, P0)
                                LinePt(ShoulderRight, P1, btnWidth, gdRAngle, P1)
                        End Select
                        ' Midpoints of the tab ends; the closure marking runs along this midline.
                        LocateMid(NeckPt, P0, P2) : LocateMid(ShoulderRight, P1, P3)
                        AddLineBP(P0, P1) : AddLineBP(NeckPt, P0) : AddLineBP(ShoulderRight, P1)
                        DrawMarkings(P2, P3)    ' Draw same marking as for closure
                    Case Else
                        AddLineBP(NeckPt, ShoulderRight)
                End Select
                ' This is to account for shorter original shoulder lines
                ' In DrawShapeB
                gdFShLth = Math.Round(LINELENGTH(NeckPt, ShoulderRight) + LINELENGTH(ShoulderLeft, ShoulderPt), 3)

                ' July 6, 2001
                If LegLength > gdFShLth And _
                udtSetting.ShoulderLength = 0 And udtStyle.BDarts <> 5 Then
                    ' gdFShLth above keeps 3 places, like LegLength.
                    ' Marks also need no fixed shoulder length and a BDarts other than 5.
                    Locate(NeckPt, ShoulderRight, 0.5, P1)   ' Increase Shoulder Pt 1/2" in DrawBShld
                    FilledEaseCircleMarking(P1)   ' 1/2" Eased Shoulder - FSH3
                End If

                ' The second piece goes on the front-shoulder layer. Layer and colour return to
                ' the cutline layer after it, so later drawing does not stay there.
                gActiveCAD.SetLayer(-1, 102)    ' FRONT-SHOULDER (facing or lining)
                gActiveCAD.SetColor(-1, colUSFront)
                Select Case udtStyle.ShoulderPlacket
                    Case placketOn      ' 1/11/99
                        DrawMarkings(ShoulderPt, ShoulderLeft)
                        Locate(ShoulderPt, ShoulderLeft, btnWidth, P0)   ' Add placket?
                        Locate(ShoulderLeft, ShoulderPt, btnWidth, P1)
                        Select Case giFBodySide
                            Case 1      ' Left
                                LinePt(ShoulderPt, P0, btnWidth, -gdRAngle, P0)
                                LinePt(ShoulderLeft, P1, btnWidth, gdRAngle, P1)
                            Case Else
                                LinePt(ShoulderPt, P0, btnWidth, gdRAngle, P0)
                                LinePt(ShoulderLeft, P1, btnWidth, -gdRAngle, P1)
                        End Select
                        LocateMid(ShoulderLeft, P1, P2) : LocateMid(ShoulderPt, P0, P3)
                        AddLineBP(P0, P1) : AddLineBP(ShoulderPt, P0) : AddLineBP(ShoulderLeft, P1)
                        DrawMarkings(P2, P3)    ' Draw same marking as for closure
                    Case Else
                        AddLineBP(ShoulderLeft, ShoulderPt)
                End Select
                If LegLength > gdFShLth And udtSetting.ShoulderLength = 0 _
                        And udtStyle.BDarts <> 5 Then
                    Locate(ShoulderPt, ShoulderLeft, 0.5, P0)   ' Increase Shoulder Pt 1/2" in DrawBShld
                    FilledEaseCircleMarking(P0)  ' 1/2" Eased Shoulder
                End If
                gActiveCAD.SetLayer(-1, 100)    ' FRONT-CUTLINES
                gActiveCAD.SetColor(-1, colUFront)
            Case Else   ' No Bust Darts
                Select Case udtStyle.ShoulderPlacket
                    Case placketOn      ' 1/11/99
                        DrawMarkings(NeckPt, ShoulderPt)
                        Locate(NeckPt, ShoulderPt, btnWidth, P0)
                        Locate(ShoulderPt, NeckPt, btnWidth, P1)
                        Select Case giFBodySide
                            Case 1      ' Left
                                LinePt(NeckPt, P0, btnWidth, gdRAngle, P0)
                                LinePt(ShoulderPt, P1, btnWidth, -gdRAngle, P1)
                            Case Else
                                LinePt(NeckPt, P0, btnWidth, -gdRAngle, P0)
                                LinePt(ShoulderPt, P1, btnWidth, gdRAngle, P1)
                        End Select
                        LocateMid(NeckPt, P0, P2) : LocateMid(ShoulderPt, P1, P3)
                        AddLineBP(P0, P1) : AddLineBP(NeckPt, P0) : AddLineBP(ShoulderPt, P1)
                        DrawMarkings(P2, P3)    ' Draw same marking as for closure
                    Case Else
                        AddLineBP(NeckPt, ShoulderPt)
                End Select
                ' This branch also keeps 3 decimal places in gdFShLth.
                gdFShLth = Math.Round(LINELENGTH(NeckPt, ShoulderPt), 3)

                ' July 6, 2001
                Select Case udtStyleText.UStyle     '3/9/06
                    Case "Dolman"
                    Case Else
                        ' Added 1/13/03 shld suppposedly be 1/2
                        If LegLength > gdFShLth And udtSetting.ShoulderLength = 0 _
                                And udtStyle.ShoulderPlacket = False And udtStyle.BDarts <> 5 Then
                            ' Dolman skips these marks. They are drawn only when ShoulderPlacket
                            ' is False. DrawFrontShoulderLine calls this routine only with
                            ' ShoulderPlacket True, so those calls never get them.
                            Locate(ShoulderPt, NeckPt, 0.5, P0)   ' Increase Shoulder Pt 1/2" in DrawBShld
                            Locate(NeckPt, ShoulderPt, 0.5, P1)
                            FilledEaseCircleMarking(P1)   ' 1/2" Eased Shoulder - FSH3
                            FilledEaseCircleMarking(P0)   ' 1/2" Eased Shoulder
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' NeckPt is ByVal, so its fill-ins stay local. ShoulderPt is ByRef, and the caller sees it
    ''' resized.
    ''' </summary>
    Friend Sub DrawBackShoulderLinePlacket(ByVal NeckPt As Point2d, ByRef ShoulderPt As Point2d, _
    ByVal ShoulderRight As Point2d, ByVal ShoulderLeft As Point2d)
        Const placketOn As Boolean = True : Dim btnWidth As Double
        ' DrawBackShoulderLine passes its shoulder point as both split points: its backs have no
        ' shoulder split, so they take the whole seam whatever BDarts says.
        Dim iBDarts As Integer = If(ShoulderLeft.X = ShoulderPt.X And ShoulderLeft.Y = ShoulderPt.Y, enumBDarts.NoDarts, udtStyle.BDarts)
        ' The back tab depth is narrower than the front one: ButtonWidth 0.5 gives 0.75" here
        ' against 1.375" on the front.
        btnWidth = udtSetting.ButtonWidth + 0.25                 ' Yoke Depth
        ' A coordinate of exactly 0 counts as unset and is replaced, per axis, from the back
        ' globals. A real 0 is replaced too.
        If NeckPt.X = 0 Then NeckPt.X = gdpBNeckPt.X
        If NeckPt.Y = 0 Then NeckPt.Y = gdpBNeckPt.Y
        If ShoulderPt.X = 0 Then ShoulderPt.X = gdpBShldPt.X
        If ShoulderPt.Y = 0 Then ShoulderPt.Y = gdpBShldPt.Y
        ' Rounds the shared global in place, so later readers also see 3 places.
        gdFShLth = Math.Round(gdFShLth, 3) ' 1/1000 check for londy/fitting purposes
        If udtSetting.ShoulderLength <> 0 _
        Or udtStyle.ShoulderPlacket = True And udtStyleText.UStyle <> "Dolman" Then
            ' And binds tighter than Or. This runs for any style when ShoulderLength is non-zero,
            ' or for any style but Dolman when there is a placket.
            Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        End If
        Select Case iBDarts
            Case 5      ' Front Waist/Shoulder darts = Wide back Neb/Back Waist Darts
                ' Total of both back pieces, to 3 places like the gdFShLth it is compared with
                ' below.
                LegLength = Math.Round(LINELENGTH(NeckPt, ShoulderLeft) + LINELENGTH(ShoulderRight, ShoulderPt), 3)
                gActiveCAD.SetLayer(-1, 104)     ' BACK-Outer
                gActiveCAD.SetColor(-1, colUBack)
                Select Case udtStyle.ShoulderPlacket
                    Case placketOn      ' 7/18/98
                        DrawMarkings(NeckPt, ShoulderLeft)
                        Locate(NeckPt, ShoulderLeft, btnWidth, P0)
                        Locate(ShoulderLeft, NeckPt, btnWidth, P1)
                        LinePt(NeckPt, P0, btnWidth, gdRAngle, P0)
                        LinePt(ShoulderLeft, P1, btnWidth, -gdRAngle, P1)
                        AddLineBP(P0, P1) : AddLineBP(NeckPt, P0) : AddLineBP(ShoulderLeft, P1)
                    Case Else
                        AddLineBP(NeckPt, ShoulderLeft) '.2 TO .3
                End Select

                ' Unlike the front, there is no ShoulderLength test. The mark depends only on the
                ' back being longer.
                If LegLength > gdFShLth Then
                    Locate(NeckPt, ShoulderLeft, 0.5, P1)  ' Add 1/2" to shoulder
                    FilledEaseCircleMarking(P1)   ' 1/2" Eased Shrt shoulder - .1 TO .2
                End If

                gActiveCAD.SetLayer(-1, 105)    ' BACK-Shoulder
                gActiveCAD.SetColor(-1, colUSBack)
                Select Case udtStyle.ShoulderPlacket
                    Case placketOn      ' 1/11/99
                        DrawMarkings(ShoulderPt, ShoulderRight)
                        Locate(ShoulderPt, ShoulderRight, btnWidth, P0)   ' Placket
                        Locate(ShoulderRight, ShoulderPt, btnWidth, P1)
                        ' The back tab uses fixed angle signs with no giFBodySide mirroring.
                        LinePt(ShoulderPt, P0, btnWidth, -gdRAngle, P0)
                        LinePt(ShoulderRight, P1, btnWidth, gdRAngle, P1)
                        AddLineBP(P0, P1) : AddLineBP(ShoulderPt, P0) : AddLineBP(ShoulderRight, P1)
                    Case Else
                        AddLineBP(ShoulderPt, ShoulderRight)
                End Select
                If LegLength > gdFShLth Then
                    Locate(ShoulderPt, ShoulderRight, 0.5, P0)  ' Until Shoulder Allowed in DrawBShld
                    FilledEaseCircleMarking(P0)  ' 1/2" Eased Shoulder
                End If
                gActiveCAD.SetLayer(-1, 104)     ' BACK-Outer Cutline
                gActiveCAD.SetColor(-1, colUBack)
            Case Else   ' No Back Darts
                Select Case udtStyle.ShoulderPlacket
                    Case placketOn      ' 1/11/99
                        DrawMarkings(NeckPt, ShoulderPt)
                        Locate(NeckPt, ShoulderPt, btnWidth, P0)   ' Add placket?
                        Locate(ShoulderPt, NeckPt, btnWidth, P1)
                        LinePt(NeckPt, P0, btnWidth, gdRAngle, P0)
                        LinePt(ShoulderPt, P1, btnWidth, -gdRAngle, P1)
                        AddLineBP(P0, P1) : AddLineBP(NeckPt, P0) : AddLineBP(ShoulderPt, P1)
                    Case Else
                        AddLineBP(NeckPt, ShoulderPt)
                End Select

                ' Length of the line just drawn, compared with the 3-place gdFShLth. Dolman skips
                ' the marks.
                LegLength = Math.Round(LINELENGTH(NeckPt, ShoulderPt), 3)
                Select Case udtStyleText.UStyle     '1/24/97
                    Case "Dolman"
                    Case Else
                        If LegLength > gdFShLth Then
                            Locate(ShoulderPt, NeckPt, 0.5, P0)   ' Increase Shoulder Pt 1/2 in DrawBShld
                            Locate(NeckPt, ShoulderPt, 0.5, P1)
                            FilledEaseCircleMarking(P0)        ' 1/2" Eased Shoulder on Shoulder Pt
                            FilledEaseCircleMarking(P1)        ' 1/2" Eased Shoulder on Neck Pt '.2 TO .3
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Works out the back shoulder points for the facing without drawing. Dart cases only run the
    ''' dart calculations and leave ShoulderPt on gdpBShldPt. Only Case Else moves it, and the dress
    ''' 1/2" lengthening is never applied here.
    ''' </summary>
    Friend Sub GetBackShoulderPtForFacing(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)
        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y

        ' ************* SHOULDER DISSOLVED INTO NECKLI0NE ROUTINE ******************************
        ' Default Shoulder Points
        '8/6/98 Changed
        'BN11 - Raised Backnecline w/ Facing - DrawBNeckline, DrawBackShoulderLI0N, Shape

        ' THE DARTS WERE CALCULATED FIRST TO CK FOR DOUBLE GIVE OR 1" HIGHER SHOULDER PT
        Select Case udtStyle.BDarts
            Case 1      ' there are Back Shoulder Darts
                ' *** Since the dart intake is 1/2 ADD 1/2" ***
                CalcBackShoulderDarts()
            Case 2, 4      ' No Back Darts THEN add DON'T change shoulder points' for facing
            Case 3, 7
                ' *** CALCULATE ARMSCYE DART SHOULDER POINTS *****************
                CalcBackArmscyeDarts() ' in modDartCalculations.bas
            Case Else
                If udtSetting.ShoulderLength > 0 Then
                    ShoulderPt.Y += 0.25              ' .Y = above piFLength bottom limit
                End If
                Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        End Select
    End Sub

    ''' <summary>
    ''' Front dolman shoulder in two pieces: neck to ShortTopPt on the front cutline, then
    ''' ShortTopPt to TopWristPt on the short-sleeve layer. All points are ByVal, so the X shifts
    ''' stay local.
    ''' </summary>
    Friend Sub DrawFrontShoulderLineDolman(ByVal NeckPt As Point2d, ByVal TopWristPt As Point2d, ByVal ShortTopPt As Point2d)
        Const placketOn As Boolean = True : Dim btnWidth As Double
        btnWidth = (udtSetting.ButtonWidth * 2) + 0.375         ' button + 3/8"

        gActiveCAD.SetLayer(-1, 100)    ' FRONT-CUTLI0NE3
        gActiveCAD.SetColor(-1, colUFront)

        Select Case udtStyle.ShoulderPlacket
            Case placketOn      ' 1/8/99
                ShortTopPt.X -= btnWidth                                ' minus placket
                DrawMarkings(NeckPt, ShortTopPt)
                Locate(NeckPt, ShortTopPt, btnWidth, P0)               ' Add placket?
                Locate(ShortTopPt, NeckPt, btnWidth, P1)

                Select Case giFBodySide
                    Case 1      ' Left
                        LinePt(NeckPt, P0, btnWidth, gdRAngle, P0)
                        LinePt(ShortTopPt, P1, btnWidth, -gdRAngle, P1)
                    Case Else
                        LinePt(NeckPt, P0, btnWidth, -gdRAngle, P0)
                        LinePt(ShortTopPt, P1, btnWidth, gdRAngle, P1)
                End Select
                LocateMid(NeckPt, P0, P2) : LocateMid(ShortTopPt, P1, P3)
                AddLineBP(P0, P1) : AddLineBP(NeckPt, P0) : AddLineBP(ShortTopPt, P1)
                DrawMarkings(P2, P3)    ' Draw same marking as for closure
            Case Else
                AddLineBP(NeckPt, ShortTopPt)
        End Select

        gActiveCAD.SetLayer(-1, 126)    ' SLEEVE-SHORT
        gActiveCAD.SetColor(-1, colSleeveShort)

        Select Case udtStyle.ShoulderPlacket
            Case placketOn      ' 1/8/99
                ' The two shifts do not cancel; the net is +(ButtonWidth + 0.25). With ButtonWidth
                ' 0.5, -1.375 then +2.125 leaves ShortTopPt 0.75 right of its input.
                ShortTopPt.X += (btnWidth + (udtSetting.ButtonWidth + 0.25))   ' reverse above to match
                DrawMarkings(TopWristPt, ShortTopPt)
                Locate(TopWristPt, ShortTopPt, btnWidth, P0)               ' Add placket?
                Locate(ShortTopPt, TopWristPt, btnWidth, P1)
                Select Case giFBodySide
                    Case 1      ' Left
                        LinePt(TopWristPt, P0, btnWidth, -gdRAngle, P0)
                        LinePt(ShortTopPt, P1, btnWidth, gdRAngle, P1)
                    Case Else
                        LinePt(TopWristPt, P0, btnWidth, gdRAngle, P0)
                        LinePt(ShortTopPt, P1, btnWidth, -gdRAngle, P1)
                End Select
                LocateMid(ShortTopPt, P1, P2) : LocateMid(TopWristPt, P0, P3)
                AddLineBP(P0, P1) : AddLineBP(TopWristPt, P0) : AddLineBP(ShortTopPt, P1)
                DrawMarkings(P2, P3)    ' Draw same marking as for closure
            Case Else
                AddLineBP(ShortTopPt, TopWristPt)
        End Select
        gActiveCAD.SetLayer(-1, 100)    ' FRONT-CUTLI0NE3
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ''' <summary>
    ''' Back dolman shoulder in two pieces, on the back outer and short-back sleeve layers. The tab
    ''' depth is ButtonWidth + 0.25, but the X shift uses the front width.
    ''' </summary>
    Friend Sub DrawBackShoulderLineDolman(ByVal NeckPt As Point2d, ByVal TopWristPt As Point2d, ByVal ShortTopPt As Point2d)
        Const placketOn As Boolean = True : Dim btnWidth As Double
        btnWidth = udtSetting.ButtonWidth + 0.25                 ' Yoke Depth
        gActiveCAD.SetLayer(-1, 104)     ' BACK-Outer
        gActiveCAD.SetColor(-1, colUBack)
        Select Case udtStyle.ShoulderPlacket
            Case placketOn      ' 7/18/98
                ShortTopPt.X += (udtSetting.ButtonWidth * 2) + 0.375
                DrawMarkings(NeckPt, ShortTopPt)
                Locate(NeckPt, ShortTopPt, btnWidth, P0)
                Locate(ShortTopPt, NeckPt, btnWidth, P1)
                LinePt(NeckPt, P0, btnWidth, gdRAngle, P0)
                LinePt(ShortTopPt, P1, btnWidth, -gdRAngle, P1)
                AddLineBP(P0, P1) : AddLineBP(NeckPt, P0) : AddLineBP(ShortTopPt, P1)
            Case Else
                AddLineBP(NeckPt, ShortTopPt) '.2 TO .3
        End Select

        gActiveCAD.SetLayer(-1, 127)    ' SLEEVE-SHORT-BACK
        gActiveCAD.SetColor(-1, colSleeveShortBack)

        Select Case udtStyle.ShoulderPlacket
            Case placketOn      ' 1/11/99
                ' The net shift is -(ButtonWidth + 0.25). With ButtonWidth 0.5, +1.375 then -2.125
                ' leaves ShortTopPt 0.75 left of its input.
                ShortTopPt.X -= (btnWidth + (udtSetting.ButtonWidth * 2) + 0.375)
                DrawMarkings(TopWristPt, ShortTopPt)
                Locate(TopWristPt, ShortTopPt, btnWidth, P0)   ' Placket
                Locate(ShortTopPt, TopWristPt, btnWidth, P1)
                LinePt(TopWristPt, P0, btnWidth, -gdRAngle, P0)
                LinePt(ShortTopPt, P1, btnWidth, gdRAngle, P1)
                AddLineBP(P0, P1) : AddLineBP(TopWristPt, P0) : AddLineBP(ShortTopPt, P1)
            Case Else
                AddLineBP(TopWristPt, ShortTopPt)
        End Select

        gActiveCAD.SetLayer(-1, 104)     ' BACK-Outer Cutline
        gActiveCAD.SetColor(-1, colUBack)
    End Sub

    ''' <summary>
    ''' Three pieces: neck to ShoulderPt on the front cutline, ShoulderPt to ShortTopPt on the front
    ''' shoulder, and ShortTopPt to TopWristPt on the short sleeve.
    ''' </summary>
    Friend Sub DrawFrontShoulderLineDolmanPrincess(ByVal NeckPt As Point2d, ByVal TopWristPt As Point2d, ByVal ShoulderPt As Point2d, ByVal ShortTopPt As Point2d)
        Const placketOn As Boolean = True : Dim btnWidth As Double
        btnWidth = (udtSetting.ButtonWidth * 2) + 0.375         ' button + 3/8"

        gActiveCAD.SetLayer(-1, 100)    ' FRONT-CUTLI0NE3
        gActiveCAD.SetColor(-1, colUFront)
        Select Case udtStyle.ShoulderPlacket
            Case placketOn      ' 1/8/99
                DrawMarkings(NeckPt, ShoulderPt)
                Locate(NeckPt, ShoulderPt, btnWidth, P0)               ' Add placket?
                Locate(ShoulderPt, NeckPt, btnWidth, P1)

                Select Case giFBodySide
                    Case 1      ' Left
                        LinePt(NeckPt, P0, btnWidth, gdRAngle, P0)
                        LinePt(ShoulderPt, P1, btnWidth, -gdRAngle, P1)
                    Case Else
                        LinePt(NeckPt, P0, btnWidth, -gdRAngle, P0)
                        LinePt(ShoulderPt, P1, btnWidth, gdRAngle, P1)
                End Select
                LocateMid(NeckPt, P0, P2) : LocateMid(ShoulderPt, P1, P3)
                AddLineBP(P0, P1) : AddLineBP(NeckPt, P0) : AddLineBP(ShoulderPt, P1)
                DrawMarkings(P2, P3)    ' Draw same marking as for closure
            Case Else
                AddLineBP(NeckPt, ShoulderPt)
        End Select

        gActiveCAD.SetLayer(-1, 102)    ' FRONT-SHOULDER (facing or lining)
        gActiveCAD.SetColor(-1, colUSFront)
        Select Case udtStyle.ShoulderPlacket
            Case placketOn      ' 1/11/99
                ShortTopPt.X -= (udtSetting.ButtonWidth * 2) + 0.375
                DrawMarkings(ShoulderPt, ShortTopPt)
                Locate(ShoulderPt, ShortTopPt, btnWidth, P0)   ' Add placket?
                Locate(ShortTopPt, ShoulderPt, btnWidth, P1)

                Select Case giFBodySide
                    Case 1      ' Left
                        LinePt(ShoulderPt, P0, btnWidth, gdRAngle, P0)
                        LinePt(ShortTopPt, P1, btnWidth, -gdRAngle, P1)
                    Case Else
                        LinePt(ShoulderPt, P0, btnWidth, -gdRAngle, P0)
                        LinePt(ShortTopPt, P1, btnWidth, gdRAngle, P1)
                End Select
                LocateMid(ShortTopPt, P1, P2) : LocateMid(ShoulderPt, P0, P3)
                AddLineBP(P0, P1) : AddLineBP(ShoulderPt, P0) : AddLineBP(ShortTopPt, P1)
                DrawMarkings(P2, P3)    ' Draw same marking as for closure
            Case Else
                AddLineBP(ShoulderPt, ShortTopPt)
        End Select

        gActiveCAD.SetLayer(-1, 126)    ' SLEEVE-SHORT
        gActiveCAD.SetColor(-1, colSleeveShort)

        Select Case udtStyle.ShoulderPlacket
            Case placketOn      ' 1/8/99
                ' With the earlier shift, the net is +(ButtonWidth + 0.25), which is 0.75 for
                ' ButtonWidth 0.5.
                ShortTopPt.X += (btnWidth + (udtSetting.ButtonWidth + 0.25))   ' reverse above to match
                DrawMarkings(TopWristPt, ShortTopPt)
                Locate(TopWristPt, ShortTopPt, btnWidth, P0)               ' Add placket?
                Locate(ShortTopPt, TopWristPt, btnWidth, P1)
                Select Case giFBodySide
                    Case 1      ' Left
                        LinePt(TopWristPt, P0, btnWidth, -gdRAngle, P0)
                        LinePt(ShortTopPt, P1, btnWidth, gdRAngle, P1)
                    Case Else
                        LinePt(TopWristPt, P0, btnWidth, gdRAngle, P0)
                        LinePt(ShortTopPt, P1, btnWidth, -gdRAngle, P1)
                End Select
                LocateMid(ShortTopPt, P1, P2) : LocateMid(TopWristPt, P0, P3)
                AddLineBP(P0, P1) : AddLineBP(TopWristPt, P0) : AddLineBP(ShortTopPt, P1)
                DrawMarkings(P2, P3)    ' Draw same marking as for closure
            Case Else
                AddLineBP(ShortTopPt, TopWristPt)
        End Select
        gActiveCAD.SetLayer(-1, 100)    ' FRONT-CUTLI0NE3
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ''' <summary>
    ''' Back counterpart in three pieces, on the back outer, back shoulder and short-back sleeve
    ''' layers.
    ''' </summary>
    Friend Sub DrawBackShoulderLineDolmanPrincess(ByVal NeckPt As Point2d, ByVal TopWristPt As Point2d, ByVal ShoulderPt As Point2d, ByVal ShortTopPt As Point2d)
        Const placketOn As Boolean = True : Dim btnWidth As Double
        btnWidth = udtSetting.ButtonWidth + 0.25                 ' Yoke Depth
        gActiveCAD.SetLayer(-1, 104)     ' BACK-Outer
        gActiveCAD.SetColor(-1, colUBack)
        Select Case udtStyle.ShoulderPlacket
            Case placketOn      ' 7/18/98
                DrawMarkings(NeckPt, ShoulderPt)
                Locate(NeckPt, ShoulderPt, btnWidth, P0)
                Locate(ShoulderPt, NeckPt, btnWidth, P1)
                LinePt(NeckPt, P0, btnWidth, gdRAngle, P0)
                LinePt(ShoulderPt, P1, btnWidth, -gdRAngle, P1)
                AddLineBP(P0, P1) : AddLineBP(NeckPt, P0) : AddLineBP(ShoulderPt, P1)
            Case Else
                AddLineBP(NeckPt, ShoulderPt)
        End Select

        gActiveCAD.SetLayer(-1, 105)    ' BACK-Shoulder
        gActiveCAD.SetColor(-1, colUSBack)
        Select Case udtStyle.ShoulderPlacket
            Case placketOn      ' 1/11/99
                ShortTopPt.X += (udtSetting.ButtonWidth * 2) + 0.375
                DrawMarkings(ShortTopPt, ShoulderPt)
                Locate(ShortTopPt, ShoulderPt, btnWidth, P0)
                Locate(ShoulderPt, ShortTopPt, btnWidth, P1)
                LinePt(ShortTopPt, P0, btnWidth, -gdRAngle, P0)
                LinePt(ShoulderPt, P1, btnWidth, gdRAngle, P1)
                AddLineBP(P0, P1) : AddLineBP(ShortTopPt, P0) : AddLineBP(ShoulderPt, P1)
            Case Else
                AddLineBP(ShortTopPt, ShoulderPt)
        End Select

        gActiveCAD.SetLayer(-1, 127)    ' SLEEVE-SHORT-BACK
        gActiveCAD.SetColor(-1, colSleeveShortBack)

        Select Case udtStyle.ShoulderPlacket
            Case placketOn      ' 1/8/99
                ' With the earlier shift, the net is -(ButtonWidth + 0.25), which is 0.75 left for
                ' ButtonWidth 0.5.
                ShortTopPt.X -= (udtSetting.ButtonWidth * 2) + 0.375 + _
                (udtSetting.ButtonWidth + 0.25)   ' reverse as above/plus button
                DrawMarkings(TopWristPt, ShortTopPt)
                Locate(TopWristPt, ShortTopPt, btnWidth, P0)               ' Add placket?
                Locate(ShortTopPt, TopWristPt, btnWidth, P1)
                LinePt(TopWristPt, P0, btnWidth, -gdRAngle, P0)
                LinePt(ShortTopPt, P1, btnWidth, gdRAngle, P1)
                AddLineBP(P0, P1) : AddLineBP(TopWristPt, P0) : AddLineBP(ShortTopPt, P1)
            Case Else
                AddLineBP(TopWristPt, ShortTopPt)
        End Select
        gActiveCAD.SetLayer(-1, 104)    ' BACK-Outer Cutline
        gActiveCAD.SetColor(-1, colUBack)
    End Sub

End Module
