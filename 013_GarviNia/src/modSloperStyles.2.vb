' Draws sloper pieces into the active CAD drawing: a back bodice, a sleeve, and a front skirt
' followed by the back skirt. Each routine picks its own layer and reads measurements from udtMeas
' and style settings from udtShell, udtStyle and udtStyleText. It computes points that are mostly
' module-level variables shared with the rest of the module, emits lines and arcs through
' AddLineBP and AddArcBP, and then passes its layer to SeparatePieces or MoveSelectedPiece.
' SheathSloperBack stores the back armhole length in gdSloperBArmLength, which SleeveSloper reads
' along with gdSloperFArmLength, so the bodice must be drawn before the sleeve. Garment type codes
' in giGarmentType decide which dart legs, hip lines and hem extensions appear.
Partial Module modSloperStyles

    ''' <summary>
    ''' Back bodice outline with center back on x = -gdSloperBodyWidth, the waist on y = 0 and the
    ''' hip on y = -HipDepth. It has no Try block, so any exception reaches the caller.
    ''' </summary>
    Friend Sub SheathSloperBack()

        'This procedure creates a Sloper for a back bodice.

        gActiveCAD.SetLayer(-1, 196)
        gActiveCAD.SetColor(-1, colSloper)

        'Check Fin Length for DB5
        If udtShell.FinLength = 0 Then
            ' A zero finished length falls back to the knee depth. CInt rounds to the nearest
            ' integer, with halves going to the even neighbour, so 22.5 becomes 22.
            udtShell.FinLength = CInt(udtShell.KneeDepth)
        End If

        Call CalcSloperNeckline(Cb)
        Call CalcSloperNeckShoulderPoints(BustAdj)

        'Limit the depth of the bust
        Depth = SloperCf / 3 * 2

        ' CfTotalDepth equals the side-waist height Depth + 1 - Cb/2, so the upper dart tip works
        ' out to Cb/2 - 1 - UBDartLength whatever Depth is; with Cb 16 and UBDartLength 3 the tip
        ' sits at y = 4.
        Dim CfTotalDepth As Double = Depth + 1 - udtMeas.Cb / 2
        'Calculate the width for the waist dart
        Cwd = udtShell.BTorsoDartPosition
        Dim BDw As Double = GetBackDartWidth(BWaist, BHip)

        'Chest section
        BChest = (udtMeas.UnderBust + 4 + udtShell.ChestEase) / 4

        ' Extra chest width over the under-bust quarter: with chest 36, under-bust 30 and ease 2
        ' it is 38/4 - 36/4 = 0.5, and a negative difference is clamped to 0.
        ChestDiff = (udtMeas.ChestCir + udtShell.ChestEase) / 4 - BChest
        If ChestDiff < 0 Then ChestDiff = 0

        'Waist section
        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4

        'Hip section
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4

        ' Both branches amount to subtracting the signed SideArmPoint, so 0.5 narrows the chest
        ' quarter by 0.5, -0.5 widens it and zero leaves it unchanged. The hip adjustment below
        ' follows the same rule.
        If udtShell.SideArmPoint > 0 Then
            BChest -= udtShell.SideArmPoint
        ElseIf udtShell.SideArmPoint < 0 Then
            BChest += Math.Abs(udtShell.SideArmPoint)
        End If

        If udtShell.SideHipPoint > 0 Then
            BHip -= udtShell.SideHipPoint
        ElseIf udtShell.SideHipPoint < 0 Then
            BHip += Math.Abs(udtShell.SideHipPoint)
        End If

        'Back side waist point
        BSideWaist.X = -(gdSloperBodyWidth - BDw - BWaist)
        BSideWaist.Y = Depth + 1 - udtMeas.Cb / 2

        BSideHip.X = -(gdSloperBodyWidth - BHip)
        BSideHip.Y = -udtShell.HipDepth
        ' Dart width is the hip excess over the waist left after a 0.75 allowance, split between
        ' the darts when there are two, and never below 0.25. With BHip 10 and BWaist 7 one dart
        ' takes 2.25 and each of two takes 1.125; if the waist is not smaller than the hip, the
        ' 0.25 floor applies.
        Select Case udtShell.NumBTorsoDarts
            Case 2
                BDw = (BHip - 0.75 - BWaist) / 2
                If BDw < 0.25 Then BDw = 0.25
            Case Else
                BDw = (BHip - 0.75 - BWaist)
                If BDw < 0.25 Then BDw = 0.25
        End Select

        ' The dart centre sits BTorsoDartPosition + BDw/2 in from center back, and the waist legs
        ' below lie BDw/2 either side of it on y = 0.
        BUDartPoint.X = -(gdSloperBodyWidth - udtShell.BTorsoDartPosition - BDw / 2)
        BUDartPoint.Y = Depth - CfTotalDepth - udtShell.UBDartLength
        BLDartPoint.X = BUDartPoint.X
        ' The lower dart tip sits LBDartLength below the waist on the same vertical as the upper
        ' tip.
        BLDartPoint.Y = -udtShell.LBDartLength

        WaistLeftDart.X = BUDartPoint.X - BDw / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BDw / 2
        WaistRightDart.Y = 0

        'Center Back at Neckline
        CbAtNeck = Cb - udtShell.BNeckDepth

        'Calc back ArmScye bottom
        'Chest is divided by 4 ... actually 1/2 ... so the sloper is on 1/2 the girth
        BArmDepth.X = -(gdSloperBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' The side waist is reset here to the hip quarter less 0.75, measured from gdBodyWidth on
        ' the waist line; the side seam, hip curve and waist line below all use this position.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        Call CalcSloperBackArmDepth(dSloperFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)

        ' The armhole is built from three guide points. UarmMid is 0.125 in and 0.75 below the
        ' shoulder point. ArmscyeTop is halfway between shoulder height and underarm depth,
        ' shifted by BChestWidth and BChestLevel. LArmMid is 0.25 below ArmscyeTop.
        UarmMid.X = SloperBShoulderPt.X - 0.125
        UarmMid.Y = SloperBShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtShell.BChestWidth
        ArmscyeTop.Y = SloperBShoulderPt.Y - (SloperBShoulderPt.Y - BArmDepth.Y) / 2 + udtShell.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        ' A zero shoulder length selects a darted shoulder. The same test later chooses between
        ' the dart legs and one straight shoulder line, so the two tests must stay in step.
        If udtShell.ShoulderLength = 0 Then
            Call SloperBackShoulderDarts()
        End If

        'Left side
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        Call AddLineBP(dpP0, BArmDepth)

        'Left side
        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = 0
        dpP1.X = -gdSloperBodyWidth
        dpP1.Y = CbAtNeck
        Call AddLineBP(dpP0, dpP1)
        'Neckline
        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = CbAtNeck
        dpP1.X = -(gdSloperBodyWidth - 0.5)
        dpP1.Y = CbAtNeck
        ' Back neck curve from the center back neck point to SloperBNeckPt, shaped by a point 0.5
        ' in from center back at the same height.
        Call AddArcBP(dpP0, dpP1, SloperBNeckPt)

        If udtShell.ShoulderLength = 0 Then
            ' The dart lines run from the neck to the left leg and from the left leg to the dart
            ' point; from the right leg they run to both the shoulder point and the dart point.
            ' These points come from SloperBackShoulderDarts.
            Call AddLineBP(SloperBNeckPt, SloperLeftDt)
            Call AddLineBP(SloperLeftDt, SloperBShoulderDtPt)
            Call AddLineBP(SloperRightDt, SloperBShoulderPt)
            Call AddLineBP(SloperRightDt, SloperBShoulderDtPt)
        Else
            Call AddLineBP(SloperBNeckPt, SloperBShoulderPt)

        End If
        'ArmScye
        Call AddArcBP(SloperBShoulderPt, UarmMid, ArmscyeTop)
        'Calc the length of the back armhole
        gdSloperBArmTop = LENGTHOFARC(SloperBShoulderPt, UarmMid, ArmscyeTop)
        Call AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        'Calc the length of the back armhole
        gdSloperBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        ' The two arc lengths are summed into gdSloperBArmLength, which SleeveSloper uses as the
        ' back cap length.
        gdSloperBArmLength = gdSloperBArmTop + gdSloperBArmBot

        ' Side seam from the underarm to the side waist, then the upper waist dart as two legs
        ' meeting at BUDartPoint.
        Call AddLineBP(BArmDepth, BSideWaist)
        Call AddLineBP(WaistRightDart, BUDartPoint)
        Call AddLineBP(WaistLeftDart, BUDartPoint)

        ' Lower dart legs are drawn for garment type 20 only with the listed style names, for type
        ' 16 only with length 0 or 4, for types 3 and 5 only with length 4, and for every other
        ' type always. In the remaining cases the dart stops at the waist.
        Select Case giGarmentType
            Case 20
                Select Case udtStyleText.UStyle
                    Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic"
                        Call AddLineBP(WaistRightDart, BLDartPoint)
                        Call AddLineBP(WaistLeftDart, BLDartPoint)
                End Select
            Case 16
                Select Case udtStyle.ULength
                    Case 0, 4
                        Call AddLineBP(WaistRightDart, BLDartPoint)
                        Call AddLineBP(WaistLeftDart, BLDartPoint)
                End Select
            Case 3, 5
                Select Case udtStyle.ULength
                    Case 4
                        Call AddLineBP(WaistRightDart, BLDartPoint)
                        Call AddLineBP(WaistLeftDart, BLDartPoint)
                End Select

            Case Else
                Call AddLineBP(WaistRightDart, BLDartPoint)
                Call AddLineBP(WaistLeftDart, BLDartPoint)
        End Select

        ' A second dart of the same width BDw is placed L = 2 to the right of the first dart's
        ' right leg, with both tips moved W = 1 closer to the waist. With the first right leg at
        ' -6 and BDw 1.125, the new legs fall at -4 and -2.875 and the tips at x = -3.4375. The
        ' same type and style rules decide its lower legs.
        If udtShell.NumBTorsoDarts = 2 Then
            Dim L As Integer = 2
            Dim W As Integer = 1
            BUDartPoint.Y = BUDartPoint.Y - W
            BLDartPoint.Y = BLDartPoint.Y + W
            WaistLeftDart.X = WaistRightDart.X + L
            WaistLeftDart.Y = 0
            WaistRightDart.X = WaistLeftDart.X + BDw
            WaistRightDart.Y = 0
            BUDartPoint.X = WaistLeftDart.X + BDw / 2
            BLDartPoint.X = WaistLeftDart.X + BDw / 2

            Call AddLineBP(WaistRightDart, BUDartPoint)
            Call AddLineBP(WaistLeftDart, BUDartPoint)
            Select Case giGarmentType
                Case 20
                    Select Case udtStyleText.UStyle
                        Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic"
                            Call AddLineBP(WaistRightDart, BLDartPoint)
                            Call AddLineBP(WaistLeftDart, BLDartPoint)
                    End Select
                Case 16
                    Select Case udtStyle.ULength
                        Case 0, 4
                            Call AddLineBP(WaistRightDart, BLDartPoint)
                            Call AddLineBP(WaistLeftDart, BLDartPoint)
                    End Select
                Case 3, 5
                    Select Case udtStyle.ULength
                        Case 4
                            Call AddLineBP(WaistRightDart, BLDartPoint)
                            Call AddLineBP(WaistLeftDart, BLDartPoint)
                    End Select

                Case Else
                    Call AddLineBP(WaistRightDart, BLDartPoint)
                    Call AddLineBP(WaistLeftDart, BLDartPoint)
            End Select
        End If

        ' Below the waist come three pieces: the center back line down to hip depth, the side
        ' curve from BSideWaist to BSideHip pulled by a point 0.25 above the hip, and the hip line
        ' back to center back. They follow the same type and style rules as the lower dart legs,
        ' and types 3 and 5 with other lengths get none of them.
        Select Case giGarmentType
            Case 20
                'Bottom
                Select Case udtStyleText.UStyle
                    Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic"

                        dpP0.X = -gdSloperBodyWidth
                        dpP0.Y = 0
                        dpP1.X = -gdSloperBodyWidth
                        dpP1.Y = -udtShell.HipDepth
                        Call AddLineBP(dpP0, dpP1)

                        'Down
                        dpP1.X = BSideHip.X
                        dpP1.Y = BSideHip.Y + 0.25
                        Call AddArcBP(BSideWaist, dpP1, BSideHip)

                        dpP0.X = -(gdSloperBodyWidth - BHip)
                        dpP0.Y = 0 - udtShell.HipDepth
                        dpP1.X = -gdSloperBodyWidth
                        dpP1.Y = 0 - udtShell.HipDepth
                        Call AddLineBP(dpP0, dpP1)

                End Select
            Case 16
                'Bottom
                Select Case udtStyle.ULength
                    Case 0, 4

                        dpP0.X = -gdSloperBodyWidth
                        dpP0.Y = 0
                        dpP1.X = -gdSloperBodyWidth
                        dpP1.Y = -udtShell.HipDepth
                        Call AddLineBP(dpP0, dpP1)

                        'Down
                        dpP1.X = BSideHip.X
                        dpP1.Y = BSideHip.Y + 0.25
                        Call AddArcBP(BSideWaist, dpP1, BSideHip)

                        dpP0.X = -(gdSloperBodyWidth - BHip)
                        dpP0.Y = 0 - udtShell.HipDepth
                        dpP1.X = -gdSloperBodyWidth
                        dpP1.Y = 0 - udtShell.HipDepth
                        Call AddLineBP(dpP0, dpP1)
                End Select
            Case 3, 5

                Select Case udtStyle.ULength
                    Case 4
                        dpP0.X = -gdSloperBodyWidth
                        dpP0.Y = 0
                        dpP1.X = -gdSloperBodyWidth
                        dpP1.Y = -udtShell.HipDepth
                        Call AddLineBP(dpP0, dpP1)

                        'Down
                        dpP1.X = BSideHip.X
                        dpP1.Y = BSideHip.Y + 0.25
                        Call AddArcBP(BSideWaist, dpP1, BSideHip)

                        dpP0.X = -(gdSloperBodyWidth - BHip)
                        dpP0.Y = 0 - udtShell.HipDepth
                        dpP1.X = -gdSloperBodyWidth
                        dpP1.Y = 0 - udtShell.HipDepth
                        Call AddLineBP(dpP0, dpP1)
                    Case Else

                End Select


            Case Else


                dpP0.X = -gdSloperBodyWidth
                dpP0.Y = 0
                dpP1.X = -gdSloperBodyWidth
                dpP1.Y = -udtShell.HipDepth
                Call AddLineBP(dpP0, dpP1)

                'Down
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                Call AddArcBP(BSideWaist, dpP1, BSideHip)

                dpP1.X = -gdSloperBodyWidth
                dpP1.Y = -udtShell.HipDepth
                ' The same hip line as in the other branches, drawn from the side to center back.
                Call AddLineBP(BSideHip, dpP1)

        End Select

        'Bottom
        CbWaistPt.X = -gdSloperBodyWidth
        CbWaistPt.Y = 0

        ' The waist line from center back to the side waist is drawn for every garment type.
        Call AddLineBP(CbWaistPt, BSideWaist)

        ' An extension runs from the hip down to the finished length FinLength, as a side line
        ' down and a hem back to center back. It is drawn for type 20 with the listed styles, for
        ' type 16 only with length 0, and for type 7 always.
        Select Case giGarmentType
            Case 20
                'Bottom
                Select Case udtStyleText.UStyle
                    Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic"

                        dpP1.X = BSideHip.X
                        dpP1.Y = -udtShell.FinLength
                        Call AddLineBP(BSideHip, dpP1)

                        dpP0.X = BSideHip.X
                        dpP0.Y = -udtShell.FinLength
                        dpP1.X = -gdSloperBodyWidth
                        dpP1.Y = -udtShell.FinLength
                        Call AddLineBP(dpP0, dpP1)
                End Select
            Case 16
                Select Case udtStyle.ULength
                    Case 0
                        dpP1.X = BSideHip.X
                        dpP1.Y = -udtShell.FinLength
                        Call AddLineBP(BSideHip, dpP1)

                        dpP0.X = BSideHip.X
                        dpP0.Y = -udtShell.FinLength
                        dpP1.X = -gdSloperBodyWidth
                        dpP1.Y = -udtShell.FinLength
                        Call AddLineBP(dpP0, dpP1)
                End Select

            Case 7

                dpP1.X = BSideHip.X
                dpP1.Y = -udtShell.FinLength
                Call AddLineBP(BSideHip, dpP1)

                dpP0.X = BSideHip.X
                dpP0.Y = -udtShell.FinLength
                dpP1.X = -gdSloperBodyWidth
                dpP1.Y = -udtShell.FinLength
                Call AddLineBP(dpP0, dpP1)

        End Select

        ' Every branch passes layer 196 and the same offset (gdSloperXOffset, 0), so the outcome
        ' does not depend on garment type or style.
        Select Case giGarmentType
            Case 5

                Select Case udtStyleText.UStyle
                    Case "Overalls", "Coveralls"

                        dpP0.X = gdSloperXOffset
                        dpP0.Y = 0
                        Call SeparatePieces(196, dpP0)
                    Case Else
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = 0
                        Call SeparatePieces(196, dpP0)
                End Select
            Case Else
                dpP0.X = gdSloperXOffset
                dpP0.Y = 0
                Call SeparatePieces(196, dpP0)
        End Select

    End Sub
    ''' <summary>
    ''' Sleeve sloper on layer 199, with the cap top at (0, SleeveLener), the bicep line at y =
    ''' SleeveLength and the hem near y = 0; the back half lies at negative x. Errors go to
    ''' GeneralError with this method's name.
    ''' </summary>
    Friend Sub SleeveSloper()
        Try
            'This procedure creates the sleeve sloper

            Dim dHyp As Double
            Dim dLength As Double
            Dim dCap As Double
            Dim dCapWidth As Double

            Dim dWristWidth1 As Double
            Dim dWristWidth2 As Double
            Dim dFrontBicepHalf As Double
            Dim dBackBicepHalf As Double
            Dim SleeveTopPoint As Point2d
            Dim BPrevWrist As Point2d
            Dim FPrevWrist As Point2d
            Dim dSleeveHemHalf As Double
            Dim BCapPtMid As Point2d
            Dim FCapPtMid As Point2d
            Dim SleeveLener As Double
            Dim FSidePointWidth As Double
            Dim BSideBicep As Point2d
            Dim FCapMid As Point2d
            Dim BCapMid As Point2d
            Dim FPointX As Double
            Dim BPointY As Double
            Dim BPoint As Point2d
            Dim FPoint As Point2d
            Dim BCapPt As Point2d
            Dim FCapPt As Point2d
            Dim FSideUnder As Point2d

            gActiveCAD.SetLayer(-1, 199)
            gActiveCAD.SetColor(-1, colSloper)

            ' A zero sleeve length or hem falls back to the defaults, which are written back into
            ' udtShell.
            If udtShell.SleeveLength = 0 Then
                udtShell.SleeveLength = udtDefault.SleeveWristLen
            End If

            If udtShell.SleeveHem = 0 Then
                udtShell.SleeveHem = udtDefault.SleeveWristHem
            End If

            ' Cap height is the mean of the back and front armhole lengths times 0.7 less
            ' gdSloperCapIncrement. With back 9, front 8.5 and no increment, it is 8.75 * 0.7 =
            ' 6.125.
            dHyp = gdSloperBArmLength
            dLength = gdSloperFArmLength
            'we need to adjust to take account of the more sloped Shoulder
            dCap = (dHyp + dLength) / 2 * (0.7 - gdSloperCapIncrement)

            'Length of Sleeve
            SleeveLener = dCap + udtShell.SleeveLength

            'Find the base of the cap for both sides
            dCapWidth = Math.Sqrt(dHyp ^ 2 - dCap ^ 2)
            ' Each cap half is a right triangle with the armhole length as hypotenuse and the cap
            ' height as one side, so its base is the square root of their squared difference. That
            ' gives sqrt(81 - 37.52) ≈ 6.59 at the back and sqrt(72.25 - 37.52) ≈ 5.89 at the
            ' front, a bicep width of about 12.49. If the cap height exceeds an armhole length,
            ' Math.Sqrt returns NaN instead of throwing.
            FSidePointWidth = Math.Sqrt(dLength ^ 2 - dCap ^ 2)
            dWristWidth2 = dCapWidth + FSidePointWidth
            ' When the bicep width from the armholes exceeds the measured bicep, the measurement
            ' less 0.125 is used; otherwise the width less 0.25 is used. With bicep 12 and width
            ' 12.49, the result is 11.875.
            If dWristWidth2 > udtMeas.Bicep Then
                dWristWidth1 = udtMeas.Bicep - 0.125
            Else
                dWristWidth1 = dWristWidth2 - 0.25
            End If

            dFrontBicepHalf = dWristWidth1 / 2
            dBackBicepHalf = dWristWidth1 / 2
            ' From here on dLength holds the sleeve length, which is also the height of the bicep
            ' line.
            dLength = udtShell.SleeveLength

            FPointX = -(dCapWidth - dWristWidth2 / 2)
            BPointY = dLength / 2 + 1
            dSleeveHemHalf = udtShell.SleeveHem / 2

            'Find the points for the centerline at the top of the sleeve
            dpP0.X = -(dCapWidth - dCapWidth / 8)
            dpP0.Y = dLength
            dpP1.X = -(dWristWidth2 / 8)
            dpP1.Y = SleeveLener
            Distance = dCapWidth / 8
            Call Locate(dpP0, dpP1, Distance, SleeveTopPoint)

            FPrevWrist.X = -(dCapWidth - dCapWidth / 2)
            FPrevWrist.Y = dLength

            BPrevWrist.X = -(dWristWidth1 / 4)
            BPrevWrist.Y = BPointY

            BCapPtMid.X = -(dWristWidth2 / 8)
            BCapPtMid.Y = SleeveLener

            FCapPtMid.X = -(dCapWidth - dCapWidth / 8)
            FCapPtMid.Y = dLength

            Call FindInt(FPrevWrist, BPrevWrist, BCapPtMid, FCapPtMid, BCapPt)
            Call Locate(BCapPt, FPrevWrist, -0.25, BCapPt)

            'Find the mid point to draw the cap
            'The back side is first
            dpP0.X = -(dWristWidth2 / 8)
            dpP0.Y = SleeveLener
            dpP1.X = -(dCapWidth - dCapWidth / 8)
            dpP1.Y = dLength
            Distance = dWristWidth2 / 8
            Call Locate(dpP0, dpP1, Distance, BCapMid)

            dpP0.X = FSidePointWidth / 2 + FSidePointWidth / 4
            dpP0.Y = dLength
            dpP1.X = dWristWidth2 / 8
            dpP1.Y = SleeveLener
            Distance = FSidePointWidth / 4
            Call Locate(dpP0, dpP1, Distance, FCapMid)

            dpP0.X = dWristWidth2 / 8
            dpP0.Y = SleeveLener
            dpP1.X = FSidePointWidth / 2 + FSidePointWidth / 4
            dpP1.Y = dLength
            Distance = dWristWidth2 / 8
            Call Locate(dpP0, dpP1, Distance, FCapPtMid)

            'Draw the back side top
            BSideBicep.X = -dCapWidth
            BSideBicep.Y = dLength

            BCapPt.X = -dBackBicepHalf
            BCapPt.Y = BPointY

            'Make a curved line from the side of the sleeve up to the cap
            dpP1.X = BSideBicep.X + 0.25
            dpP1.Y = BSideBicep.Y
            ' Back cap curve from the back bicep point to SleeveTopPoint, shaped by a point 0.25
            ' inward at bicep height.
            Call AddArcBP(BSideBicep, dpP1, SleeveTopPoint)

            Call AddLineBP(SleeveTopPoint, BCapMid)

            ' Both cap arcs start at the cap top (0, SleeveLener), each shaped by a point 0.25 to
            ' its own side at the same height, and end at the back and front cap guide points.
            dpP0.X = 0
            dpP0.Y = SleeveLener
            dpP1.X = -0.25
            dpP1.Y = SleeveLener
            Call AddArcBP(dpP0, dpP1, BCapMid)

            dpP0.X = 0
            dpP0.Y = SleeveLener
            dpP1.X = 0.25
            dpP1.Y = SleeveLener
            Call AddArcBP(dpP0, dpP1, FCapPtMid)

            Call AddLineBP(FCapMid, FCapPtMid)

            'Draw the front cap side
            FSideUnder.X = FSidePointWidth
            FSideUnder.Y = dLength
            FCapPt.X = dFrontBicepHalf
            FCapPt.Y = BPointY

            dpP1.X = FSideUnder.X - 0.25
            dpP1.Y = FSideUnder.Y
            ' Front cap curve from FCapMid down to the front bicep point, shaped by a point 0.25
            ' inward.
            Call AddArcBP(FCapMid, dpP1, FSideUnder)

            'Draw the underarm seams and the hem

            FPointX = -(dCapWidth - dWristWidth2 / 2)
            ' The hem ends start half the hem width either side of FPointX on y = 0 and are then
            ' replaced by Locate results taken from each bicep point with distance SleeveLength.
            ' BPoint then takes FPoint's height so the hem line is horizontal.
            FPoint.X = FPointX - dSleeveHemHalf
            FPoint.Y = 0
            BPoint.X = FPointX + dSleeveHemHalf
            BPoint.Y = 0

            Call Locate(BSideBicep, FPoint, udtShell.SleeveLength, FPoint)
            Call Locate(FSideUnder, BPoint, udtShell.SleeveLength, BPoint)
            BPoint.Y = FPoint.Y
            Call AddLineBP(BSideBicep, FPoint)
            Call AddLineBP(FSideUnder, BPoint)
            Call AddLineBP(FPoint, BPoint)

            dpP0.X = 0
            dpP0.Y = SleeveLener
            dpP1.X = 0
            dpP1.Y = gdSleeveSloperYOffset
            ' Layer 199 is moved so that the cap top lands at height gdSleeveSloperYOffset.
            Call MoveSelectedPiece(199, dpP0, dpP1)


        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Front skirt sloper on layer 197, followed by the back through SkirtSloperBack. Here y = 0 is
    ''' the hem line and center front runs up the y axis. Errors go to GeneralError with this
    ''' method's name.
    ''' </summary>
    Friend Sub SkirtSloperFront()

        'This procedure will create a Sloper (pattern) for a Skirt Front

        Try

            'Old name Frontskirtfacing()
            'Old name Getskirtfrontdimension()

            gActiveCAD.SetLayer(-1, 197)
            gActiveCAD.SetColor(-1, colSloper)


            ' Garment types 8 and 18 take their waist, hip and dart values from
            ' GetSkirtSloperDimensions, and all other types from GetDressSkirtSloperDimensions.
            ' Both fill front and back values, and SkirtSloperBack uses the back ones.
            Select Case giGarmentType
                Case 8, 18
                    Call GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
                    'Things like CfWaistPt are module variables sent byref
                Case Else
                    Call GetDressSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            End Select

            ' Only 1, 2 or 3 front darts are drawn; any other count leaves the waist undarted.
            If udtShell.NumFWaistDarts = 1 Then
                Call DrawSloperOneFrontSkirtDarts()
            ElseIf udtShell.NumFWaistDarts = 2 Then
                Call DrawSloperTwoFrontSkirtDarts()
            ElseIf udtShell.NumFWaistDarts = 3 Then
                Call DrawSloperThreeFrontSkirtDarts()
            End If

            dpP0.X = 0
            dpP0.Y = 0

            ' The outline is drawn in this order: center front from the hem origin to the waist, a
            ' hip guide at FSideHip.Y, the side curve from waist to hip shaped by a point 0.25
            ' above the hip, the side down to the hem, and the hem back to center front.
            Call AddLineBP(dpP0, CfWaistPt)

            dpP0.X = 0
            dpP0.Y = FSideHip.Y
            Call AddLineBP(dpP0, FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call AddArcBP(FSideWaist, dpP1, FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = 0
            Call AddLineBP(FSideHip, dpP1)

            dpP0.X = FSideHip.X
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = 0

            Call AddLineBP(dpP0, dpP1)

            ' The separation offset is -CfWaistPt.Y, the negative of the waist height. The
            ' exceptions use udtSetting.FinLength - udtShell.FinLength: types 3 and 16 with length
            ' 1 or 2, the Lehenga Skirt style of type 20, and types 8 and 18.
            Select Case giGarmentType

                Case 3, 16
                    Select Case udtStyle.ULength
                        Case 0
                            dpP0.X = 0
                            dpP0.Y = -CfWaistPt.Y
                            Call SeparatePieces(197, dpP0)
                        Case 1, 2
                            dpP0.X = 0
                            dpP0.Y = udtSetting.FinLength - udtShell.FinLength
                            Call SeparatePieces(197, dpP0)
                        Case Else
                            'Include full length as well.
                            dpP0.X = 0
                            dpP0.Y = -CfWaistPt.Y
                            Call SeparatePieces(197, dpP0)
                    End Select

                Case 20
                    Select Case udtStyleText.UStyle
                        Case "Lehenga Skirt"
                            dpP0.X = 0
                            dpP0.Y = udtSetting.FinLength - udtShell.FinLength
                            Call SeparatePieces(197, dpP0)
                        Case Else
                            ' Both length branches pass the same offset.
                            Select Case udtStyle.ULength
                                Case 0
                                    dpP0.X = 0
                                    dpP0.Y = -CfWaistPt.Y
                                    Call SeparatePieces(197, dpP0)
                                Case Else
                                    dpP0.X = 0
                                    dpP0.Y = -CfWaistPt.Y
                                    Call SeparatePieces(197, dpP0)
                            End Select
                    End Select

                Case 8, 18
                    dpP0.X = 0
                    dpP0.Y = udtSetting.FinLength - udtShell.FinLength
                    Call SeparatePieces(197, dpP0)

                Case Else

                    dpP0.X = 0
                    dpP0.Y = -CfWaistPt.Y
                    Call SeparatePieces(197, dpP0)

            End Select


            ' The back skirt is drawn only after the front has been separated, using the back
            ' values filled in above.
            Call SkirtSloperBack()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try


    End Sub
End Module
