' modSleeves routines of modSleeves.18.vb that 004 also compile (linked).

Partial Module modSleeves

    ''' <summary>
    ''' Works out the back and front wrist points and the half-wrist width from the sleeve seam
    ''' type, then, for seams 1 and 3, from the hem shape. It reads the shared BUArmPt, FUarmPt,
    ''' Bicep and BBicep, so those must already hold the current sleeve. dHalfWrist and both points
    ''' are ByRef, and any case not matched leaves them as the caller passed them in. Seam types 4
    ''' and 5 set only dHalfWrist.
    ''' </summary>
    Friend Sub GetWristPts(ByVal XOffset As Double, ByRef BWristPt As modStructures.Point2d, ByRef FWristPt As modStructures.Point2d,
                           ByRef dHalfWrist As Double)
        Select Case udtStyle.SleeveSeam
            Case 2
                ' Seam 2 drops both wrist points straight down from their underarm points by the
                ' sleeve length. Both Y values are measured from the back underarm point.
                BWristPt.X = BUArmPt.X
                BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                FWristPt.X = FUarmPt.X
                FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            Case 4, 5
                ' A quarter of the hem circumference, so the front and back halves together make
                ' half the hem.
                dHalfWrist = udtSetting.SleeveHemCir / 4
            Case 6
                ' This is the midpoint of the bicep, measured from x = 0, where the back bicep
                ' starts at -BBicep. For example, BBicep 7 and Bicep 13 give -(7 - 6.5) = -0.5.
                CenterBicep = -(BBicep - (Bicep / 2))
                ' The wrist is never made wider than the bicep. With Bicep 13, a hem of 10 gives a
                ' half-wrist of 5, and a hem of 14 gives 6.5.
                If Bicep > udtSetting.SleeveHemCir Then
                    dHalfWrist = udtSetting.SleeveHemCir / 2
                Else
                    dHalfWrist = Bicep / 2
                End If
                ' The wrist points straddle the bicep midpoint, and the front point is shifted
                ' right by XOffset.
                BWristPt.X = CenterBicep - dHalfWrist
                BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                FWristPt.X = CenterBicep + dHalfWrist + XOffset
                FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            ' Seams 1 and 3 set only dHalfWrist here. The second Select Case places their points.
            Case 1, 3
                CenterBicep = -(BBicep - (Bicep / 2))
                If Bicep > udtSetting.SleeveHemCir Then
                    ' Cuffed sleeves in the listed cuff types take half the cuff length as the
                    ' half-wrist. Other cuffs fall back to the hem circumference.
                    If udtStyle.SleeveCuff > 0 Then
                        Select Case udtStyle.SleeveCuff
                            Case 2
                                dHalfWrist = udtSetting.SleeveCuffLength / 2
                            Case 1, 4, 12, 13, 14, 19
                                Select Case udtStyleText.SleevePlacket
                                    Case "Tailored", "Bias Bound"
                                        dHalfWrist = udtSetting.SleeveCuffLength / 2
                                    Case Else
                                        dHalfWrist = udtSetting.SleeveCuffLength / 2
                                End Select
                            Case 17
                                dHalfWrist = udtSetting.SleeveCuffLength / 2
                            Case Else
                                dHalfWrist = udtSetting.SleeveHemCir / 2
                        End Select
                    Else
                        dHalfWrist = udtSetting.SleeveHemCir / 2
                    End If
                Else
                    dHalfWrist = Bicep / 2
                End If
        End Select

        ' Places the wrist points for seams 1 and 3, using the dHalfWrist and CenterBicep set
        ' above.
        Select Case udtStyle.SleeveSeam
            Case 1, 3
                Select Case udtStyle.SleeveHemShape
                    Case 1, 7
                        If udtStyle.SleeveStyle = 11 Then
                            ' Style 11 with pleat type 2 lowers the wrist by the pleat width as
                            ' well as the sleeve length.
                            If udtStyle.SleevePleat = 2 Then
                                BWristPt.X = CenterBicep - dHalfWrist
                                BWristPt.Y = BUArmPt.Y - (udtSetting.SleeveLength + udtSetting.SleevePleatWidth)
                                FWristPt.X = CenterBicep + dHalfWrist + XOffset
                                FWristPt.Y = BUArmPt.Y - (udtSetting.SleeveLength + udtSetting.SleevePleatWidth)
                            Else
                                BWristPt.X = CenterBicep - dHalfWrist
                                BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                                FWristPt.X = CenterBicep + dHalfWrist + XOffset
                                FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                            End If
                        Else
                            BWristPt.X = CenterBicep - dHalfWrist
                            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                            FWristPt.X = CenterBicep + dHalfWrist + XOffset
                            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        End If
                        ' Locate puts each wrist point back at exactly SleeveLength from its
                        ' underarm point, along the same line. The slanted seam then has the true
                        ' sleeve length, and the next line levels the front to the back so the hem
                        ' stays horizontal.
                        Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        Call Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                        FWristPt.Y = BWristPt.Y
                    Case 2
                        ' Hem shape 2 centres the wrist on x = 0 rather than on CenterBicep, with
                        ' 0.25 added on each side. The front seam is then given the same length as
                        ' the back seam.
                        BWristPt.X = -(dHalfWrist + 0.25)
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = dHalfWrist + 0.25 + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        LegLength = LINELENGTH(BUArmPt, BWristPt)
                        Call Locate(FUarmPt, FWristPt, LegLength, FWristPt)
                    Case 3
                        ' Only X is set here, 2 past each underarm point. The direction Locate
                        ' follows therefore depends on the Y that each wrist point held on entry.
                        BWristPt.X = BUArmPt.X - 2
                        FWristPt.X = FUarmPt.X + 2
                        Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        Call Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                        FWristPt.Y = BWristPt.Y
                    Case 4
                        ' Hem shape 4 widens the wrist by the pleat width plus 0.25 on each side,
                        ' and matches the front seam length to the back.
                        BWristPt.X = -(dHalfWrist + udtSetting.SleevePleatWidth + 0.25)
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = dHalfWrist + udtSetting.SleevePleatWidth + 0.25 + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        LegLength = LINELENGTH(BUArmPt, BWristPt)
                        Call Locate(FUarmPt, FWristPt, LegLength, FWristPt)
                    Case 5
                        BWristPt.X = CenterBicep - dHalfWrist
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = CenterBicep + dHalfWrist + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        Call Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                        FWristPt.Y = BWristPt.Y
                    Case 6
                        BWristPt.X = CenterBicep - dHalfWrist
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = CenterBicep + dHalfWrist + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                        Call Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                        FWristPt.Y = BWristPt.Y

                    ' Hem shape 8 recomputes the half-wrist without the cuff rule and skips
                    ' Locate. The wrist sits straight down by SleeveLength, so the seam is longer
                    ' than SleeveLength wherever it slants.
                    Case 8
                        CenterBicep = -(BBicep - (Bicep / 2))
                        If Bicep > udtSetting.SleeveHemCir Then
                            dHalfWrist = udtSetting.SleeveHemCir / 2
                        Else
                            dHalfWrist = Bicep / 2
                        End If
                        BWristPt.X = CenterBicep - dHalfWrist
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = CenterBicep + dHalfWrist + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                End Select

        End Select

    End Sub

End Module
