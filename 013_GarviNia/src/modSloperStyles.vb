' Builds a women's sheath sloper on the active CAD drawing. It sizes the front and back armholes,
' then lowers the armhole until a sleeve cap built from those armhole lengths would give at least
' the bicep plus 3/4 ease, then draws the front panel and, for a listed set of styles, the back.
' GetSloperArmDrop drives the sequence: BodiceSloperFrontArmhole computes the front geometry and
' then calls BodiceSloperBackArmhole, and CalcSloperDropArmhole reads the armhole lengths both
' leave in shared globals. Most state lives in module fields and shared measurement structures, so
' each routine recomputes the neck, shoulder and chest values it needs, and a value read later
' comes from whichever routine last set it. Center front waist is the origin, the side lies toward
' negative X, and points below the waist have negative Y.
Partial Module modSloperStyles
    ''' <summary>
    ''' These module fields are shared by all the sloper routines and are overwritten on every pass.
    ''' Read them only after the routine that sets them has run in the current sequence.
    ''' </summary>
    Private BWDart As Double
    Private SideBottomLength As Double
    Private lReturnVal As Long
    Private dPantSsLength As Double
    Private WaistLen1 As Double
    Private WaistLen2 As Double
    Private WaistLen3 As Double
    Private WaistLen4 As Double
    Private dSloperFSideseamLength As Double
    Private dSloperShlth As Double
    Private ArmscyeTop As Point2d
    Private FMidCrotch As Point2d
    Private BMidCrotch As Point2d
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private FWaistLenBefore As Double
    Private BWaistLenBefore As Double
    Private FUDartPoint As Point2d
    Private SideLength As Double
    Private BArmDepth As Point2d
    Private NewBShldArm As Point2d
    Private UarmMid As Point2d
    Private LArmMid As Point2d
    Private SloperLeftDt As Point2d
    Private SloperRightDt As Point2d
    Private SloperBShoulderDtPt As Point2d
    Private BWaistLen As Double
    Private CbAtNeck As Double
    Private CfAtNeck As Double
    Private SloperFShoulderPt As Point2d
    Private Ss As Point2d
    Private Inseam As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private WaistRightDart As Point2d
    Private WaistLeftDart As Point2d
    Private Cb As Double
    Private Fb As Double
    Private Bsw As Double
    Private Neck As Double
    Private BShHt As Double
    Private BShLth As Double
    Private SloperBShoulderPt As Point2d
    Private MidShlth As Point2d
    Private DartLength As Double
    Private Distance As Double
    Private FHip As Double
    Private BHip As Double
    Private BChest As Double
    Private ChestDiff As Double
    Private SloperBNeckPt As Point2d
    Private dpP0 As Point2d
    Private dpP2 As Point2d
    Private FShHt As Double
    Private FChest As Double
    Private Cwd As Double
    Private Ff As Double
    Private FSw As Double
    Private Depth As Double
    Private Chest As Double
    Private RiseA As Double
    Private RiseB As Double
    Private FShRise As Double
    Private FWaistLen As Double
    Private BustAdj As Double
    Private SloperFNeckPt As Point2d
    Private BUDartPoint As Point2d
    Private BLDartPoint As Point2d
    Private FLDartPoint As Point2d
    Private FArmDepth As Point2d
    Private SloperFShLth As Double
    ''' <summary>
    ''' Grows by 0.01 on every CalcSloperDropArmhole call and is reset only in GetSloperArmDrop.
    ''' Each extra pass of the drop loop therefore flattens the trial sleeve cap a little more.
    ''' </summary>
    Private gdSloperCapIncrement As Double
    ''' <summary>
    ''' Stays 0 when the first cap check passes. Otherwise it holds the total ArmDrop reached by the
    ''' loop, which includes the user's ArmDropSetting.
    ''' </summary>
    Private SloperArmDrop As Double
    Private Sideseam As Double
    Private CFront As Double
    Private CBack As Double
    Private Crotch As Double
    Private SloperCf As Double
    Private SloperFWidth As Double
    Private SloperFSlope As Double
    Private SloperBSlope As Double

    Friend Sub GetSloperArmDrop()
        Dim SloperDropArmHole As Boolean
        SloperArmDrop = 0
        gdSloperCapIncrement = 0
        ' The search starts from the user's own drop setting, so the loop only adds to it and
        ' never goes below it.
        udtShell.ArmDrop = SloperArmDrop + udtShell.ArmDropSetting
        ' This one call refreshes both the front and the back armhole lengths, because the front
        ' routine finishes by calling BodiceSloperBackArmhole.
        BodiceSloperFrontArmhole()
        CalcSloperDropArmhole(SloperDropArmHole)
        ' Lowers the armhole 1/8 per pass until the cap check passes or the drop passes 4.
        ' SloperArmDrop stays 0 when no drop is needed.
        Do Until Not SloperDropArmHole Or udtShell.ArmDrop > 4
            udtShell.ArmDrop = udtShell.ArmDrop + 1 / 8
            SloperArmDrop = udtShell.ArmDrop
            BodiceSloperFrontArmhole()
            CalcSloperDropArmhole(SloperDropArmHole)
        Loop
        ' Drawing comes only after the loop, so the front panel uses the final ArmDrop.
        SheathSloperFront()
        Select Case udtStyleText.UStyle
            Case "Kalasiris", "Mantle 2", "Cloak", "Cape 2", "Yoked Chemise", "Raglan Chemise"
                SheathSloperBack()
        End Select
    End Sub

    ''' <summary>
    ''' The result is returned through the ByRef flag. If an exception is caught, the flag keeps
    ''' whatever value the caller passed in, so the drop loop repeats its previous decision.
    ''' </summary>
    Friend Sub CalcSloperDropArmhole(ByRef SloperDropArmHole As Boolean)
        Try
            'this sets the flag to true if the armhole is being dropped too much based on the bicep+ 3/4" ease
            Dim BCapLen As Double, FCapLen As Double, LB As Double, LF As Double, SEaseRatio As Double, CapLen As Double, SleeveWid As Double, CapEase As Double, BicepEase As Double
            ' The ratio is reduced by twice the increment. The increment is only bumped after use,
            ' so the first call uses 0.7, the second 0.68, and so on.
            SEaseRatio = (0.7 - gdSloperCapIncrement)
            SEaseRatio = SEaseRatio - gdSloperCapIncrement
            LB = gdSloperBArmLength + 0.15
            LF = gdSloperFArmLength + 0.15
            ' The average of the two lengths is used only when they are equal. Otherwise one of
            ' the next two lines replaces it with the longer length times the ratio.
            CapEase = (LB + LF) / 2 * SEaseRatio
            If LB > LF Then CapEase = LB * SEaseRatio
            If LF > LB Then CapEase = LF * SEaseRatio

            ' Each half-cap width is the horizontal leg of a right triangle, with the armhole
            ' length (plus 0.15) as the hypotenuse and CapEase as the cap height. For example, LB
            ' = LF = 9.85 at ratio 0.7 gives CapEase 6.895 and Sqrt(97.02 - 47.54) ≈ 7.03, so
            ' CapLen ≈ 14.07.
            BCapLen = Math.Sqrt(LB ^ 2 - CapEase ^ 2)
            FCapLen = Math.Sqrt(LF ^ 2 - CapEase ^ 2)
            CapLen = BCapLen + FCapLen
            'Check Top Width and decrease amount if necessary
            If CapLen > udtSetting.SleeveHemCir Then
                SleeveWid = udtSetting.SleeveHemCir
            Else
                SleeveWid = CapLen - 2
            End If
            ' The result lies one fifth of the way from CapLen toward SleeveWid. With CapLen 14.07
            ' and a hem of 10, it is 14.07 - 0.81 ≈ 13.26, which passes a bicep of 12 (limit
            ' 12.75). When the hem is not narrower than the cap, SleeveWid is CapLen - 2, so this
            ' is always CapLen - 0.4.
            BicepEase = CapLen - (CapLen - SleeveWid) / 5
            gdSloperCapIncrement = gdSloperCapIncrement + 0.01
            If BicepEase < udtMeas.Bicep + 0.75 Then
                SloperDropArmHole = True
            Else
                SloperDropArmHole = False
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Computes front armhole geometry and lengths without drawing anything. It stores the front
    ''' side-seam length that the back routine needs, and then calls that routine last.
    ''' </summary>
    Friend Sub BodiceSloperFrontArmhole()
        SloperBustCupAdjustment(BustAdj)

        CalcSloperNeckline(Cb)

        CalcSloperNeckShoulderPoints(BustAdj)

        'CALCULATE CHEST WIDTH
        Chest = FSw - 0.25 + udtShell.FChestWidth
        Depth = SloperCf / 3 * 2 '** CHANGED AS PER CORRECTION SHEET
        ' BChest is a quarter of the underbust plus 4 plus ease, and ChestDiff is how much a
        ' quarter of the chest with ease exceeds it. For example, with underbust 32, chest 40 and
        ' ease 2, BChest is 9.5 and the quarter chest is 10.5, so ChestDiff is 1 and FChest
        ' becomes 11.5. When the chest quarter is smaller, ChestDiff clamps to 0.
        BChest = (udtMeas.UnderBust + 4 + udtShell.ChestEase) / 4
        ChestDiff = (udtMeas.ChestCir + udtShell.ChestEase) / 4 - BChest
        If ChestDiff < 0 Then ChestDiff = 0
        FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4 + ChestDiff
        FChest = FChest + udtShell.SideArmPoint

        'calculate the bust and center front dart
        CalcSloperSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
        ' The dart routine also sets FArmDepth. Its X is replaced here with the front chest width,
        ' and its Y is raised by twice the bust adjustment.
        FArmDepth.X = -FChest
        FArmDepth.Y = FArmDepth.Y + BustAdj * 2
        UarmMid.X = SloperFShoulderPt.X + 0.125
        UarmMid.Y = SloperFShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X + 0.25 - udtShell.FChestWidth
        ' The armscye turning point sits halfway down from the shoulder point to the arm depth,
        ' moved by the user's chest-level setting.
        ArmscyeTop.Y = SloperFShoulderPt.Y - (SloperFShoulderPt.Y - FArmDepth.Y) / 2 + udtShell.FChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        ' The front armhole is measured as two arcs: shoulder point to ArmscyeTop through UarmMid,
        ' then down to FArmDepth through LArmMid. Their sum is what CalcSloperDropArmhole reads.
        gdSloperFArmTop = LENGTHOFARC(SloperFShoulderPt, UarmMid, ArmscyeTop)
        gdSloperFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdSloperFArmLength = gdSloperFArmTop + gdSloperFArmBot
        LegLength = LINELENGTH(FArmDepth, SideTop)
        ' This side-seam length runs from the arm depth to the side waist and leaves out the dart
        ' opening between SideTop and SideBottom. The back routine uses it to place the back arm
        ' depth.
        dSloperFSideseamLength = LegLength + LINELENGTH(SideBottom, FSideWaist)

        ' This call must come after dSloperFSideseamLength is set above, because the back arm
        ' depth is computed against it.
        BodiceSloperBackArmhole()

    End Sub

    Friend Sub BodiceSloperBackArmhole()
        ' Back sloper work goes on layer 196, while the front goes on layer 195.
        gActiveCAD.SetLayer(-1, 196)
        gActiveCAD.SetColor(-1, colSloper)

        CalcSloperNeckline(Cb)

        CalcSloperNeckShoulderPoints(BustAdj)

        Depth = SloperCf / 3 * 2 '** CHANGED AS PER CORRECTION SHEET
        Dim Ssx As Double
        Ssx = Depth + 1 - udtMeas.Cb / 2

        Cwd = udtShell.BTorsoDartPosition
        BWDart = GetBackDartWidth(BWaist, BHip)
        BChest = (udtMeas.UnderBust + 4 + udtShell.ChestEase) / 4
        ChestDiff = (udtMeas.ChestCir + udtShell.ChestEase) / 4 - BChest '** CHANGED AS PER CORRECTION SHEET 042809
        If ChestDiff < 0 Then ChestDiff = 0 ' ** added as per correction sheet 44
        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4

        ' Both branches amount to subtracting SideArmPoint. The front chest adds the same amount,
        ' so the setting moves width between back and front and keeps the total.
        If udtShell.SideArmPoint > 0 Then
            BChest = BChest - udtShell.SideArmPoint
        ElseIf udtShell.SideArmPoint < 0 Then
            BChest = BChest + Math.Abs(udtShell.SideArmPoint)
        End If
        ' Back X positions are measured inward from gdSloperBodyWidth rather than from the origin,
        ' so the back side lies at body width minus the quarter measurement.
        BArmDepth.X = -(gdSloperBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' The side waist is set 0.75 inside the back hip width. The side hip lies at the full back
        ' hip width, down by HipDepth.
        BSideWaist.X = -(gdSloperBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        BSideHip.X = -(gdSloperBodyWidth - BHip)
        BSideHip.Y = -udtShell.HipDepth
        ' CalcSloperBackArmDepth receives the front side-seam length, the back side waist,
        ' ArmscyeTop and BArmDepth. It runs before the back arcs are built, so they use whatever
        ' BArmDepth it leaves.
        CalcSloperBackArmDepth(dSloperFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        UarmMid.X = SloperBShoulderPt.X - 0.125
        UarmMid.Y = SloperBShoulderPt.Y - 0.75
        ' This mirrors the front construction with the X offsets reversed: UarmMid sits 0.125
        ' inside the shoulder, and the chest-width setting moves ArmscyeTop the other way.
        ArmscyeTop.X = UarmMid.X - 0.25 + udtShell.BChestWidth
        ArmscyeTop.Y = SloperBShoulderPt.Y - (SloperBShoulderPt.Y - BArmDepth.Y) / 2 + udtShell.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        gdSloperBArmTop = LENGTHOFARC(SloperBShoulderPt, UarmMid, ArmscyeTop)
        gdSloperBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdSloperBArmLength = gdSloperBArmTop + gdSloperBArmBot

    End Sub

    Friend Sub SheathSloperFront()
        Try
            gActiveCAD.SetLayer(-1, 195)
            gActiveCAD.SetColor(-1, colSloper)
            ' A zero finished length falls back to knee depth, and the value is written back into
            ' the shared settings.
            If udtShell.FinLength = 0 Then udtShell.FinLength = udtShell.KneeDepth

            Dim NumDarts As Integer
            Dim DartLgth As Double, FrontDartLgth As Double
            DrawSloperWomen()
            SloperBustCupAdjustment(BustAdj)
            CalcSloperNeckline(Cb)
            CalcSloperNeckShoulderPoints(BustAdj)

            Depth = SloperCf / 3 * 2 '** CHANGED AS PER CORRECTION SHEET
            Cwd = -udtSetting.DartPtHorz
            ' A positive shoulder-length setting first raises the shoulder point by 1/4. In either
            ' case, the point is then passed to Locate together with the neck point and the
            ' negated setting.
            If udtShell.ShoulderLength <> 0 Then
                If udtShell.ShoulderLength > 0 Then
                    SloperFShoulderPt.Y = SloperFShoulderPt.Y + 1 / 4
                End If
                Locate(SloperFShoulderPt, SloperFNeckPt, -udtShell.ShoulderLength, SloperFShoulderPt)
            End If
            'CALCULATE CHEST WIDTH
            BChest = (udtMeas.UnderBust + 4 + udtShell.ChestEase) / 4
            ChestDiff = (udtMeas.ChestCir + udtShell.ChestEase) / 4 - BChest '** CHANGED AS PER CORRECTION SHEET 042809
            If ChestDiff < 0 Then ChestDiff = 0      ' ** added as per correction sheet 44
            FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4 + ChestDiff
            FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
            BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
            FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
            BHip = (udtMeas.HipCir + udtShell.HipEase) / 4

            FChest = FChest + udtShell.SideArmPoint
            FHip = FHip + udtShell.SideHipPoint
            FSideHip.X = -FHip
            FSideHip.Y = -udtShell.HipDepth

            Select Case udtShell.NumFTorsoDarts
                Case 2
                    ' The hip-to-waist difference, less 3/4, becomes the total front dart intake
                    ' and is halved when there are two darts. For example, FHip 10 and FWaist 7.25
                    ' give 2.0 for one dart or 1.0 each for two, with a floor of 1/4. FHip already
                    ' includes SideHipPoint at this point.
                    FrontDartLgth = ((FHip - 3 / 4) - FWaist) / 2
                    If FrontDartLgth < 1 / 4 Then FrontDartLgth = 1 / 4     '.25
                Case Else
                    FrontDartLgth = (FHip - 3 / 4) - FWaist         '.75
                    If FrontDartLgth < 1 / 4 Then FrontDartLgth = 1 / 4     '.25
            End Select

            CalcSloperSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' This repeats the bust lift applied in BodiceSloperFrontArmhole, because the dart
            ' routine has just reset FArmDepth.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            FUDartPoint.X = -udtShell.BustPoint
            FUDartPoint.Y = SloperCf + 2.75 - udtShell.BustDepth - udtShell.UFDartLength + BustAdj
            ' The waist dart legs straddle the bust-point X on the waist line. The lower dart
            ' point drops LFDartLength below the waist at the same X.
            WaistLeftDart.X = FUDartPoint.X - FrontDartLgth / 2
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FrontDartLgth / 2
            WaistRightDart.Y = 0
            FLDartPoint.X = FUDartPoint.X
            FLDartPoint.Y = -udtShell.LFDartLength

            UarmMid.X = SloperFShoulderPt.X + 0.125
            UarmMid.Y = SloperFShoulderPt.Y - 3 / 4
            ArmscyeTop.X = UarmMid.X + 0.25 - udtShell.FChestWidth 'this accounts for wide chest width settings
            ArmscyeTop.Y = SloperFShoulderPt.Y - (SloperFShoulderPt.Y - FArmDepth.Y) / 2 + udtShell.FChestLevel
            ' For chests of 45 or more, the lower armhole control point sits 1/4 inside the arm
            ' depth at the same height. This gives a deeper scoop than the default point, which is
            ' 1/4 below ArmscyeTop.
            If udtMeas.ChestCir >= 45 Then
                LArmMid.X = FArmDepth.X + 0.25
                LArmMid.Y = FArmDepth.Y
            Else
                LArmMid.X = ArmscyeTop.X
                LArmMid.Y = ArmscyeTop.Y - 0.25
            End If

            'CALCULATE SIDE SEAM WITH VERT DART FOR LABELS
            CfAtNeck = SloperCf - udtShell.FNeckDepth + BustAdj * 2
            dpP0.X = 0
            dpP0.Y = FArmDepth.Y
            AddLineBP(dpP0, FArmDepth)

            'LABELS *** TOP
            DrawSloperBustPt(BustAdj)

            '*** LEFT
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = CfAtNeck
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = CfAtNeck
            dpP1.X = -0.25
            dpP1.Y = CfAtNeck
            dpP2.X = SloperFNeckPt.X + 0.6875
            dpP2.Y = CfAtNeck + 0.8125
            ' The neck curve runs from the center-front neck through a control point 1/4 toward
            ' the side, ending at the neck point.
            AddArcBP(dpP0, dpP1, SloperFNeckPt)

            'LABELS **** TOP
            AddLineBP(SloperFNeckPt, SloperFShoulderPt)
            SloperFShLth = LINELENGTH(SloperFNeckPt, SloperFShoulderPt)
            AddArcBP(SloperFShoulderPt, UarmMid, ArmscyeTop)
            ' These lengths overwrite the values set by BodiceSloperFrontArmhole. They can differ
            ' because the shoulder point may have been moved above, and the lower control point
            ' depends on chest size.
            gdSloperFArmTop = LENGTHOFARC(SloperFShoulderPt, UarmMid, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdSloperFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdSloperFArmLength = gdSloperFArmTop + gdSloperFArmBot

            AddLineBP(FArmDepth, SideTop)
            LegLength = LINELENGTH(FArmDepth, SideTop)
            '*** CALCULATE SIDE TOP DART
            AddLineBP(SideDartPt, SideTop)
            '*** CALCULATE SIDE BOTTOM DART
            AddLineBP(SideDartPt, SideBottom)
            AddLineBP(SideBottom, FSideWaist)
            dSloperFSideseamLength = LegLength + LINELENGTH(SideBottom, FSideWaist)

            AddLineBP(WaistLeftDart, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            ' The lower legs of the first dart are drawn for every garment type except 20, 16, 3
            ' and 5. Type 20 needs a kaftan or kameez style with ULength 0 or 4, type 16 needs
            ' ULength 0 or 4, and types 3 and 5 need ULength 4.
            Select Case giGarmentType
                Case 20
                    Select Case udtStyleText.UStyle
                        Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic"
                            Select Case udtStyle.ULength
                                Case 0, 4
                                    AddLineBP(FLDartPoint, WaistRightDart)
                                    AddLineBP(WaistLeftDart, FLDartPoint)
                            End Select
                    End Select
                Case 16
                    Select Case udtStyle.ULength
                        Case 0, 4
                            AddLineBP(FLDartPoint, WaistRightDart)
                            AddLineBP(WaistLeftDart, FLDartPoint)
                    End Select
                Case 3, 5
                    'without hemline dart
                    If udtStyle.ULength = 4 Then
                        AddLineBP(FLDartPoint, WaistRightDart)
                        AddLineBP(WaistLeftDart, FLDartPoint)
                    End If
                Case Else
                    AddLineBP(FLDartPoint, WaistRightDart)
                    AddLineBP(WaistLeftDart, FLDartPoint)
            End Select

            ' The second dart is the first one shifted 2.25 toward the side. Its upper point is
            ' lowered by 1 and its lower point is raised by 1, so it is shorter at both ends.
            If udtShell.NumFTorsoDarts = 2 Then
                DartLgth = 2.25
                NumDarts = 1
                WaistLeftDart.X = WaistLeftDart.X - DartLgth
                WaistLeftDart.Y = 0
                WaistRightDart.X = WaistRightDart.X - DartLgth
                WaistRightDart.Y = 0
                FUDartPoint.X = FUDartPoint.X - DartLgth
                FUDartPoint.Y = FUDartPoint.Y - NumDarts
                FLDartPoint.X = FUDartPoint.X
                FLDartPoint.Y = -(udtShell.LFDartLength - NumDarts)
                AddLineBP(WaistRightDart, FUDartPoint)
                AddLineBP(WaistLeftDart, FUDartPoint)

                ' For types 3, 5 and 16, the second dart's lower legs need ULength 4. Every other
                ' type, including 20, always draws them.
                Select Case giGarmentType
                    Case 3, 5, 16
                        If udtStyle.ULength = 4 Then
                            AddLineBP(WaistRightDart, FLDartPoint)
                            AddLineBP(WaistLeftDart, FLDartPoint)
                        End If
                    Case Else
                        AddLineBP(WaistRightDart, FLDartPoint)
                        AddLineBP(WaistLeftDart, FLDartPoint)
                End Select
            End If

            ' Draws the hip block: center front from the waist down to hip depth, a side curve
            ' through a point 1/4 above the side hip, and the hip line back to center front. The
            ' type and length conditions here match those for the first dart's lower legs, except
            ' that type 16 always draws it.
            Select Case giGarmentType            ' 'widthout the front hem dart
                Case 20
                    Select Case udtStyleText.UStyle
                        Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic"
                            dpP0.X = 0
                            dpP0.Y = 0
                            dpP1.X = 0
                            dpP1.Y = FSideHip.Y
                            AddLineBP(dpP0, dpP1)
                            dpP1.X = FSideHip.X
                            dpP1.Y = FSideHip.Y + 1 / 4
                            AddArcBP(FSideWaist, dpP1, FSideHip)
                            dpP1.X = 0
                            dpP1.Y = FSideHip.Y
                            AddLineBP(FSideHip, dpP1)
                    End Select
                Case 16
                    dpP0.X = 0
                    dpP0.Y = 0
                    dpP1.X = 0
                    dpP1.Y = FSideHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 1 / 4
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                    dpP1.X = 0
                    dpP1.Y = FSideHip.Y
                    AddLineBP(FSideHip, dpP1)
                Case 3, 5   '* bolero can be open, double breasted or bolero with hip bone showing so this code is not applicable
                    If udtStyle.ULength = 4 Then
                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = 0
                        dpP1.Y = FSideHip.Y
                        AddLineBP(dpP0, dpP1)
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y + 1 / 4
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                        dpP1.X = 0
                        dpP1.Y = FSideHip.Y
                        AddLineBP(FSideHip, dpP1)
                    End If
                Case Else
                    dpP0.X = 0
                    dpP0.Y = 0
                    dpP1.X = 0
                    dpP1.Y = FSideHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 1 / 4
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                    dpP1.X = 0
                    dpP1.Y = FSideHip.Y
                    AddLineBP(FSideHip, dpP1)
            End Select

            CfWaistPt.X = 0
            CfWaistPt.Y = 0
            ' The waist line is drawn for every garment type, from center front to the side waist.
            AddLineBP(CfWaistPt, FSideWaist)

            ' The side seam and hem are extended down to FinLength only for the kaftan and kameez
            ' styles of type 20, type 16 with ULength 0, and type 7. Other types stop at the hip
            ' line.
            Select Case giGarmentType           ' 'with the hem dart
                Case 20
                    Select Case udtStyleText.UStyle
                        Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic"
                            dpP1.X = FSideHip.X
                            dpP1.Y = -udtShell.FinLength
                            AddLineBP(FSideHip, dpP1)
                            dpP0.X = FSideHip.X
                            dpP0.Y = -udtShell.FinLength
                            dpP1.X = 0
                            dpP1.Y = -udtShell.FinLength
                            AddLineBP(dpP0, dpP1)
                    End Select
                Case 16
                    If udtStyle.ULength = 0 Then
                        dpP1.X = FSideHip.X
                        dpP1.Y = -udtShell.FinLength
                        AddLineBP(FSideHip, dpP1)
                        dpP0.X = FSideHip.X
                        dpP0.Y = -udtShell.FinLength
                        dpP1.X = 0
                        dpP1.Y = -udtShell.FinLength
                        AddLineBP(dpP0, dpP1)
                    End If
                Case 7  'button dress
                    dpP1.X = FSideHip.X
                    dpP1.Y = -udtShell.FinLength
                    AddLineBP(FSideHip, dpP1)
                    dpP0.X = FSideHip.X
                    dpP0.Y = -udtShell.FinLength
                    dpP1.X = 0
                    dpP1.Y = -udtShell.FinLength
                    AddLineBP(dpP0, dpP1)
            End Select
        Catch ex As Exception
            ' Errors are reported with the method name and the drawing stops. Shapes already added
            ' stay on the drawing.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
End Module
