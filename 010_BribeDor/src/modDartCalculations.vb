Module modDartCalculations

    Private dpP0 As Point2d     'For Bodice Function
    Private dpP1 As Point2d     'For Bodice Function
    Private MidShlth As Point2d
    Private BShLth As Double
    Private LegLength As Double
    Private dAngle As Double
    Private NewBShldArm As Point2d
    Private Int1 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private FChest As Double
    Private BChest As Double
    Private FHip As Double
    Private BHip As Double

    'For function call
    Private lReturnVal As Long = 0

    Friend Sub GetFrontChestHipStraight(ByRef Chest As Double, ByRef Hip As Double)

        ' Front and back both start at a quarter circumference. SideArmPoint is added to the front
        ' and taken from the back, so their sum is kept.
        If udtSetting.SideArmPoint = 0 Then
            Chest = udtMeas.ChestCir / 4
            Hip = udtMeas.HipCir / 4
        ElseIf udtSetting.SideArmPoint > 0 Then
            Chest = (udtMeas.ChestCir / 4) + (udtSetting.SideArmPoint)
            Hip = (udtMeas.HipCir / 4) + (udtSetting.SideArmPoint)
        ElseIf udtSetting.SideArmPoint < 0 Then
            Chest = (udtMeas.ChestCir / 4) + (udtSetting.SideArmPoint)
            Hip = (udtMeas.HipCir / 4) + (udtSetting.SideArmPoint)

        End If

        'Remove Ease from Waist
        If Hip > Chest Then
            Hip = Hip + udtSetting.ChestEase / 4
            Chest = Hip
        ElseIf Chest > Hip Then
            Chest = Chest + udtSetting.ChestEase / 4
            Hip = Chest
        Else
            Chest = Chest + udtSetting.ChestEase / 4
            Hip = Chest
        End If

        'Define Global Variables
        gdFrontChest = Chest
        gdFrontHip = Hip

    End Sub
    Friend Sub GetBackChestHipStraight(ByRef Chest As Double, ByRef Hip As Double)

        If udtSetting.SideArmPoint = 0 Then
            Chest = udtMeas.ChestCir / 4
            Hip = udtMeas.HipCir / 4
        ElseIf udtSetting.SideArmPoint > 0 Then
            Chest = (udtMeas.ChestCir / 4) - udtSetting.SideArmPoint
            Hip = (udtMeas.HipCir / 4) - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            Chest = (udtMeas.ChestCir / 4) + Math.Abs((udtSetting.SideArmPoint))
            Hip = (udtMeas.HipCir / 4) + Math.Abs((udtSetting.SideArmPoint))
        End If

        'Remove Ease from Waist
        If Hip > Chest Then
            Hip = Hip + udtSetting.ChestEase / 4
            Chest = Hip
        ElseIf Chest > Hip Then
            Chest = Chest + udtSetting.ChestEase / 4
            Hip = Chest
        Else
            Chest = Chest + udtSetting.ChestEase / 4
            Hip = Chest
        End If

        'Define Global Variables
        gdBackChest = Chest
        gdBackHip = Hip

    End Sub
    Friend Function GetFrontDartWidth() As Double

        ' One dart takes half of DartWidth and two darts each take a quarter. Any other count,
        ' including 0, gives 0.
        Select Case udtStyle.NumFTorsoDarts

            Case 1
                Return (udtSetting.DartWidth / 2)
            Case 2
                Return (udtSetting.DartWidth / 4)
            Case Else
                Return 0.0

        End Select

    End Function
    Friend Function GetBackDartWidth() As Double

        Select Case udtStyle.NumBTorsoDarts

            Case 1
                Return (udtSetting.DartWidth / 2)
            Case 2
                Return (udtSetting.DartWidth / 4)
            Case Else
                Return 0.0

        End Select

    End Function
    Friend Sub CalcBackShoulderDarts()
        'Front Shoulder - Back Shoulder <= 0.25
        'Use 1/4 inch Back Shoulder Dart
        'Back Shoulder - Front Shoulder > 0.25


        Select Case giGarmentType

            Case 4
                '-------------------------------------------------------------
                gdpBShldPt.Y = gdpBShldPt.Y + 0.25
                ' For garment type 4, the shoulder point is moved 0.25 in Y. It is then re-placed
                ' gdFShLth + 0.5 from the back neck along that new direction, before the length
                ' difference is measured.
                Call Locate(gdpBNeckPt, gdpBShldPt, gdFShLth + 0.5, gdpBShldPt)
                '-------------------------------------------------------------

        End Select

        'Locate Back Shoulder center
        Call LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)

        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        ' The back length is rounded to 2 decimals before the compare, so 0.249 and 0.251 decide
        ' the branch as 0.25. The other back-dart subs compare the unrounded length.
        gdBShldDiff = Math.Round(BShLth, 2) - gdFShLth

        ' Every branch leaves gbBackShoulderDart True. They differ only in dart width and in
        ' whether the back shoulder is cut back to the front shoulder length.
        If gdBShldDiff >= 0.25 Then

            'Front Shoulder - Back Shoulder <= 0.25
            'Use 1/4 inch Back Shoulder Dart

            gbBackShoulderDart = True

        ElseIf gdBShldDiff <= 0.0 Then

            'Back Shoulder - Front Shoulder > 0.25
            'Use 1/4 inch Back Shoulder Dart

            gbBackShoulderDart = True '"With TrueBackShoulderDart"
            ' If the back is not longer than the front, the dart is fixed at 0.25 and the shoulder
            ' is shortened to the front length.
            gdBShldDiff = 0.25

            Call Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)

        Else

            ' For a difference between 0 and 0.25, the dart is widened to 0.25 but the shoulder
            ' keeps its own length.
            gdBShldDiff = 0.25
            gbBackShoulderDart = True 'Without TrueBackShoulderDart

        End If

        If gbBackShoulderDart = True Then

            'Locate Back Shoulder Dart
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0.0
            ' The dart point lies BShoulderDartLength from the shoulder midpoint, heading toward
            ' the centre back at (-gdBodyWidth, 0).
            Call Locate(MidShlth, dpP0, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)

            'Locate Left and Right Back Shoulder Dart
            Call Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Call Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            ' The right leg is pulled to the same distance from the dart point as the left, so
            ' both legs are equal before the angle is measured.
            Call Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            'Use LegLength distance from dart to Left just located as the distance the Right will be located
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)

            'The reason I use a new BShld1 point to lendth the section Back Shoulder Line
            'is because I need to keep it straight by having the tape between the Back Shoulder line
            'connect to both sides of the Back Shoulder Line
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            ' dAngle is the dart's opening at the dart point. NewBShldArm uses it to give the
            ' shoulder end the dart must meet, so the shoulder line stays straight once the dart
            ' is closed.
            Call LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)

            'Find Intersection between NewBShldArm to to Back Shoulder Line
            Call FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)

            'Do the same for Right
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            ' The right leg is matched to the left again, because FindInt has just moved the left
            ' leg onto the shoulder line.
            Call Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

        End If

    End Sub
    Friend Sub CalcBackNecklineDarts(ByRef DartPoint As Point2d, ByRef Cb As Double, ByRef BShoulderNeck As Point2d)

        'Locate Back Shoulder point
        Call LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)

        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        gdBShldDiff = BShLth - gdFShLth

        ' This uses > where the other subs use >=. A difference of exactly 0.25 falls to the Else
        ' branch, which also gives a 0.25 dart.
        If gdBShldDiff > 0.25 Then

            'Front Shoulder - Back Shoulder <= 0.25
            'Use 1/4 inch Back Shoulder Dart
            gbBackShoulderDart = True

        ElseIf gdBShldDiff <= 0.0 Then

            'Back Shoulder - Front Shoulder > 0.25
            'Use 1/4 inch Back Shoulder Dart

            gbBackShoulderDart = True '"With TrueBackShoulderDart"
            gdBShldDiff = 0.25

            Call Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)

        Else

            gdBShldDiff = 0.25
            gbBackShoulderDart = True 'Without TrueBackShoulderDart

        End If

        If gbBackShoulderDart = False Then

            BShoulderNeck.X = gdpBNeckPt.X
            BShoulderNeck.Y = gdpBNeckPt.Y

        Else

            'Locate Back Shoulder Dart
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0.0
            Call Locate(MidShlth, dpP0, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)

            'Locate Left and Right Back Shoulder Dart
            Call Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Call Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            Call Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)

            'The reason I use a new BShld1 point to lendth the section Back Shoulder Line
            'is because I need to keep it straight by having the tape between the Back Shoulder line
            'connect to both sides of the Back Shoulder Line
            'LengthenBtoA
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            Call LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)

            'Find Intersection between NewBShldArm to to Back Shoulder Line
            Call FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)

            'Do the same for Right
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Call Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            'Opening Neckline
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBNeckPt)
            ' The back neck is turned by the shoulder dart's angle about the dart point, opening
            ' the neckline by the same amount the dart takes out. The result goes to
            ' BShoulderNeck; gdpBNeckPt is left as it was.
            Call LinePt(gdpBShoulderDtPt, gdpBNeckPt, LegLength, dAngle, BShoulderNeck)


            ' These two points lie on the centre back at height Cb and 0.5 in from it. The
            ' neckline dart leg is placed from them.
            dpP0.X = -gdBodyWidth
            dpP0.Y = Cb
            dpP1.X = -(gdBodyWidth - 0.5)
            dpP1.Y = Cb
            'Left is equal to half the dart
            Call LocateMidArc(dpP0, dpP1, gdpBNeckPt, gdpLeftBackDt)

            'Right is equal to dart
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            ' The right leg is the left leg turned by the same dAngle, so the neckline dart keeps
            ' the shoulder dart's opening.
            Call LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, dAngle, gdpRightBackDt)

            'Dart Center
            Call LocateMid(gdpLeftBackDt, gdpRightBackDt, P0)
            ' The dart point is re-placed from the new dart centre toward DartPoint. This must
            ' come last, because both legs above were measured from the old dart point.
            Call Locate(P0, DartPoint, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)


        End If

    End Sub
    Friend Sub CalcBackArmscyeDarts()
        'Front Shoulder - Back Shoulder <= 0.25
        'Use 1/4 inch Back Shoulder Dart
        'Back Shoulder - Front Shoulder > 0.25

        'Locate Back Shoulder center
        Call LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        gdBShldDiff = BShLth - gdFShLth

        If gdBShldDiff >= 0.25 Then

            'Front Shoulder - Back Shoulder <= 0.25
            'Use 1/4 inch Back Shoulder Dart
            gbBackShoulderDart = True

        ElseIf gdBShldDiff <= 0.0 Then

            'Back Shoulder - Front Shoulder > 0.25
            'Use 1/4 inch Back Shoulder Dart
            gbBackShoulderDart = True
            gdBShldDiff = 0.25

            'Just reset the Back Shoulder with the Front Shoulder Length for Back Neck - Back Shoulder
            Call Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)

        Else

            ' Unlike the neckline and shoulder subs, this branch also shortens the back shoulder
            ' to the front length.
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
            'Just reset the Back Shoulder with the Front Shoulder Length for Back Neck - Back Shoulder
            Call Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)

        End If

        Dim BDart As Point2d

        If gbBackShoulderDart = True Then

            'Locate Back Shoulder Dart
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0.0
            ' The dart length here is a fixed 3.0, not BShoulderDartLength. The final length is
            ' set at the end of the sub.
            Call Locate(MidShlth, dpP0, 3.0, gdpBShoulderDtPt)

            'Locate Left and Right Back Shoulder Dart Length
            Call Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            'Find length from Midpoint to Left Back Dart
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Call Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            Call Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            'The reason I use a new BShld1 point to lendth the section Back Shoulder Line
            'is because I need to keep it straight by having the tape between the Back Shoulder line
            'connect to both sides of the Back Shoulder Line
            'Find end of LegLength that must pass thru Back Shoulder Line
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            Call LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)

            Call FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)

            'Do the same for Right
            'LengthenBtoA
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Call Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Call Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            ' The shoulder point is turned back by -dAngle about the dart point, closing the
            ' shoulder dart before it is moved to the armhole.
            Call LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, -dAngle, gdpBShldPt)

            'Font Shoulder Armscey
            'Front Side Seam - Front Shoulder Width - Front Chest Width
            dpP0.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
            ' The two armhole reference points share one X and are 1.5 apart in Y (-5.0 and -6.5).
            ' Both move with BChestLevel and Armdrop.
            dpP0.Y = gdpBShldPt.Y - 5.0 + udtSetting.BChestLevel - udtSetting.Armdrop

            '2. 1/2 inch in from the Front Dart Dart then 1 inch down to give you
            'a 3/4 inch Dart from the Front Shoulder Line
            dpP1.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
            dpP1.Y = gdpBShldPt.Y - 6.5 + udtSetting.BChestLevel - udtSetting.Armdrop

            '1. Locate Dart End 1/2 inch in from the side seam and 5 inch Down the side
            'seam.  This point is the grainline for the apex

            P0.X = 0.0
            ' P0 makes a horizontal line through the dart point, from X 0.
            P0.Y = gdpBShoulderDtPt.Y

            'Find arc pattern of Armscey
            Call FindArcInt(gdpBShoulderDtPt, P0, gdpBShldPt, dpP0, dpP1, gdpLeftBackDt, P0, lReturnVal)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            ' The right leg is the left leg turned by -dAngle, so the armhole dart takes the angle
            ' removed from the shoulder.
            Call LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, -dAngle, gdpRightBackDt)

            'Dart Center
            Call LocateMid(gdpLeftBackDt, gdpRightBackDt, BDart)
            ' gdpBShoulderDtPt is used as the direction and then overwritten. The dart point ends
            ' up BShoulderDartLength from the dart centre along the old dart line.
            Call Locate(BDart, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)

        End If

    End Sub
    Friend Sub CalcBackCenterDarts(ByRef Cb As Double, ByRef BShoulderNeck As Point2d)

        'Locate Back Shoulder point
        Call LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        gdBShldDiff = BShLth - gdFShLth

        ' There are only two branches here. Any difference under 0.25, including a negative one,
        ' becomes a 0.25 dart without shortening the shoulder.
        If gdBShldDiff >= 0.25 Then

            'Front Shoulder - Back Shoulder <= 0.25
            'Use 1/4 inch Back Shoulder Dart
            gbBackShoulderDart = True

        Else

            'Back Shoulder - Front Shoulder > 0.25
            'Use 1/4 inch Back Shoulder Dart

            gdBShldDiff = 0.25
            gbBackShoulderDart = True

        End If

        If gbBackShoulderDart = False Then

            BShoulderNeck.X = gdpBNeckPt.X
            BShoulderNeck.Y = gdpBNeckPt.Y

        Else

            'Locate Back Shoulder Dart
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0.0
            Call Locate(MidShlth, dpP0, 3.0, gdpBShoulderDtPt)
            Call Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Call Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            Call Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            'Use LegLength distance from dart to Left just located as the distance the Right will be located
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)

            'The reason I use a new BShld1 point to lendth the section Back Shoulder Line
            'is because I need to keep it straight by having the tape between the Back Shoulder line
            'connect to both sides of the Back Shoulder Line

            'LengthenBtoA
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            Call LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)

            'Find Intersection between NewBShldArm to to Back Shoulder Line
            Call FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)

            'Do the same for Right
            'LengthenBtoA
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Call Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            'Opening neckline
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBNeckPt)
            ' Unlike CalcBackNecklineDarts, this overwrites gdpBNeckPt itself with the turned neck
            ' point. BShoulderNeck is not set on this path.
            Call LinePt(gdpBShoulderDtPt, gdpBNeckPt, LegLength, dAngle, gdpBNeckPt)


            dpP0.X = -gdBodyWidth
            dpP0.Y = Cb
            'Find Left A to B = Dart Width Back Neck
            LegLength = LINELENGTH(gdpBShoulderDtPt, dpP0)
            ' The centre-back neck (x = -gdBodyWidth at height Cb) and the point 0.5 in from it
            ' are both turned by dAngle, moving the neck end of the centre back with the dart.
            Call LinePt(gdpBShoulderDtPt, dpP0, LegLength, dAngle, gdpCbNeck)

            dpP0.X = -(gdBodyWidth - 0.5)
            dpP0.Y = Cb
            'Find Left A to B = Dart Width Back Neck
            LegLength = LINELENGTH(gdpBShoulderDtPt, dpP0)
            Call LinePt(gdpBShoulderDtPt, dpP0, LegLength, dAngle, gdpBDartMidNeck)

            dpP0.X = -gdBodyWidth
            dpP0.Y = gdpBShoulderDtPt.Y
            'Find Left A to B = Dart Width Back Neck
            LegLength = LINELENGTH(gdpBShoulderDtPt, dpP0)
            ' The centre-back dart spans from the centre back at the dart point's height (left
            ' leg, unturned) to that point turned by dAngle (right leg).
            Call LinePt(gdpBShoulderDtPt, dpP0, LegLength, dAngle, gdpRightBackDt)
            gdpLeftBackDt.X = -gdBodyWidth
            gdpLeftBackDt.Y = gdpBShoulderDtPt.Y

        End If

    End Sub
    Friend Sub TrueBackShoulderDart()

        Call LocateMid(gdpLeftBackDt, gdpRightBackDt, P0)

        'Locate Back Neck-Back Neck-Back Shoulder Angle
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        dAngle = CalcAngle(gdpLeftBackDt, dpP1, gdpBShoulderDtPt)

        'Get angle of line away from line just drawn between Back Shoulder Points and Back Neck-Back Neck-Back Shoulder Angle by 180 degrees
        LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
        ' P1 sets a line from the left leg at dAngle + π, the reverse of the angle just measured.
        ' Int1 is where it meets the dart centre line, and becomes the drawn tip of both legs.
        Call LinePt(gdpLeftBackDt, gdpBShoulderDtPt, LegLength, Math.PI + dAngle, P1)

        'Once line is located then dArt is center line and CB is used for Grainline
        'Find Dart Center
        Call FindInt(gdpBShoulderDtPt, P0, gdpLeftBackDt, P1, Int1)

        'Back Shoulder Dart
        DrawDartCenter(gdpBShoulderDtPt, Int1)

        Select Case giGarmentType

            ' Garment type 1 with two back darts draws the legs as markings. Every other case
            ' draws them as lines.
            Case 1
                '-----------------------------------------------------
                If udtStyle.BDarts = 2 Then
                    DrawMarkings(gdpLeftBackDt, Int1)
                    DrawMarkings(gdpRightBackDt, Int1)
                Else
                    AddLineBP(gdpLeftBackDt, Int1)
                    AddLineBP(gdpRightBackDt, Int1)
                End If
            Case Else
                '-----------------------------------------------------
                AddLineBP(gdpLeftBackDt, Int1)
                AddLineBP(gdpRightBackDt, Int1)
                '-----------------------------------------------------
        End Select


    End Sub
    Friend Sub TrueWaistDartEnd(ByRef WaistDartPt As Point2d, ByRef WaistDartCenter As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)

        'Darts
        Call DrawDartCenter(WaistDartPt, WaistDartCenter)
        Call AddLineBP(WaistRightDart, WaistDartCenter)
        Call AddLineBP(WaistLeftDart, WaistDartCenter)

    End Sub
    ''' <summary>
    ''' The parameters FChest and BChest hide the module fields of the same name. FHip and BHip here
    ''' are the module fields, so this writes module state.
    ''' </summary>
    Friend Sub GetChest(ByRef FChest As Double, ByRef BChest As Double)

        ' Each quarter is (circumference + ease) / 4 × StretchReduction. For example, ChestCir 36,
        ' ChestEase 2 and StretchReduction 0.9 give 38 / 4 × 0.9 = 8.55.
        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction

        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction

        ' WaistFit 3 makes chest and hip equal to the larger of the two, giving a straight side
        ' seam.
        If udtStyle.WaistFit = 3 Then

            If FHip > FChest Then

                FChest = FHip
                BChest = BHip

            ElseIf FChest > FHip Then

                FHip = FChest
                BHip = BChest

            Else

                FChest = FHip
                BChest = BHip

            End If

        End If

        ' SideArmPoint moves width from back to front: front gains it, back loses it, and the
        ' total stays the same. For example, 8.55 with 0.5 gives front 9.05 and back 8.05.
        If udtSetting.SideArmPoint > 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest + Math.Abs(udtSetting.SideArmPoint)
        End If

        'Define Global Variables
        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip

    End Sub
    Friend Sub GetWaist(ByRef FWaist As Double, ByRef BWaist As Double)

        'Chest and Hip are the same for the True Waist
        'but the Side Waist needs the waist divided by half
        'One can not go up and the other go down unevenly, so just divide it by half

        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction

        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction

        FWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction
        BWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction

        ' With WaistFit 3, the waist takes the larger of chest and hip. When they are equal, the
        ' waist takes that shared width.
        If udtStyle.WaistFit = 3 Then

            If FHip > FChest Then

                FWaist = FHip
                BWaist = BHip

            ElseIf FChest >= FHip Then

                FWaist = FChest
                BWaist = BChest

            End If

        End If

        ' The waist moves by only half the SideArmPoint. For example, 1.0 gives front +0.5 and
        ' back −0.5. This sub writes no globals.
        If udtSetting.SideArmPoint > 0 Then
            FWaist = FWaist + udtSetting.SideArmPoint / 2
            BWaist = BWaist - udtSetting.SideArmPoint / 2
        ElseIf udtSetting.SideArmPoint < 0 Then
            FWaist = FWaist + udtSetting.SideArmPoint / 2
            BWaist = BWaist + Math.Abs(udtSetting.SideArmPoint / 2)
        End If

    End Sub
    ''' <summary>
    ''' Here FHip and BHip are the parameters, and FChest and BChest are the module fields.
    ''' </summary>
    Friend Sub GetHip(ByRef FHip As Double, ByRef BHip As Double)

        'Chest and Hip are the same for the True Waist
        'but the Side Waist needs the waist divided by half
        'One can not go up and the other go down unevenly, so just divide it by half

        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction

        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction

        If udtStyle.WaistFit = 3 Then

            If FHip > FChest Then

                FChest = FHip
                BChest = BHip

            ElseIf FChest > FHip Then

                FHip = FChest
                BHip = BChest

            Else

                FChest = FHip
                BChest = BHip

            End If

        End If

        If udtSetting.SideArmPoint > 0 Then
            FHip = FHip + udtSetting.SideArmPoint
            BHip = BHip - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FHip = FHip + udtSetting.SideArmPoint
            BHip = BHip + Math.Abs(udtSetting.SideArmPoint)
        End If

        'Define Global Variables
        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip

    End Sub
    Friend Sub TrueFacingBackShoulderDart(ByRef BShldDartPt As Point2d)

        Call LocateMid(gdpLeftBackDt, gdpRightBackDt, P0)

        'Locate Back Neck-Back Neck-Back Shoulder Angle
        dAngle = CalcAngle(gdpLeftBackDt, gdpBNeckPt, gdpBShoulderDtPt)

        'Get angle of line away from line just drawn between Back Shoulder Points and Back Neck-Back Neck-Back Shoulder Angle by 180 degrees
        LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
        Call LinePt(gdpLeftBackDt, gdpBShoulderDtPt, LegLength, Math.PI + dAngle, P1)

        'Once line is located then dArt is center line and CB is used for Grainline
        'Find Dart Center
        Call FindInt(gdpBShoulderDtPt, P0, gdpLeftBackDt, P1, Int1)
        'Facing Shoulder Dart Extended of BShoulderDt in it's direction
        Call Locate(Int1, gdpBShoulderDtPt, udtSetting.FacingWidth, BShldDartPt)

        '2)  Dart Center - Draw the Dart Center
        Call DrawDartCenter(BShldDartPt, Int1)
        '3)  Dart Legs - Draw the Left and Right Side of the Dart to the Dart Center
        Call AddLineBP(gdpLeftBackDt, Int1)
        Call AddLineBP(gdpRightBackDt, Int1)

    End Sub
    Friend Sub GetFrontSideWaist(FChest As Double, FWaist As Double, FHip As Double, ByRef FSideWaist As Point2d)

        'This subroutine is used to calculate the Side Waist for all garments or just the True Waist
        'This assumes that the Hip and Chest do not change for the True Waist

        Dim FDartWidth As Double

        ' With no front darts, FDartWidth stays 0.
        If udtStyle.NumFTorsoDarts > 0 Then
            FDartWidth = GetFrontDartWidth()
        End If

        ' For a WaistFit other than 1 to 3, FSideWaist.X keeps the caller's value and gdFrontWaist
        ' is not changed.
        Select Case udtStyle.WaistFit

            Case 1
                '------------------------------------------------------------
                If udtStyle.NumFTorsoDarts > 0 Then
                    FSideWaist.X = -(FHip - 0.75)
                Else
                    FSideWaist.X = -FWaist
                End If
                gdFrontWaist = FWaist
                '------------------------------------------------------------

            Case 2
                '---------------------------------------------------------------------------------------
                FSideWaist.X = -(FHip - 0.75)
                gdFrontWaist = FHip - 0.75 - FDartWidth
                '---------------------------------------------------------------------------------------

            Case 3
                Select Case giGarmentType

                    Case 6
                        '----------------------------------------------------------
                        FSideWaist.X = -FHip
                        gdFrontWaist = FHip

                    Case Else
                        '----------------------------------------------------------------
                        FSideWaist.X = -FChest
                        gdFrontWaist = FChest - FDartWidth
                        '----------------------------------------------------------------

                End Select


        End Select

        FSideWaist.Y = 0

    End Sub
    Friend Sub GetBackSideWaist(BChest As Double, BWaist As Double, BHip As Double, ByRef BSideWaist As Point2d)

        'This subroutine is used to calculate the Side Waist for all garments or just the True Waist
        'This assumes that the Hip and Chest do not change for the True Waist

        Dim BDartWidth As Double

        If udtStyle.NumBTorsoDarts > 0 Then
            BDartWidth = GetBackDartWidth()
        End If

        Select Case udtStyle.WaistFit

            Case 1
                '---------------------------------------------------
                If udtStyle.NumBTorsoDarts > 0 Then
                    ' The back is measured from the centre back at −gdBodyWidth toward 0. For
                    ' example, gdBodyWidth 20 and BHip 10 give X −(20 − 9.25) = −10.75.
                    BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                Else
                    BSideWaist.X = -(gdBodyWidth - BWaist)
                End If

                ' For WaistFit 1, the stored back waist is BWaist even when darts set the side
                ' waist from the hip.
                gdBackWaist = BWaist
                '-----------------------------------------------------

            Case 2
                '---------------------------------------------------
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                'Back Pattern Back Dart - 1/4 inch - need to reduce the Waist dart width by 1/4 inch
                gdBackWaist = BHip - 0.75 - BDartWidth
                '--------------------------------------------------

            Case 3

                Select Case giGarmentType

                    Case 6
                        '------------------------------------------------------
                        BSideWaist.X = -(gdBodyWidth - BHip)
                        gdBackWaist = BHip
                        '------------------------------------------------------

                    Case Else
                        BSideWaist.X = -(gdBodyWidth - BChest)
                        gdBackWaist = BChest - BDartWidth

                End Select


        End Select

        BSideWaist.Y = 0

    End Sub

    ' (taken from 005's modSheathWaistDarts.vb, which 010's version lacks)
    ''' <summary>
    ''' Besides returning the width, this writes the module field FWDart, because FWaist and FHip
    ''' are parameters here but FWDart is not. Callers that read FWDart after calling it, such as
    ''' JumpsuitFrontWaistPleats, depend on that. The width is the hip–waist gap, less the side
    ''' seam's share, split evenly over NumFTorsoDarts.
    ''' </summary>
    Friend Function GetFrontDartWidth(ByVal FWaist As Double, ByVal FHip As Double) As Double

        'Use original measuremens with ease added rather than adjusted measurements
        Select Case udtStyle.WaistFit
            ' WaistFit 2 leaves 1 to the side seam instead of 3/4, so its darts are smaller.
            ' Example: FHip 10, FWaist 7, two darts: WaistFit 2 gives (10 - 1 - 7) / 2 = 1; any
            ' other fit gives (10 - 0.75 - 7) / 2 = 1.125.
            Case 2

                ' A NumFTorsoDarts outside 0 to 4 matches no case, so FWDart keeps whatever value
                ' the last caller or call left in it.
                Select Case udtStyle.NumFTorsoDarts

                    Case 0
                        FWDart = 0

                    Case 1
                        FWDart = FHip - 1 - FWaist


                    Case 2
                        FWDart = (FHip - 1 - FWaist) / 2


                    Case 3
                        FWDart = (FHip - 1 - FWaist) / 3


                    Case 4
                        FWDart = (FHip - 1 - FWaist) / 4

                End Select

            Case Else
                Select Case udtStyle.NumFTorsoDarts

                    Case 0
                        FWDart = 0

                    Case 1
                        FWDart = FHip - 3 / 4 - FWaist


                    Case 2
                        FWDart = (FHip - 3 / 4 - FWaist) / 2


                    Case 3
                        FWDart = (FHip - 3 / 4 - FWaist) / 3


                    Case 4
                        FWDart = (FHip - 3 / 4 - FWaist) / 4

                End Select

        End Select

        ' A hip smaller than the waist plus the side share gives a negative gap, and that becomes
        ' a 1/4 dart. Example: FHip 7, FWaist 7, one dart: 7 - 0.75 - 7 = -0.75, returned as 0.25.
        ' Zero darts gives exactly 0, which passes this test unchanged.
        If FWDart < 0 Then FWDart = 1 / 4

        Return FWDart

    End Function

    ' (taken from 005's modSheathWaistDarts.vb, which 010's version lacks)
    ''' <summary>
    ''' This mirrors GetFrontDartWidth for the back, with NumBTorsoDarts as the count. It also
    ''' writes the module field BWDart as well as returning it. A count outside 0 to 4 leaves BWDart
    ''' as it was.
    ''' </summary>
    Friend Function GetBackDartWidth(ByVal BWaist As Double, ByVal BHip As Double) As Double

        'Use original measuremens with ease added rather than adjusted measurements
        Select Case udtStyle.WaistFit

            Case 2
                Select Case udtStyle.NumBTorsoDarts

                    Case 0
                        BWDart = 0

                    Case 1
                        BWDart = BHip - 1 - BWaist


                    Case 2
                        BWDart = (BHip - 1 - BWaist) / 2


                    Case 3
                        BWDart = (BHip - 1 - BWaist) / 3


                    Case 4
                        BWDart = (BHip - 1 - BWaist) / 4

                End Select


            Case Else
                Select Case udtStyle.NumBTorsoDarts

                    Case 0
                        BWDart = 0

                    Case 1
                        BWDart = BHip - 3 / 4 - BWaist


                    Case 2
                        BWDart = (BHip - 3 / 4 - BWaist) / 2


                    Case 3
                        BWDart = (BHip - 3 / 4 - BWaist) / 3


                    Case 4
                        BWDart = (BHip - 3 / 4 - BWaist) / 4

                End Select

        End Select

        ' A negative back gap becomes 1/4. Example: BHip 9, BWaist 8.5, one dart, default fit: 9 -
        ' 0.75 - 8.5 = -0.25, returned as 0.25.
        If BWDart < 0 Then BWDart = 1 / 4

        Return BWDart

    End Function

End Module
