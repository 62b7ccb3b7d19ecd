''' <summary>
''' Works out the armhole curves of a garment pattern from the style and measurement globals, and
''' decides whether the sleeve cap calls for a dropped armhole. CalcBackArmhole places the back
''' shoulder, mid and lower points and stores the back arm lengths. CalcArmhole turns the arm
''' lengths into front and back cap lengths and then a sleeve hem circumference.
''' DrawUpperFrontArmhole emits the upper front armhole and records its length in gdFArmTop. The
''' module-level points are scratch state that several methods overwrite, and gdCapIncrement carries
''' over from one CalcArmhole call to the next.
''' </summary>
Module modArmholeCalculations

    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d
    Dim dpP0 As Point2d, dpP1 As Point2d

    Dim NeckPt As Point2d, BNeckPt As Point2d
    Dim ShoulderPt As Point2d, UarmMid As Point2d, LArmMid As Point2d
    Dim ShoulderRight As Point2d, ShoulderLeft As Point2d

    ''' <summary>
    ''' The parameters NeckPt, ShoulderPt and UarmMid hide the module fields of the same names, so
    ''' this method reads only the caller's points; it writes the scratch points P0 to P2.
    ''' </summary>
    Friend Sub DrawUpperFrontArmhole(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal UarmMid As Point2d, ByVal ArmscyeTop As Point2d)

        ' Sleeve style 16 builds the top from two arcs that meet at P0, with their middle points
        ' nudged 0.05 up and down; gdFArmTop takes the length of the lower arc only.
        If udtStyle.SleeveStyle = 16 Then
            Locate(ShoulderPt, NeckPt, -3, P0)
            Locate(P0, ShoulderPt, 1 / 2, P1)
            LinePt(P0, P1, 1 / 2, -gdRAngle, P0)
            Locate(P0, ShoulderPt, 1 / 4, P1)
            P1.Y = P1.Y + 0.05
            AddArcBP(P0, P1, ShoulderPt)
            Locate(P0, ArmscyeTop, 1 / 4, P2)
            P2.Y = P2.Y - 0.05
            AddArcBP(P0, P2, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(P0, P2, ArmscyeTop)
        Else
            ' ArmholeType 5 draws but leaves gdFArmTop unchanged, and types without a case draw
            ' nothing; front neckline 22 swaps the arc for a straight line to gdpFArmscyeInt.
            Select Case udtStyle.ArmholeType
                Case Is = 0
                    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                    gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                Case Is = 1, 2, 4
                    Select Case udtStyle.FNeckline
                        Case Is = 22
                            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                            gdFArmTop = LINELENGTH(ArmscyeTop, gdpFArmscyeInt)
                        Case Else
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                    End Select

                Case Is = 5
                    Select Case udtStyle.FNeckline
                        Case Is = 22
                            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                        Case Else
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                    End Select

                Case Is = 3
                    Select Case udtStyle.FNeckline
                        Case Is = 22
                            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                            gdFArmTop = LINELENGTH(ArmscyeTop, gdpFArmscyeInt)
                        Case Else
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                    End Select

            End Select
        End If

    End Sub

    ''' <summary>
    ''' DropArmHole is ByRef, so if an exception is caught it keeps the caller's value.
    ''' </summary>
    Friend Sub CalcArmhole(ByRef DropArmHole As Boolean)

        Dim ArmscyeDepth As Double, FSleeveCap As Double, BSleeveCap As Double
        Dim dCapHeight As Double, dDelta As Double
        Dim SleeveRound As Double
        Dim dHemCir As Double, dSleeveHemCir As Double

        Try
            ' Types 1, 7 and 8 add 0.15 to each cap; ArmholeType values without a case leave both
            ' caps and dDelta at zero.
            Select Case udtStyle.ArmholeType
                Case Is = 1
                    FSleeveCap = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    BSleeveCap = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    dDelta = 0.7 - gdCapIncrement

                Case Is = 2
                    FSleeveCap = gdFArmLength + udtSetting.SleeveCapEase
                    BSleeveCap = gdBArmLength + udtSetting.SleeveCapEase
                    dDelta = 0.5 - gdCapIncrement

                Case Is = 3
                    FSleeveCap = gdFArmLength + udtSetting.SleeveCapEase
                    BSleeveCap = gdBArmLength + udtSetting.SleeveCapEase
                    dDelta = 0.3 - gdCapIncrement

                ' Returns before gdCapIncrement is raised, so type 6 never changes it.
                Case Is = 6
                    ' The raglan armhole is cut by the raglan seam: no set-in cap to fit (007's Raglan and Warm Up
                    ' give their raglan sleeve 21, which UpdateStyle checks as 005's Short Cap)
                    DropArmHole = False
                    Exit Sub

                Case Is = 7
                    FSleeveCap = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    BSleeveCap = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    dDelta = 0.7 - gdCapIncrement

                Case Is = 8
                    FSleeveCap = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    BSleeveCap = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    dDelta = 0.85 - gdCapIncrement

            End Select

            ' The averaged height plus SleeveCapHeight is kept only when the caps are equal;
            ' otherwise the longer cap times dDelta replaces it.
            dCapHeight = (BSleeveCap + FSleeveCap) / 2 * dDelta + udtSetting.SleeveCapHeight
            If BSleeveCap > FSleeveCap Then dCapHeight = BSleeveCap * dDelta
            If FSleeveCap > BSleeveCap Then dCapHeight = FSleeveCap * dDelta

            ' Each cap is treated as a hypotenuse over dCapHeight. Example: FSleeveCap 10,
            ' BSleeveCap 9, dDelta 0.7 gives height 7, SleeveRound √32 ≈ 5.66, ArmscyeDepth √51 ≈
            ' 7.14, dHemCir ≈ 12.80.
            SleeveRound = System.Math.Sqrt(System.Math.Pow(BSleeveCap, 2) - System.Math.Pow(dCapHeight, 2))
            ArmscyeDepth = System.Math.Sqrt(System.Math.Pow(FSleeveCap, 2) - System.Math.Pow(dCapHeight, 2))

            dHemCir = SleeveRound + ArmscyeDepth

            Dim dHemTarget As Double
            If dHemCir > udtSetting.SleeveHemCir Then
                dHemTarget = udtSetting.SleeveHemCir
            Else
                dHemTarget = dHemCir - 2
            End If

            ' This moves a fifth of the way toward the target. With SleeveHemCir 12 and dHemCir
            ' 12.80, the result is 12.64; when dHemCir is not above the setting, the result is
            ' always dHemCir − 0.4.
            dSleeveHemCir = dHemCir - (dHemCir - dHemTarget) / 5

            ' Each call raises gdCapIncrement by 0.01, so the cap ratio on the next call is 0.01
            ' lower.
            gdCapIncrement = gdCapIncrement + 0.01

            ' A lower dDelta on the next call lowers dCapHeight, which widens both legs and the
            ' hem, so a drop result can clear on a later call.
            If dSleeveHemCir < (udtMeas.Bicep + 0.75) Then
                DropArmHole = True
            Else
                DropArmHole = False
            End If
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try

    End Sub

    Friend Sub GetFrontLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByVal FArmDepth As Point2d, ByRef LArmMid As Point2d)

        ' A chest of exactly 30 falls to the else branch, which hangs the point 0.25 below
        ' ArmscyeTop.
        If udtMeas.ChestCir > 30 Then
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
        Else
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
        End If

    End Sub

    Friend Sub GetBackLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByVal BArmDepth As Point2d, ByRef LArmMid As Point2d)

        ' This mirrors the front version: the X offset is −0.25 here instead of +0.25.
        If udtMeas.ChestCir > 30 Then
            LArmMid.X = BArmDepth.X - 0.25
            LArmMid.Y = BArmDepth.Y
        Else
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
        End If

    End Sub

    ''' <summary>
    ''' This overwrites the module fields BNeckPt, ShoulderPt, UarmMid and LArmMid. gdBArmLength,
    ''' stored at the end, feeds BSleeveCap in CalcArmhole.
    ''' </summary>
    Friend Sub CalcBackArmhole(ByVal BArmDepth As Point2d, ByRef BArmscyeTop As Point2d)

        BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        ' The back shoulder point is placed using the front shoulder length gdFShLth.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 1 / 8
        UarmMid.Y = ShoulderPt.Y - 3 / 4
        BArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth

        ' The top sits halfway between shoulder and depth, shifted by BChestLevel. Example:
        ' shoulder Y 20 and depth Y 10 give 15 + BChestLevel.
        BArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LArmMid.X = BArmscyeTop.X : LArmMid.Y = BArmscyeTop.Y - 1 / 4

        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, BArmscyeTop)
        gdBArmBot = LENGTHOFARC(BArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

    End Sub

    ''' <summary>
    ''' This repeats the first three steps of CalcBackArmhole, but writes into the caller's
    ''' variables instead of the module fields.
    ''' </summary>
    Friend Sub CalcBackShoulderPt(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)

        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

    End Sub

End Module
