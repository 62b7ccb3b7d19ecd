' Works out the sleeve cap for the pattern. GetSleeveCapline picks front and back cap line lengths
' (armhole length plus cap ease) and a cap height factor, based on stretch type, garment type,
' armhole type and style. SetShirtSleeve combines those values into a cap measure to decide
' whether the sleeve counts as a shirt sleeve. CalcSleeveCapDiff turns the gap between cap and
' armhole lengths into unit-scaled differences. It also stores the sleeve length and bicep width
' in shared globals for later drafting steps.
Partial Module modSleeves

    Friend Sub GetSleeveCapline(ByRef FCapline As Double, ByRef BCapline As Double, ByRef CapHeight As Double)

        'For shortening armhole, if ShLgth > 3/8" then change ArmholeType
        If udtSetting.ShoulderLength > 0.375 And udtStyle.ArmholeType = 1 Then
            udtStyle.ArmholeType = 2
        End If

        'Stretch Close Fitting Modifications (SleeveCapEase and CapHeight)
        If udtSetting.StretchType > 0 Then
            ' Every branch gives the same cap lines and differs only in the height factor.
            ' gdCapIncrement is subtracted from each factor.
            Select Case udtStyle.ArmholeType
                Case 1
                    FCapline = gdFArmLength + udtSetting.SleeveCapEase
                    BCapline = gdBArmLength + udtSetting.SleeveCapEase
                    CapHeight = 0.5 - gdCapIncrement
                Case 2
                    'Low
                    FCapline = gdFArmLength + udtSetting.SleeveCapEase
                    BCapline = gdBArmLength + udtSetting.SleeveCapEase
                    CapHeight = 0.4 - gdCapIncrement
                    ' Side Placket lowers the Low stretch factor from 0.4 to 0.3.
                    Select Case udtStyleText.UStyle
                        Case "Side Placket"
                            CapHeight = 0.3 - gdCapIncrement
                        Case Else
                    End Select
                Case 3
                    FCapline = gdFArmLength + udtSetting.SleeveCapEase
                    BCapline = gdBArmLength + udtSetting.SleeveCapEase
                    CapHeight = 0.3 - gdCapIncrement
                Case Else
                    FCapline = gdFArmLength + udtSetting.SleeveCapEase
                    BCapline = gdBArmLength + udtSetting.SleeveCapEase
                    CapHeight = 0.5 - gdCapIncrement
            End Select
        Else
            Select Case giGarmentType
                'Bridal (Long Sleeve Shirt)
                Case 14
                    Select Case udtStyle.ArmholeType
                        Case 2
                            FCapline = gdFArmLength + udtSetting.SleeveCapEase
                            BCapline = gdBArmLength + udtSetting.SleeveCapEase
                            CapHeight = 0.3 - gdCapIncrement
                        Case 3
                            FCapline = gdFArmLength + udtSetting.SleeveCapEase
                            BCapline = gdBArmLength + udtSetting.SleeveCapEase
                            CapHeight = 0.1 - gdCapIncrement
                        Case Else
                            FCapline = gdFArmLength + udtSetting.SleeveCapEase
                            BCapline = gdBArmLength + udtSetting.SleeveCapEase
                            CapHeight = 0.5 - gdCapIncrement
                    End Select

                    ' These fallbacks apply only to garment type 14, when an armhole length plus
                    ' ease comes to exactly zero.
                    If FCapline = 0 Then FCapline = 8
                    If BCapline = 0 Then BCapline = 9
                Case Else
                    Select Case udtStyle.ArmholeType
                        Case 1
                            FCapline = gdFArmLength + udtSetting.SleeveCapEase
                            BCapline = gdBArmLength + udtSetting.SleeveCapEase
                            'Changed for Couture Dinner Suit
                            CapHeight = 0.7 - gdCapIncrement
                        Case 2
                            'Cap Height
                            FCapline = gdFArmLength + udtSetting.SleeveCapEase
                            BCapline = gdBArmLength + udtSetting.SleeveCapEase
                            CapHeight = 0.5 - gdCapIncrement
                            Select Case udtStyleText.UStyle
                                Case "Side Placket"
                                    CapHeight = 0.4 - gdCapIncrement
                                Case Else
                            End Select
                        Case 3
                            FCapline = gdFArmLength + udtSetting.SleeveCapEase
                            BCapline = gdBArmLength + udtSetting.SleeveCapEase
                            CapHeight = 0.3 - gdCapIncrement

                        Case Else
                            FCapline = gdFArmLength + udtSetting.SleeveCapEase
                            BCapline = gdBArmLength + udtSetting.SleeveCapEase
                            CapHeight = 0.7 - gdCapIncrement
                    End Select
            End Select
        End If

    End Sub

    Friend Sub CalcSleeveCapDiff(ByVal FUarmPt As Point2d, ByVal BUarmPt As Point2d, _
    ByVal SlvLength As Double, ByRef CapDiff As Double)

        ' Each side's difference is cap length minus armhole length, scaled by the unit factor.
        gdFCapDiff = ((gdFCapLength - gdFArmLength) * (udtGlobal.dUnits))

        gdBCapDiff = ((gdBCapLength - gdBArmLength) * (udtGlobal.dUnits))

        gdCapDiff = RoundNum(CDbl(gdFCapDiff + gdBCapDiff))

        ' This works out to about half the front difference. For example, front 1.0 and back 0.5
        ' give gdCapDiff 1.5 and CapDiff (1.5 - 0.5) / 2 = 0.5.
        CapDiff = RoundNum((gdCapDiff - gdBCapDiff) / 2)

        ' This runs after CapDiff is set, so armhole type 3 clears only the shared total.
        If udtStyle.ArmholeType = 3 Then gdCapDiff = 0

        gdSleeveSloperYOffset = SlvLength

        ' Bicep width is the straight distance between the back and front underarm points.
        gdBicepWidth = LINELENGTH(BUarmPt, FUarmPt)
    End Sub

    Friend Sub SetShirtSleeve(ByRef bShirtSleeve As Boolean)
        ' This has to run first: Cap below reads the cap lines and height that it sets.
        GetSleeveCapline(FCapline, BCapline, CapHeight)

        Cap = (((BCapline + FCapline) / 2) * (CapHeight)) + udtSetting.SleeveCapHeight

        If Cap <= 4 Then bShirtSleeve = True Else bShirtSleeve = False

    End Sub


End Module
