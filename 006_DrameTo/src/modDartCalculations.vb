Option Strict Off
Option Explicit On
''' <summary>
''' Most routines here read and write shared module-level fields such as Depth, FChest, BChest,
''' FWaist, BWaist, FHip, BHip, Cwd, FSideWaist, P0 and dAngle, so the order of calls decides which
''' values a later routine sees. A parameter with the same name as a field shadows that field only
''' inside its own routine.
''' </summary>
Module modDartCalculations

    Dim BWDart As Double
    Dim lReturnVal As Long
    Dim Distance As Double
    Dim WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d
    Dim BShHt As Double
    Dim BladeLevel2 As Double
    Dim Blade As Double
    Dim Neck As Double
    Dim Bsw As Double
    Dim FArmDepth As Point2d
    Dim BArmDepth As Point2d
    Dim BChest As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FChest As Double
    Dim Chest As Double
    Dim Cwd As Double
    Dim FSw As Double
    Dim Depth As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim DartLength As Double
    Dim FSideWaist As Point2d
    Dim FWaistToSide As Double
    Dim BWaistDart As Double
    Dim ChestDiff As Double
    Dim BodyWidth As Double
    Dim dAngle As Double
    Dim MidShlth As Point2d
    Dim LegLength As Double
    Dim BShLth As Double
    Dim Cb As Double
    Dim Fb As Double
    Dim NewBShldArm As Point2d
    Dim BShldArm As Point2d
    Dim BShldNeck As Point2d
    Dim Int1 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P4 As Point2d
    Dim FWDart As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim SideBottomLength As Double
    Dim BustAdj As Double


    Friend Sub BustCupAdjustment(ByRef BustAdj As Double)
        '******************************************************************************
        'PURPOSE: I believe that if the measurer did their job correctly
        '         That "Bust Distance" measurement will almost always be more
        '         Than the "Difference of Bust/Chest Circum" measurement
        '         So just for practical purposes I will ignore any cup size
        '         adjustment less than 3/8" and round adjustment to the nearest 5/8"
        '         Form did have radio buttons indicating a 5/8" increase or decrease
        '         In the cup size adjustment but then decided to make the front and back
        '         Torso the correct sizes for the given circumferences at UnderBust
        '         (ribcage@ + 4") and ChestCircumference respectively
        '******************************************************************************
        Dim iCupSize As Integer
        Dim UBust As Double

        'First calculate actual difference in bust and chest measurements
        'Assume a 4th bust doesn't have to be larger and 2 5/8" larger
        'if it has to be larger, then assume an Underbust 2 5/8 larger
        UBust = udtMeas.UnderBust + 4.0#
        ' CInt rounds to the nearest whole number and sends halves to the even number, so a
        ' difference of 2.5 gives 2 and 3.5 gives 4.
        iCupSize = CInt(udtMeas.ChestCir - UBust)
        Select Case iCupSize
            Case Is = -1
                BustAdj = 0.0#
            Case Is = 0
                BustAdj = 0.0#
            Case Is = 1
                BustAdj = 0.0#
            Case Is = 2
                BustAdj = 0.0#
            Case Else
                ' Differences from -1 to 2 give no adjustment. Any other value, including one
                ' below -1, lands here, and a negative value yields a negative BustAdj. With
                ' ChestCir 38 and UnderBust 30 the difference is 4, giving (2 * 3/8) / 2 = 0.375.
                BustAdj = ((iCupSize - 2) * (3 / 8)) / 2
        End Select

        'Now incrementally adjust bust before adding to standard shell blocks
        'Adjustment for cup size larger than AA,A,B,C,D
        'If cup size is greater than AA,A,B,C,D then adjust according to
        'equation = Cup size - 2 increments of 5/8" for full adjustment
        If BustAdj > 3 / 8 Then
            ' Only an adjustment above 3/8 is halved, and only when the style has no front darts.
            ' For example, a difference of 6 gives 0.75, which is cut to 0.375.
            If udtStyle.FDarts = 0 Then
                BustAdj = BustAdj / 2
            End If
        End If
    End Sub

    Friend Sub CalcWaistDartAngle(ByRef WaistLeftDart As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistDartAngle As Double)
        '---------------------------------------------------------------
        'PURPOSE: This procedure will calculate the angle of the Front and
        '         rear Waist Dart division.
        'ASSUMES: Torso is open
        '---------------------------------------------------------------
        Dim ChestCir As Double
        Dim WaistCir As Double
        Dim Cf As Double
        Dim FDartPoint As Point2d
        Dim SideWaistToBust As Double


        '**********************Calculate Preliminaries******************************
        'Find total Chest and Waist circumference
        ChestCir = udtMeas.ChestCir + udtSetting.ChestEase
        WaistCir = udtMeas.WaistCir + udtSetting.WaistEase
        ' The waist is capped at 6 less than the chest. A chest of 36 with a waist of 34 is
        ' drafted as a waist of 30.
        If WaistCir > (ChestCir - 6) Then
            WaistCir = ChestCir - 6
        End If
        Cf = udtMeas.Cf + 2.75
        Depth = udtMeas.Cb / 2
        BodyWidth = udtMeas.ChestCir / 2

        ' Find Chest and waistline widths
        BChest = (udtMeas.UnderBust + 4.0#) / 4
        '*******************Calculate Chest Difference*****************************
        ChestDiff = (ChestCir / 4) - BChest
        ' Adding ChestDiff to the front keeps FChest + BChest equal to ChestCir / 2 whatever the
        ' underbust is.
        FChest = (ChestCir / 4) + ChestDiff
        ' The waist moves 3/8 from back to front, so the two halves still sum to WaistCir / 2.
        BWaist = (WaistCir / 4) - 0.375
        FWaist = (WaistCir / 4) + 0.375
        '**********************Calculate Bust position*******************************
        Cwd = udtMeas.BraBustPt
        ' Depth was just set to Cb / 2, so this always works out to 1.0, and FSideWaist.Y below is
        ' 0.625.
        SideWaistToBust = Depth + 1 - udtMeas.Cb / 2
        FDartPoint.X = -udtSetting.DartPtHorz
        FDartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert
        ' When BraBustPt reaches BustPoint, Cwd is held 1/8 inside the dart point, so
        ' WaistRightDart stays on the dart's side of center front.
        If Cwd >= udtMeas.BustPoint Then
            Cwd = -FDartPoint.X - 0.125
        End If

        ' Find front/back waist dart widths
        BWaistDart = GetBackDartWidth(BWaist, BHip)

        ' Front waist point at side
        FSideWaist.X = -(BodyWidth - BWaist - BWaistDart)
        FSideWaist.Y = SideWaistToBust - 0.375
        FWaistToSide = FWaist - Cwd

        ' Calculate lengths and angle (use sew angle)
        WaistRightDart.X = -Cwd
        WaistRightDart.Y = 0
        DartLength = LINELENGTH(FDartPoint, WaistRightDart)
        Call Locate(FSideWaist, WaistRightDart, FWaistToSide, P0)
        ' The left leg is placed at the same distance from the dart point as the right leg, so
        ' both legs are equal and the angle between them is the dart angle.
        Call Locate(FDartPoint, P0, DartLength, WaistLeftDart)
        WaistDartAngle = CalcAngle(FDartPoint, WaistLeftDart, WaistRightDart)
    End Sub

    Friend Sub CalcBackShoulderDarts()
        '----------------------------------------------------------
        'PURPOSE: Calculate the shoulder dart position and length
        '         if this style uses a shoulder dart in the back
        '         pattern.
        '----------------------------------------------------------

        'Measure back acrrose first then measure between back and front
        'then add any addition easing to the back slightly for a smoother fit.

        'Trim back pattern arm to level of front arm and enlarge front
        'if required
        'SVM:THUS while BShlth is < FShLth and BShlth to Dart < FShlth then
        'simply add BShlth To Dart To the front arm
        'If BShlth to dart > FShlth then trim back armscye to FShlth and drop
        'the same amount as the side seam difference the difference found For 1/2
        'the difference
        'If BShlth To Dart = Fshlth then no modifications are needed except that
        'The front should be eased to the back. However, I believe the most accurate
        'procedure would be to  ease artiall back to front and ease a small portion of
        'The front to the back. Additional research is needed in this area

        'position dart 1/2 way between side seam and neckline measurements

        'Assume: Armscye dart is already true.
        'Armscye dart has already been rotated to fit back pattern

        LegLength = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        ' The dart leg sits ShoulderDartPos beyond half the shoulder length, measured from the
        ' neck point. A 5 inch shoulder with 0.25 gives 2.75.
        LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
        Call Locate(gdpBNeckPt, gdpBShldPt, LegLength, MidShlth)

        ''Calculate the back shl difference and indicate that it is present and drop rule if requested
        'Measure back from FShlth allowing difference only in 0 or 3/8 sections
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        gdBShldDiff = BShLth - gdFShLth

        'If FDarts is Kick Pleat or Inverted Waist dart then ignore difference in shoulder
        '   measurements, Otherwise allow a difference and rotate dart (3rd element of array)
        '   into right shoulder
        Select Case udtStyle.BDarts

            ' For these back dart styles, a nonzero ShoulderLength setting removes the back and
            ' front shoulder difference. Both legs then sit on MidShlth and the dart has no width.
            Case 5, 8
                If udtSetting.ShoulderLength <> 0 Then
                    gdBShldDiff = 0.0#

                Else
                    If gdBShldDiff < 0.25 Then
                        gdBShldDiff = 0.25
                    End If
                End If

            Case Else

                'Calculate the back shl difference (SVM: must distribute between shoulder
                '   and neck properly so leave back neckline and concentrate ease in the shoulder
                '   hole.
                If gdBShldDiff < 0.25 Then
                    gdBShldDiff = 0.25
                End If

        End Select
        ' Because this is set just before the test, the dart is always built here.
        gbBackShoulderDart = True
        '******************************************************************************
        ' Construct the dart and fold it into the side hole matching the neck lines
        ' Static DART
        '******************************************************************************
        If gbBackShoulderDart Then
            'Position dart leg halfway between neckline and shoulder
            dpP0.X = -gdBodyWidth : dpP0.Y = 0
            ' The dart tip is aimed from the mid shoulder toward the side waist corner at
            ' (-gdBodyWidth, 0).
            Locate(MidShlth, dpP0, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
            'Position each dart leg at side scam pattern
            Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            ' The right leg is cut back to the left leg's length so the two legs match.
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            'Calculate the angle and reposition right dart leg
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            ' The shoulder end is turned by the dart angle, which closes the dart.
            LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)
            'Find new intersection on neckline and move right dart tip
            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
        End If
    End Sub

    Friend Sub CalcBackNecklineDarts(ByRef DartPoint As Point2d, ByVal Cb As Double, ByRef BShoulderNeck As Point2d)
        '----------------------------------------------------------
        'PURPOSE: Calculate both the neck and shoulder darts for
        '         a back pattern using darts.
        '----------------------------------------------------------
        'Assume: Neckline adjustement already done
        '        Back neckline not yet divided into two halves
        '        Dartpoint array complete with appropriate horizontal position
        '        Dart has already been twisted into the side seam.

        Cb = Cb - udtSetting.BNeckDepth    ' APPLY BACK NECK DEPTH ALTERATION
        LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        gdBShldDiff = BShLth - gdFShLth

        'If the shoulder difference from the front is not at least 1/4"
        'Minimum shoulder dart width is 3/8 with a minimum difference required
        'of 1/4"  (The reference is actually less than 1/4")
        If gdBShldDiff > 0.25 Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If
        '***********************SHOULDER DART*****************************************
        'Construct the shoulder dart and twist into the side armsceye matching
        'the front shoulder measurement
        '**********************************************************************
        If Not gbBackShoulderDart Then
            BShoulderNeck.X = gdpBNeckPt.X
            BShoulderNeck.Y = gdpBNeckPt.Y
        Else
            'Position dart leg halfway between neckline and shoulder
            dpP0.X = -gdBodyWidth : dpP0.Y = 0
            Locate(MidShlth, dpP0, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)

            'Position each dart leg at side scam pattern
            Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            'Calculate the angle and reposition right dart leg
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBNeckPt)
            ' The neck point is turned by minus the dart angle around the tip, giving the neck end
            ' of the closed shoulder.
            LinePt(gdpBShoulderDtPt, gdpBNeckPt, LegLength, -dAngle, BShoulderNeck)

            '**********************************************************************************
            'Create a new back neckline with 3/8" dart in the center
            '********************************************************************************

            'Find neckline ellipse
            dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
            dpP0.Y = Cb + udtSetting.BNeckHeight
            dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
            dpP1.Y = Cb + udtSetting.BNeckHeight
            LocateMidArc(dpP0, dpP1, gdpBNeckPt, gdpLeftBackDt)

            'Move right dart tip
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            ' The right leg is the left leg turned by minus the same angle, so the neckline dart
            ' keeps the shoulder dart's width.
            LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, -dAngle, gdpRightBackDt)

            'Calculate dart position
            LocateMid(gdpLeftBackDt, gdpRightBackDt, P0)
            ' The tip is placed from the midpoint of the legs toward DartPoint, replacing the
            ' shoulder tip.
            Locate(P0, DartPoint, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)

        End If
    End Sub


    Friend Sub GetMenChest(ByRef FChest As Double, ByRef BChest As Double)
        '----------------------------------------------------------------
        'PURPOSE: Calculate the FChest of the shell pattern.
        '         Variation from standard numbers is only allowed for sportswear
        '----------------------------------------------------------------

        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction

        'Always use hip circumference for the purpose of deciding which chest measurement
        'is being used.
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        ' Front and back each take the larger of the chest and hip quarters, so afterwards chest
        ' and hip widths are equal. Chest 40 + 4 against hip 38 + 2 sets both to 11.
        If FHip > FChest Then

            'This is a case of full hips and a narrow chest
            FChest = FHip
            BChest = BHip

        ElseIf FChest > FHip Then

            'This is a case of narrow hips and a full chest
            FHip = FChest
            BHip = BChest

        Else

            'This is a case where the hips and chest circumference are equal
            FChest = FHip
            BChest = BHip
        End If

        'This is an alteration to shift the front of the chest out or in
        If udtSetting.SideArmPoint > 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest + Math.Abs(udtSetting.SideArmPoint)
        End If

        ' This writes the module-level FHip and BHip along with the gd globals. SideHipPoint is
        ' not applied in this routine.
        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub


    Friend Sub GetChest(ByRef FChest As Double, ByRef BChest As Double)
        '----------------------------------------------------------------
        'PURPOSE: Calculate the FChest of the shell pattern.
        '         Variation from standard numbers is only allowed for sportswear
        '----------------------------------------------------------------
        Dim Pitch As Double

        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction

        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction

        'Always use hip circumference for the purpose of deciding which chest measurement
        'is being used.
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction

        If udtStyle.WaistFit = 3 Then
            If FHip > FChest Then

                'This is a case of full hips and a narrow chest
                FChest = FHip
                BChest = BHip

            ElseIf FChest > FHip Then

                'This is a case of narrow hips and a full chest
                FHip = FChest
                BHip = BChest

            Else

                'This is a case where the hips and chest circumference are equal
                FChest = FHip
                BChest = BHip
            End If

        Else
            ' Outside WaistFit 3, the back is set from underbust + 4 and the front takes the
            ' surplus. Neither BChest nor Pitch is multiplied by StretchReduction. With chest 38,
            ' underbust 30 and ease 2: BChest is 9, Pitch is 10 - 9 = 1, and FChest is 11.
            BChest = (udtMeas.UnderBust + 4.0# + udtSetting.ChestEase) / 4
            Pitch = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - BChest
            ' If the underbust-based back is wider than a quarter of the chest, Pitch is held at 0
            ' so the front is never narrowed.
            If (Pitch < 0) Then Pitch = 0
            FChest = FChest + Pitch
        End If

        'This is an alteration to shift the front of the chest out or in
        If udtSetting.SideArmPoint > 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest + Math.Abs(udtSetting.SideArmPoint)
        End If

        If udtSetting.SideHipPoint > 0 Then
            FHip = FHip + udtSetting.SideHipPoint
            BHip = BHip - udtSetting.SideHipPoint
        ElseIf udtSetting.SideHipPoint < 0 Then
            FHip = FHip + udtSetting.SideHipPoint
            BHip = BHip + Math.Abs(udtSetting.SideHipPoint)
        End If

        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub

    Friend Sub GetWaist(ByRef FWaist As Double, ByRef BWaist As Double)
        '----------------------------------------------------------------
        'PURPOSE: Calculate the FWaist of the shell pattern.
        '----------------------------------------------------------------

        FWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction
        BWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction
        ' Only half of SideWaistPoint moves between front and back, whereas chest and hip shifts
        ' move the full amount.
        If udtSetting.SideWaistPoint > 0 Then
            FWaist = FWaist + udtSetting.SideWaistPoint / 2
            BWaist = BWaist - udtSetting.SideWaistPoint / 2
        ElseIf udtSetting.SideWaistPoint < 0 Then
            FWaist = FWaist + udtSetting.SideWaistPoint / 2
            BWaist = BWaist + Math.Abs(udtSetting.SideWaistPoint / 2)
        End If

        Select Case udtStyle.WaistFit
            Case 3
                ' GetChest and GetHip overwrite the module-level chest and hip fields and their gd
                ' globals. The dart widths below are taken from the hip before the values are
                ' equalised again.
                Call GetChest(FChest, BChest)
                Call GetHip(FHip, BHip)
                FWDart = GetFrontDartWidth(FWaist, FHip)
                BWDart = GetBackDartWidth(BWaist, BHip)
                ' GetHip has already applied side shifts after its own equalising, so this pass
                ' sets chest and hip equal once more.
                If FHip > FChest Then

                    'This is a case of full hips and a narrow chest
                    FChest = FHip
                    BChest = BHip

                ElseIf FChest > FHip Then

                    'This is a case of narrow hips and a full chest
                    FHip = FChest
                    BHip = BChest

                Else

                    'This is a case where the hips and chest circumference are equal
                    FChest = FHip
                    BChest = BHip
                End If

                gdFrontWaist = FChest - FWDart
                gdBackWaist = BChest - BWDart

            Case Else

                gdFrontWaist = FWaist
                gdBackWaist = BWaist

        End Select
    End Sub

    Friend Sub GetHip(ByRef FHip As Double, ByRef BHip As Double)
        '----------------------------------------------------------------
        'PURPOSE: Calculate the FHip of the shell pattern.
        '         Variation from standard numbers is only allowed for sportswear
        '----------------------------------------------------------------
        Dim Pitch As Double


        ' Apart from the hip, this sub recomputes and stores the front and back chest exactly as
        ' GetChest does, replacing any chest value set earlier.
        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction

        'Always use hip circumference for the purpose of deciding which chest measurement
        'is being used.
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction


        If udtStyle.WaistFit = 3 Then
            If FHip > FChest Then

                'This is a case of full hips and a narrow chest
                FChest = FHip
                BChest = BHip

            ElseIf FChest > FHip Then

                'This is a case of narrow hips and a full chest
                FHip = FChest
                BHip = BChest

            Else

                'This is a case where the hips and chest circumference are equal
                FChest = FHip
                BChest = BHip
            End If
        Else

            BChest = (udtMeas.UnderBust + 4.0# + udtSetting.ChestEase) / 4
            Pitch = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - BChest
            If Pitch < 0 Then Pitch = 0
            FChest = FChest + Pitch
        End If

        'This is an alteration to shift the front of the chest out or in
        If udtSetting.SideArmPoint = 0 Then
            'DO NOTHING
        ElseIf udtSetting.SideArmPoint > 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest + Math.Abs(udtSetting.SideArmPoint)
        End If

        If udtSetting.SideHipPoint = 0 Then
            'DO NOTHING
        ElseIf udtSetting.SideHipPoint > 0 Then
            FHip = FHip + udtSetting.SideHipPoint
            BHip = BHip - udtSetting.SideHipPoint
        ElseIf udtSetting.SideHipPoint < 0 Then
            FHip = FHip + udtSetting.SideHipPoint
            BHip = BHip + Math.Abs(udtSetting.SideHipPoint)
        End If

        gdFrontChest = FChest
        gdBackChest = BChest

        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub

    Friend Function CalcSheathBackSideseam() As Double
        '------------------------------------------------------------------
        'PURPOSE: Measure the sheath back waist, hip, and chest lines
        '         of sports and sheath dresses.
        '------------------------------------------------------------------
        Dim Pitch As Double
        Dim ChestCir As Double
        Dim WaistEase As Double
        Dim HipEase As Double
        Dim ChestEase As Double
        Dim ExtraLength As Double

        'Set and find preliminary points
        ChestEase = udtSetting.ChestEase
        WaistEase = udtSetting.WaistEase
        HipEase = udtSetting.HipEase
        Depth = udtMeas.Cb / 2

        '******************************CALCULATE CHEST**************************************
        BChest = (udtMeas.UnderBust + 4.0# + ChestEase) / 4
        Pitch = ((udtMeas.ChestCir + ChestEase) / 4) - BChest
        If Pitch < 0 Then Pitch = 0
        FChest = ((udtMeas.ChestCir + ChestEase) / 4) + Pitch

        '********************************CALCULATE WAIST********************************
        FWaist = ((udtMeas.WaistCir + WaistEase) / 4) + 0.375
        BWaist = ((udtMeas.WaistCir + WaistEase) / 4) - 0.375

        '**********************CALCULATE HIP*********************************************
        FHip = ((udtMeas.HipCir + HipEase) / 4) + 0.5
        BHip = ((udtMeas.HipCir + HipEase) / 4) - 0.5

        '**********************************************************************************
        ChestCir = (udtMeas.ChestCir + ChestEase) / 2

        '***********************CALCULATE LENGTH*********************************************
        Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 2.5 / 4

        Fb = Cb + 1

        '*********************CALCULATE SHOULDER*********************************************
        Bsw = udtMeas.BWidth / 2
        Blade = Bsw - 0.5
        ' A neck circumference of 15 gives ((16 / 2) - 1) / 2 = 3.5.
        Neck = ((udtMeas.NeckCir + 1) / 2 - 1) / 2
        ' This is the vertical leg of a right triangle whose hypotenuse is gdBSlope and whose
        ' horizontal leg is half the back width. A slope of 17 with a width of 16 gives sqrt(289 -
        ' 64) = 15. Math.Sqrt returns NaN if half the width exceeds gdBSlope.
        BShHt = Math.Sqrt((gdBSlope ^ 2 - (udtMeas.BWidth / 2) ^ 2))

        ExtraLength = BShHt - 3.5
        ' This sits 30% of the way up from Depth to shoulder height. BShHt 15 with Depth 8 gives
        ' 15 - 4.9 = 10.1.
        BladeLevel2 = BShHt - ((BShHt - Depth) * 0.7)

        '**********************CALCULATE NECKLINE*******************************************
        BShldNeck.X = ChestCir - (Neck - 0.25)
        BShldNeck.Y = Fb

        '**********************CALCULATE SHOULDERLINE****************************************
        BShldArm.X = ChestCir - Bsw
        BShldArm.Y = BShHt

        ' BWaistDart is whatever CalcWaistDartAngle last stored, or 0 if it has not run.
        FSideWaist.X = -(ChestCir - BWaistDart - BWaist)
        FSideWaist.Y = Depth + 1 - udtMeas.Cb / 2

        FArmDepth.X = -(ChestCir - BChest)
        FArmDepth.Y = Depth

        gdpBShldPt.X = -(ChestCir - Bsw)
        gdpBShldPt.Y = BShHt

        '******************************************************************************
        ' Find waist intersection
        '******************************************************************************

        LegLength = LINELENGTH(FArmDepth, FSideWaist)
        LinePt(FSideWaist, FArmDepth, LegLength, gdRAngle, P1)
        dpP0.X = -(ChestCir - (BHip - 1.5)) : dpP0.Y = 0  'Hip extension for skirts and sheath
        dpP1.X = -ChestCir : dpP1.Y = 0

        'Minor correction for faulty intersection
        FindInt(dpP0, dpP1, P1, FSideWaist, P0)  'POSSIBLE
        ' An intersection that falls past -ChestCir gets exactly one retry, with the guide point
        ' raised by 0.1.
        If P0.X < dpP1.X Then
            P1.Y = P1.Y + 0.1
            FindInt(dpP0, dpP1, P1, FSideWaist, P0)
        End If

        '******************************************************************************
        ' Calculate armscye angle from waist for sports wear and sheath dresses
        '******************************************************************************
        'Find intersection of a 3/8 line halfway between blade and shoulder and
        'a 1/2 vertical line drawn thru blade level point at chest&Armdrop_fullness()
        dpP0.X = -(ChestCir - Blade) : dpP0.Y = BladeLevel2 - udtSetting.Armdrop
        dAngle = CalcAngle(dpP0, FSideWaist, P0)
        dAngle = dAngle / 2

        '******************************************************************************
        ' Find bust point adjusting for level difference Only affects position of
        ' dart point.
        '******************************************************************************
        dpP0.X = -(ChestCir - Blade) : dpP0.Y = BladeLevel2 - udtSetting.Armdrop
        LegLength = LINELENGTH(dpP0, FArmDepth)
        ' This rotation runs only when BChest is greater than BHip - 1.5, that is, when the chest
        ' side point lies outside the hip extension point.
        If Not (-(ChestCir - (BHip - 1.5)) >= FArmDepth.X) Then
            LinePt(dpP0, FArmDepth, LegLength, -dAngle, FArmDepth)
        End If

        dpP0.X = -(ChestCir - (BHip - 1.5)) : dpP0.Y = 0  'Hip extension for skirts and sheath is 1 1/2"
        ' The returned length runs from the back arm depth to the hip extension point on the waist
        ' line at Y = 0.
        CalcSheathBackSideseam = LINELENGTH(FArmDepth, dpP0)
    End Function

    Friend Sub CalcSheathSideBustDart(ByRef DartPoint As Point2d, ByRef SideTop As Point2d, ByRef SideBottom As Point2d, ByRef FSideWaist As Point2d, ByRef FArmDepth As Point2d, ByRef SideDartCenter As Point2d, ByRef SideDartPt As Point2d)
        Dim LpLengths As Double
        Dim FDartAngle As Double
        Dim SewDartAngle As Double
        Dim dummy As Double
        Dim SideWaistToBust As Double
        Dim OverrideAngle As Double
        Dim ChestPt As Point2d
        '---------------------------------------------------------------------
        'PURPOSE: This procedure produces tops of side bust darts for
        '         front of sheath and sport patterns.
        '---------------------------------------------------------------------
        'The points within this array will be adjusted for position in later procedures
        'This procedure is also used for the back of a bodysuit or leotard

        'Preliminary settings
        Call BustCupAdjustment(BustAdj)
        Call GetChest(FChest, BChest)
        ' dummy receives the front waist width from GetWaist. It is still holding that width when
        ' the LocatePtArc call below passes dummy - Cwd.
        Call GetWaist(dummy, BWaist)
        ' GetHip also rewrites the module-level FChest, BChest and the gd chest globals. Because
        ' it runs last, its chest values are the ones used from here on.
        Call GetHip(FHip, BHip)

        '**********************CALCULATE FRONT CHEST*****************************************
        FSw = udtMeas.FWidth / 2
        Chest = FSw - 0.25 + udtSetting.FChestWidth

        Depth = udtMeas.Cf / 3 * 2 'Two thirds

        '**********************CALCULATE BUST**********************************************
        SideWaistToBust = Depth + 1 - udtMeas.Cb / 2

        DartPoint.X = -udtSetting.DartPtHorz
        DartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj

        '******************************************************************************
        ' Find waist position Makes visual sense to calculate the waist point
        ' Without first twisting the dart.
        '******************************************************************************
        Cwd = CWDart(udtMeas.WaistCir + udtSetting.WaistEase)

        ' Find front/back waist dart widths
        BWDart = GetSheathBackDartWidth() 'ChestCir - WaistCir
        FSideWaist.X = gdBodyWidth - BWaist - BWDart
        FSideWaist.Y = SideWaistToBust - 0.375
        ' Front chest point at side
        ChestPt.X = -Chest
        ChestPt.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + BustAdj * 2
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth

        '******************************************************************************
        ' Twist each dart into the waist line
        '******************************************************************************

        ' Center dart on dartpoint
        FSideWaist.X = -FSideWaist.X
        FSideWaist.Y = FSideWaist.Y
        ' This call reassigns the module-level Depth, BodyWidth, BChest, FChest, FWaist, BWaist,
        ' Cwd and DartLength. From here on, Cwd holds the value set inside CalcWaistDartAngle, not
        ' the CWDart result from above.
        Call CalcWaistDartAngle(WaistLeftDart, WaistRightDart, FDartAngle)
        FDartAngle = FDartAngle / 2  'POSSIBLE

        'Twist side dart into waist
        'Twist dart to waist
        dpP1.X = FSideWaist.X + 0.25 : dpP1.Y = FSideWaist.Y
        ' The waist point is moved by the front waist width less Cwd, measured from WaistLeftDart.
        LocatePtArc(WaistLeftDart, dpP1, FSideWaist, dummy - Cwd, FSideWaist)

        '  Calculate bust point and dart legs in a normal position.
        ' Depth of front waist dart
        dpP1.X = DartPoint.X - 1.0# : dpP1.Y = DartPoint.Y
        ' The guide point 1 inch left of DartPoint makes a horizontal line through the bust point.
        ' SideTop is where that line crosses the side seam.
        FindInt(FArmDepth, FSideWaist, DartPoint, dpP1, SideTop)
        ' Front waist dart width
        DartLength = LINELENGTH(DartPoint, SideTop)

        ' SideBottom, WaistLeftDart and FSideWaist are all turned by the same half angle around
        ' DartPoint, which swings the waist dart into the side.
        Call LinePt(DartPoint, SideTop, DartLength, FDartAngle, SideBottom)
        LegLength = LINELENGTH(WaistLeftDart, DartPoint)
        Call LinePt(DartPoint, WaistLeftDart, LegLength, FDartAngle, WaistLeftDart)
        LegLength = LINELENGTH(FSideWaist, DartPoint)
        Call LinePt(DartPoint, FSideWaist, LegLength, FDartAngle, FSideWaist)

        ' The cup adjustment raises the top leg by 2 × BustAdj and lengthens both legs by BustAdj
        ' / 2. BustAdj 0.375 gives a 0.75 rise and 0.1875 extra length.
        SideTop.Y = SideTop.Y + BustAdj * 2
        Call Locate(DartPoint, SideTop, DartLength + BustAdj / 2, SideTop)

        Call Locate(DartPoint, SideBottom, DartLength + BustAdj / 2, SideBottom)

        '******************************************************************************
        ' Twist true dart on bust point
        '******************************************************************************
        Select Case udtStyle.FDarts
            Case 2
                SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                If SideBottomLength < 2.0# Then
                    ' The lower leg moves to within 2 inches of the side waist, or to half the
                    ' distance when that is less than 2. A distance of 3 becomes 2, and 1.5
                    ' becomes 0.75.
                    Distance = SideBottomLength / 2
                Else
                    Distance = 2.0#
                End If
                SewDartAngle = CalcAngle(DartPoint, SideTop, SideBottom)
                Call Locate(FSideWaist, SideBottom, Distance, SideBottom)
                LegLength = LINELENGTH(SideBottom, DartPoint)
                ' The top leg is rebuilt from the moved lower leg at the same sewing angle, so the
                ' dart width does not change.
                Call LinePt(DartPoint, SideBottom, LegLength, -SewDartAngle, SideTop)
        End Select
        '*******************************************************************************
        '
        SideBottom.Y = SideBottom.Y - FSideWaist.Y

        'Extend waist point to hip width
        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = 0

        'find angle between chest/waist dart segments
        dAngle = CalcAngle(DartPoint, SideTop, SideBottom)
        ' The arm depth is raised by the same 2 × BustAdj as the top leg, then turned by the dart
        ' angle. This gives the line the lower leg is intersected with.
        dpP0.X = FArmDepth.X : dpP0.Y = FArmDepth.Y + BustAdj * 2
        LegLength = LINELENGTH(dpP0, DartPoint)
        LinePt(DartPoint, dpP0, LegLength, dAngle, P0)

        FindInt(DartPoint, SideBottom, P0, FSideWaist, SideBottom)

        If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X

        If udtSetting.DartOverride <> 0 Then
            ' DartOverride is doubled before conversion. The same OverrideAngle is reused below to
            ' move FArmDepth, so both stay in step.
            OverrideAngle = INCHtoRAD(DartPoint, ChestPt, CDbl(udtSetting.DartOverride * 2))
            LegLength = LINELENGTH(DartPoint, SideTop)
            Call LinePt(DartPoint, SideTop, LegLength, -OverrideAngle, SideTop)
        End If

        'SVM:C085
        'Do not allow the waist point side dart leg to exceed the top dart leg
        'This problem occurs when the waistline is greatly reduced AND the waist is
        'marked as hip fitted instead of adjusted.
        LegLength = LINELENGTH(DartPoint, SideBottom)
        Locate(DartPoint, SideTop, LegLength, SideTop)
        LpLengths = LINELENGTH(FArmDepth, SideTop)

        SideBottomLength = LINELENGTH(SideBottom, FSideWaist)

        'If the dart witdth is too small at the dartpoint
        If SideBottomLength < 2.5 Then
            SewDartAngle = CalcAngle(DartPoint, SideTop, SideBottom)
            LegLength = LINELENGTH(DartPoint, SideTop)
            Call LinePt(DartPoint, SideTop, LegLength, -SewDartAngle / 4, SideTop)
            LegLength = LINELENGTH(DartPoint, SideBottom)
            Call LinePt(DartPoint, SideBottom, LegLength, -SewDartAngle / 4, SideBottom)
        End If
        '******************************************************************************
        ' Find Center of true dart
        '******************************************************************************
        LocateMid(SideTop, SideBottom, SideDartCenter)
        dAngle = CalcAngle(SideBottom, DartPoint, FSideWaist)
        LegLength = LINELENGTH(DartPoint, SideBottom)
        ' P4 lies on the lower leg turned by pi minus the leg-to-waist angle. Where it meets the
        ' centre line gives the dart centre on the folded seam.
        LinePt(SideBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, P4)
        FindInt(DartPoint, SideDartCenter, SideBottom, P4, SideDartCenter)
        ' The sewn dart point is placed UFDartLength from the bust point toward that centre.
        Locate(DartPoint, SideDartCenter, udtSetting.UFDartLength, SideDartPt)

        '******************************************************************************
        ' Twist back into position
        '******************************************************************************
        Locate(FArmDepth, SideTop, udtSetting.Armdrop, FArmDepth)
        If udtSetting.DartOverride <> 0 Then
            LegLength = LINELENGTH(DartPoint, FArmDepth)
            LinePt(DartPoint, FArmDepth, LegLength, -OverrideAngle, FArmDepth)
        End If
        '******************************************************************************
    End Sub

    Friend Sub CalcBackArmDepth(ByVal gdFSideseamLength As Double, ByVal BSideWaist As Point2d, ByRef BArmDepth As Point2d)
        '**********************************************************************
        'PURPOSE: Find back sideseam length
        '         Measure front side and back side from armdepth to waistline
        '**********************************************************************
        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y
    End Sub


    Friend Sub MeasureFrontWaistline(ByRef CfNeck As Point2d, ByRef CfHem As Point2d, ByRef FArmDepth As Point2d, ByRef SideHem As Point2d)
        '******************************************************************************
        ' Find front center level increase at waistline
        '******************************************************************************
        Call Locate(CfNeck, CfHem, CfNeck.Y, P0)
        dpP0.X = P0.X - 1.0# : dpP0.Y = P0.Y
        Call FindInt(dpP0, P0, FArmDepth, SideHem, Int1)
        gdFWaistLength = LINELENGTH(P0, Int1)
    End Sub

    Friend Sub MeasureBackWaistline(ByRef CbNeck As Point2d, ByRef CbHem As Point2d, ByRef gdpBArmDepth As Point2d, ByRef BSideHem As Point2d)
        '******************************************************************************
        ' Find back center level increase at waistline
        '******************************************************************************
        Call Locate(CbNeck, CbHem, CbNeck.Y, P0)
        dpP0.X = P0.X + 1.0# : dpP0.Y = P0.Y
        Call FindInt(dpP0, P0, gdpBArmDepth, BSideHem, Int1)
        gdBWaistLength = LINELENGTH(P0, Int1)
    End Sub

    Friend Sub GetFrontDartPoint(ByRef FUDartPoint As Point2d, ByRef FLDartPoint As Point2d)
        '----------------------------------------------------------------------------
        'PURPOSE: Set the initial upper and lower dart point based on the
        '         preliminary dart points set by the form user.
        '----------------------------------------------------------------------------
        Dim BustAdj As Double

        'Assume: FUDartPoint is the standard point expressed from the center front
        ' and FLDartPoint is the standard length below the FUDartPoint.
        Call BustCupAdjustment(BustAdj)    ' DETERMINE CUP SIZE IF NECCESARY
        ' Side 0 drafts to the left with negative X and side 1 mirrors it. Any other value leaves
        ' both points unchanged.
        Select Case giFBodySide
            Case 0
                FUDartPoint.X = -udtSetting.DartPtHorz
                ' The upper point sits UFDartLength below the bust level, and the lower point sits
                ' LFDartLength below the waist.
                FUDartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj - udtSetting.UFDartLength
                FLDartPoint.X = FUDartPoint.X
                FLDartPoint.Y = -udtSetting.LFDartLength
            Case 1
                FUDartPoint.X = udtSetting.DartPtHorz
                FUDartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj - udtSetting.UFDartLength
                FLDartPoint.X = FUDartPoint.X
                FLDartPoint.Y = -udtSetting.LFDartLength
        End Select
    End Sub

    Friend Sub GetFrontBraDartPoint(ByRef FUDartPoint As Point2d)
        '----------------------------------------------------------------------------
        'PURPOSE: Set the initial upper and lower dart point based on the
        '         preliminary dart points set by the form user.
        '----------------------------------------------------------------------------
        Dim BustAdj As Double

        'Assume: FUDartPoint is the standard point expressed from the center front
        ' and FLDartPoint is the standard length below the FUDartPoint.
        Call BustCupAdjustment(BustAdj)    ' DETERMINE CUP SIZE IF NECCESARY
        FUDartPoint.X = -udtMeas.BraBustPt
        FUDartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj
    End Sub

    Friend Sub GetBackDartPoint(ByRef BUDartPoint As Point2d, ByRef BLDartPoint As Point2d)
        '----------------------------------------------------------------------------
        'PURPOSE: Set the initial upper and lower dart point based on the
        '         preliminary dart points set by the form user.
        '----------------------------------------------------------------------------
        Dim FWaist As Double
        Dim BWaist As Double
        Dim FHip As Double
        Dim BHip As Double
        Dim BDartSpace As Double
        Dim Cb As Double
        Dim Depth As Double

        'Assume: BUDartPoint is the standard point expressed from the center BACK
        ' and BLDartPoint is the standard length below the BUDartPoint.

        FWaist = 0
        Call GetWaist(FWaist, BWaist)

        FHip = 0
        Call GetHip(FHip, BHip)
        Depth = udtMeas.Cb / 2
        ' Depth is Cb / 2, so this is always 1, and the upper point is Cb / 2 - 1 - UBDartLength.
        Cb = Depth + 1 - udtMeas.Cb / 2

        ' Calculate back waist dart widths
        BDartSpace = (BHip - 0.75 - BWaist) / udtStyle.NumBTorsoDarts
        BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition - BDartSpace / 2)
        BUDartPoint.Y = Depth - Cb - udtSetting.UBDartLength
        BLDartPoint.X = BUDartPoint.X
        BLDartPoint.Y = -udtSetting.LBDartLength

        gdBWaistLength = gdBWaistLength
    End Sub

    Friend Sub GetFrontSideWaist(ByVal FChest As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As Point2d)
        ' FWDart is module-level. It is cleared here and set only when there are front darts.
        FWDart = 0
        If udtStyle.NumFTorsoDarts > 0 Then
            FWDart = GetFrontDartWidth(FWaist, FHip)
        End If
        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.NumFTorsoDarts > 0 Then
                    FSideWaist.X = -(FHip - 0.75)
                Else
                    FSideWaist.X = -FWaist
                End If
                gdFrontWaist = FWaist
            Case 2
                FSideWaist.X = -(FHip - 0.75)
                gdFrontWaist = FHip - 0.75 - FWDart
            Case 3
                Select Case giGarmentType
                    Case 6, 8
                        FSideWaist.X = -FHip
                        gdFrontWaist = FHip
                    Case Else
                        FSideWaist.X = -FChest
                        gdFrontWaist = FChest - FWDart
                End Select
        End Select
        ' Bodysuit and leotard always use the waist width, overriding the WaistFit choice. A
        ' WaistFit outside 1 to 3 leaves X and gdFrontWaist untouched.
        If udtStyleText.UStyle = "Bodysuit" Or udtStyleText.UStyle = "Leotard" Then
            FSideWaist.X = -FWaist
        End If
        FSideWaist.Y = 0
    End Sub

    Friend Sub GetBackSideWaist(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As Point2d)
        Dim BWDart As Double

        BWDart = 0
        If udtStyle.NumBTorsoDarts > 0 Then
            BWDart = GetBackDartWidth(BWaist, BHip)
        End If
        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.NumBTorsoDarts > 0 Then
                    ' Back widths are measured in from -gdBodyWidth. With gdBodyWidth 20 and BHip
                    ' 10, this gives -(20 - 9.25) = -10.75.
                    BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                Else
                    BSideWaist.X = -(gdBodyWidth - BWaist)
                End If
                gdBackWaist = BWaist
            Case 2
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                gdBackWaist = BHip - 0.75 - BWDart
            Case 3
                Select Case giGarmentType
                    Case 6, 8
                        BSideWaist.X = -(gdBodyWidth - BHip)
                        gdBackWaist = BHip
                    Case Else
                        BSideWaist.X = -(gdBodyWidth - BChest)
                        gdBackWaist = BChest - BWDart
                End Select
        End Select
        If udtStyleText.UStyle = "Bodysuit" Or udtStyleText.UStyle = "Leotard" Then
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If
        BSideWaist.Y = 0
    End Sub

    '*********************************************************************
    'The following three procedures need to be checked to make sure
    'they are not the cause of critical problems for the pant pattern making.
    '*********************************************************************
    Friend Sub GetSkirtFrontSideWaist(ByVal FChest As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As Point2d)
        FArmDepth.X = -FChest
        FArmDepth.Y = udtMeas.Cb / 2
        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.ULength = 3 Then
                    FSideWaist.X = -FWaist
                ElseIf udtStyle.FDarts > 0 Then
                    ' Skirts take 1.5 off the hip quarter at the side waist, compared with 0.75
                    ' for bodices.
                    FSideWaist.X = -(FHip - 1.5)
                Else
                    FSideWaist.X = -FWaist
                End If

            Case 2
                FSideWaist.X = -(FHip - 1.5)

            Case 3
                FSideWaist.X = -FChest
        End Select
        FSideWaist.Y = 0
    End Sub

    Friend Sub GetSkirtBackSideWaist(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As Point2d)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cb / 2
        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.ULength = 3 Then
                    BSideWaist.X = -(gdBodyWidth - BWaist)

                ElseIf udtStyle.BDarts > 0 Then
                    BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))

                Else
                    BSideWaist.X = -(gdBodyWidth - BWaist)

                End If

            Case 2
                BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))

            Case 3
                BSideWaist.X = -(gdBodyWidth - BChest)
        End Select
        BSideWaist.Y = 0
    End Sub
    Friend Sub TrueSideDartEnd(ByRef SideDartCenter As Point2d, ByRef SideDartPt As Point2d, _
                                ByRef SideTop As Point2d, ByRef SideBottom As Point2d)
        '******************************************************************************
        ' Add side dart
        '******************************************************************************
        '   DISPLAY DART CENTER
        Call DrawDartCenter(SideDartCenter, SideDartPt)

        '   DISPLAY SIDE DART EDGES
        Call AddLineBP(SideTop, SideDartCenter)
        Call AddLineBP(SideBottom, SideDartCenter)

    End Sub
    Friend Sub TrueDartEnd(ByRef DartTop As Point2d, ByRef DartBottom As Point2d, ByRef IntPt As Point2d, _
                                ByRef DartPoint As Point2d, ByRef DartPt As Point2d)
        Dim P2 As Point2d
        '******************************************************************************
        ' Add side dart
        '******************************************************************************
        '   FIND LENGTH OF THE DART LINES AND LOCATE THE CRITICAL POINTS
        Call LocateMid(DartTop, DartBottom, P2)
        ' ALSO FIND THE ANGLE OF THE SIDE DART

        If udtStyle.FDarts = 7 Then
            ' Style 7 uses the fixed gdRAngle instead of the measured angle at the dart bottom.
            dAngle = gdRAngle
        Else
            dAngle = CalcAngle(DartBottom, DartPoint, IntPt)
        End If

        ' SET P2 ON THE WAIST LINE AND LOCATE P4 1/4 INSDE PI/2 FROM WAIST POINT
        '   FIND DART CENTER ON WAIST LINE
        LegLength = LINELENGTH(DartPoint, DartBottom)
        ' The dart bottom leg turned by pi minus the angle meets the centre line where the folded
        ' dart ends on the seam.
        LinePt(DartBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, P4)

        FindInt(DartPoint, P2, DartBottom, P4, P2)

        Locate(DartPoint, P2, udtSetting.UFDartLength, DartPt)

        '   DISPLAY DART CENTER
        Call DrawDartCenter(P2, DartPt)

        '   DISPLAY SIDE DART EDGES
        Call AddLineBP(DartTop, P2)
        Call AddLineBP(DartBottom, P2)
    End Sub

    Friend Function CWDart(ByVal WaistCir As Double) As Double
        '******************************************************************************
        ' Dart_location is approximately equal to half of the dart width shown on 1949 standards
        '******************************************************************************
        CWDart = 0

        If WaistCir = 0 Then CWDart = 0
        ' Because this test follows the zero test, a waist of 0 or less also gets 1.625. Each
        ' upper bound is inclusive, and 30 gives 2.75.
        If WaistCir <= 17.5 Then CWDart = 1.625
        If WaistCir > 17.5 And WaistCir <= 19.0# Then CWDart = 1.75
        If WaistCir > 19.0# And WaistCir <= 21.5 Then CWDart = 1.875
        If WaistCir > 21.5 And WaistCir <= 22.5 Then CWDart = 2.0#
        If WaistCir > 22.5 And WaistCir <= 23.5 Then CWDart = 2.125
        If WaistCir > 23.5 And WaistCir <= 24.5 Then CWDart = 2.25
        If WaistCir > 24.5 And WaistCir <= 25.5 Then CWDart = 2.375
        If WaistCir > 25.5 And WaistCir <= 26.5 Then CWDart = 2.5

        If WaistCir > 26.5 And WaistCir <= 28.5 Then CWDart = 2.625
        If WaistCir > 28.5 And WaistCir <= 30.5 Then CWDart = 2.75

        If WaistCir > 30.5 And WaistCir <= 32.5 Then CWDart = 2.875
        If WaistCir > 32.5 And WaistCir <= 34.5 Then CWDart = 3.0#
        If WaistCir > 34.5 And WaistCir <= 36.5 Then CWDart = 3.125
        If WaistCir > 36.5 And WaistCir <= 38.5 Then CWDart = 3.25
        If WaistCir > 38.5 And WaistCir <= 40.5 Then CWDart = 3.375
        If WaistCir > 40.5 And WaistCir <= 42.5 Then CWDart = 3.5
        If WaistCir > 42.5 And WaistCir <= 44.5 Then CWDart = 3.625
        If WaistCir > 44.5 And WaistCir <= 46.5 Then CWDart = 3.75
        If WaistCir > 46.5 And WaistCir <= 48.5 Then CWDart = 3.875
        If WaistCir > 48.5 And WaistCir <= 50.5 Then CWDart = 4.0#
        If WaistCir > 50.5 And WaistCir <= 52.5 Then CWDart = 4.125
        If WaistCir > 52.5 And WaistCir <= 54.5 Then CWDart = 4.25
        If WaistCir > 54.5 And WaistCir <= 56.5 Then CWDart = 4.375
        If WaistCir > 56.5 And WaistCir <= 58.5 Then CWDart = 4.5
        If WaistCir > 58.5 Then CWDart = 4.625
        ' The result always stays at least 1/8 below BustPoint.
        If CWDart >= udtMeas.BustPoint Then
            CWDart = udtMeas.BustPoint - 0.125
        End If

    End Function

    Friend Function GetSheathBackDartWidth() As Double
        Dim dDiff As Double

        ' Each inch of chest over waist adds 1/16. A difference of 6.5 gives 0.625, and a negative
        ' difference matches no branch and returns 0.
        dDiff = udtMeas.ChestCir - udtMeas.WaistCir
        If dDiff = 0 Then
            GetSheathBackDartWidth = 0.125
        ElseIf dDiff > 0 And dDiff <= 1 Then
            GetSheathBackDartWidth = 0.25
        ElseIf dDiff > 1 And dDiff <= 2 Then
            GetSheathBackDartWidth = 0.3125
        ElseIf dDiff > 2 And dDiff <= 3 Then
            GetSheathBackDartWidth = 0.375
        ElseIf dDiff > 3 And dDiff <= 4 Then
            GetSheathBackDartWidth = 0.4375
        ElseIf dDiff > 4 And dDiff <= 5 Then
            GetSheathBackDartWidth = 0.5
        ElseIf dDiff > 5 And dDiff <= 6 Then
            GetSheathBackDartWidth = 0.5625
        ElseIf dDiff > 6 And dDiff <= 7 Then
            GetSheathBackDartWidth = 0.625
        ElseIf dDiff > 7 And dDiff <= 8 Then
            GetSheathBackDartWidth = 0.6875
        ElseIf dDiff > 8 And dDiff <= 9 Then
            GetSheathBackDartWidth = 0.75
        ElseIf dDiff > 9 And dDiff <= 10 Then
            GetSheathBackDartWidth = 0.8125
        ElseIf dDiff > 10 And dDiff <= 11 Then
            GetSheathBackDartWidth = 0.875
        ElseIf dDiff > 11 And dDiff <= 12 Then
            GetSheathBackDartWidth = 0.9375
        ElseIf dDiff > 12 And dDiff <= 13 Then
            GetSheathBackDartWidth = 1.0#
        ElseIf dDiff > 13 And dDiff <= 14 Then
            GetSheathBackDartWidth = 1.0625
        ElseIf dDiff > 14 And dDiff <= 15 Then
            GetSheathBackDartWidth = 1.125
        ElseIf dDiff > 15 Then
            GetSheathBackDartWidth = 1.1875
        End If
    End Function

    Friend Sub TrueBackShoulderDart()
        '----------------------------------------------------------------
        'PURPOSE: Calculate true shoulder dart on back shell pattern
        '----------------------------------------------------------------
        Dim MidShlth As Point2d
        '******************************************************************************
        ' Find intersection on center fold to fold dart into corect position.
        '******************************************************************************
        Call LocateMid(gdpRightBackDt, gdpLeftBackDt, MidShlth)
        ' Flag 1 sets the tip at the dart length. Every other value uses FacingWidth, so the dart
        ' ends at the facing edge.
        Select Case giComponentFlag
            Case 1
                Locate(MidShlth, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
            Case Else
                Locate(MidShlth, gdpBShoulderDtPt, udtSetting.FacingWidth, gdpBShoulderDtPt)
        End Select

        LocateMid(gdpLeftBackDt, gdpRightBackDt, P0)


        '******************************************************************************
        ' Find angle and construct dart
        '******************************************************************************
        dAngle = CalcAngle(gdpLeftBackDt, gdpBNeckPt, gdpBShoulderDtPt)
        LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
        ' P1 mirrors the shoulder tip across the neck-side leg. Int1, where that line meets the
        ' dart centre line, is the folded dart's edge point.
        LinePt(gdpLeftBackDt, gdpBShoulderDtPt, LegLength, 3.14159265358979 + dAngle, P1)
        FindInt(gdpBShoulderDtPt, P0, gdpLeftBackDt, P1, Int1)

        '******************************************************************************
        ' SHOW DART CENTER ON DART
        '******************************************************************************
        Call DrawDartCenter(gdpBShoulderDtPt, Int1)
        If giGarmentType = 1 Then
            ' In this case the right leg is matched to the left leg's length before both are drawn
            ' as dart legs.
            If udtStyle.BDarts = 2 Then
                LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
                Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
                Call DrawDartLeg(gdpLeftBackDt, Int1)
                Call DrawDartLeg(gdpRightBackDt, Int1)
            Else
                AddLineBP(gdpLeftBackDt, Int1)
                AddLineBP(gdpRightBackDt, Int1)
            End If
        Else
            AddLineBP(gdpLeftBackDt, Int1)
            AddLineBP(gdpRightBackDt, Int1)
        End If

    End Sub


    Friend Sub CalcBackArmscyeDarts()
        'Measure back acrrose first then measure between back and front
        'then add any addition easing to the back slightly for a smoother fit.

        'position dart 1/2 way between side seam and neckline measurements

        'Assume: Armscye dart is already true.
        'Armscye dart has already been rotated to fit back pattern
        Dim P2 As Point2d

        LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)

        ''Calculate the back shl difference and indicate that it is present and drop rule if requested
        'Measure back from FShlth allowing difference only in 0 or 3/8 sections
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        gdBShldDiff = BShLth - gdFShLth

        'Calculate the back shl difference
        If gdBShldDiff < 0.25 Then
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        Else

            gbBackShoulderDart = True
        End If


        '******************************************************************************
        ' Find angle between front of armscye and back of armcye
        '******************************************************************************
        If gbBackShoulderDart Then
            '******************************************************************************
            'TRANSFER EXTRA EASE TO FRONT ARMSCYE THIC CONTAINS THE DART INFO
            'Calculate the angle where extra shl is to be added
            '******************************************************************************
            dpP0.X = -gdBodyWidth : dpP0.Y = 0
            ' Here the tip is fixed at 3 inches from the mid shoulder, not at BShoulderDartLength.
            Locate(MidShlth, dpP0, 3.0#, gdpBShoulderDtPt)

            Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)


            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)
            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)

            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt) 'SVM:PLMCA 2006
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)
            '******************************************************************************
            ' Find new bust point based on new angle
            '******************************************************************************
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            ' Turning the shoulder point back by the dart angle moves the dart's fullness into the
            ' armscye.
            LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, -dAngle, gdpBShldPt)
            ' These two points are 1.5 apart vertically at the back chest width and set the
            ' armscye line the new left leg is found on.
            dpP0.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
            dpP0.Y = gdpBShldPt.Y - 5.0# + udtSetting.BChestLevel - udtSetting.Armdrop 'SVM:PLM2006
            dpP1.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
            dpP1.Y = gdpBShldPt.Y - 6.5 + udtSetting.BChestLevel - udtSetting.Armdrop

            '******************************************************************************
            ' Find new intersection Frpm Shldr with
            '******************************************************************************
            P0.X = 0.0# : P0.Y = gdpBShoulderDtPt.Y
            FindArcInt(gdpBShoulderDtPt, P0, gdpBShldPt, dpP0, dpP1, gdpLeftBackDt, P0, lReturnVal)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            ' The right leg is the new left leg turned by minus the same angle, so the dart keeps
            ' its width.
            LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, -dAngle, gdpRightBackDt)
            LocateMid(gdpLeftBackDt, gdpRightBackDt, P2)
            Call Locate(P2, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
        End If
    End Sub

End Module
