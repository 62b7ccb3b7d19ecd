' modSloperStyles routines of modSloperStyles.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modSloperStyles

    '=============================================================================
    '=============================================================================
    Friend Sub BodiceSloperFront()
        gActiveCAD.SetLayer(-1, 195)
        gActiveCAD.SetColor(-1, colSloper)
        Dim l_BodiceBodyLen As Double
        ' Body length below the waist: garment types 3 and 14 get the hip depth only for length
        ' codes 0, 4 and 5. For any other length it stays at the Double default of 0, so the side
        ' line ends at the waist and no CF extension or hip line is drawn below it.
        Select Case giGarmentType
            Case 3, 14
                Select Case udtStyle.ULength
                    Case 0, 4, 5
                        l_BodiceBodyLen = -udtShell.HipDepth
                    Case Else
                End Select
            Case Else
                l_BodiceBodyLen = -udtShell.HipDepth
        End Select
        '
        dSloperShlth = System.Math.Round(((udtMeas.FWidth - (udtMeas.NeckCir / 3.14159265358979)) / 2.0#) - 5.0# / 8.0#, 2)
        '
        FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4.0#
        FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4.0#
        FHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
        ' Chest and hip quarters are both set to the larger of the two, so the side line drawn
        ' later from hip level to the armhole depth is vertical. For example, chest 24 + 2 ease
        ' gives 6.5 and hip 26 + 2 gives 7, so FChest becomes 7. Equal values pass both tests
        ' unchanged.
        If FHip > FChest Then
            FChest = FHip
        ElseIf FChest > FHip Then
            FHip = FChest
        End If
        '
        Depth = udtMeas.Cb * 0.44
        'Calculate & Establish the Neck points.
        Ff = udtMeas.Cf + 1.5 + udtShell.FNeckPoint
        ' Half the front width is the shoulder point's horizontal distance from CF. FShHt below
        ' takes Math.Sqrt of gdFSlope² − FSw², so a half width larger than gdFSlope gives NaN.
        FSw = udtMeas.FWidth / 2.0#
        'Calculate the Y distance to the shoulder
        FShHt = System.Math.Sqrt(gdFSlope ^ 2 - FSw ^ 2)
        ' The neck-to-shoulder line is solved as a right triangle. RiseA is the drop from neck
        ' height Ff to shoulder height FShHt, and RiseB is the squared run left over for the
        ' rounded shoulder length dSloperShlth (front width 10 and neck 12 give (10 − 12/π)/2 −
        ' 5/8 ≈ 2.47). With Ff 12, FShHt 10 and length 2.47, RiseA is 2, RiseB ≈ 2.10 and the run
        ' ≈ 1.45, so FSw 5 gives FShRise ≈ 3.55. A RiseA longer than the shoulder makes RiseB
        ' negative and the root NaN.
        RiseA = Ff - FShHt
        RiseB = dSloperShlth ^ 2 - RiseA ^ 2
        FShRise = FSw - System.Math.Sqrt(RiseB)
        ' The armhole depth point sits at the chest quarter, Depth (44% of the CB measure) below
        ' the CF measure, lowered further by ArmDrop.
        FArmDepth.X = -FChest
        FArmDepth.Y = (udtMeas.Cf - Depth) - udtShell.ArmDrop
        SloperFNeckPt.X = -FShRise
        SloperFNeckPt.Y = Ff
        SloperFShoulderPt.X = -FSw
        SloperFShoulderPt.Y = FShHt
        ' The Locate result is written back into SloperFNeckPt itself, so the neck arc and
        ' shoulder line drawn below use the adjusted point, not the one built from FShRise.
        Locate(SloperFNeckPt, SloperFShoulderPt, udtShell.NeckWidth, SloperFNeckPt)
        CfAtNeck = udtMeas.Cf - udtShell.FNeckDepth
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = CfAtNeck
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0.0#
        dpP0.Y = FArmDepth.Y
        AddLineBP(dpP0, FArmDepth)
        dpP0.X = 0.0#
        dpP0.Y = CfAtNeck
        dpP1.X = (-1.0# / 4.0#) + udtShell.FNeckWidth
        dpP1.Y = CfAtNeck
        ' The neck curve runs from the CF neck point, through a point at CF neck height offset by
        ' FNeckWidth − 1/4, to the shoulder-side neck point.
        AddArcBP(dpP0, dpP1, SloperFNeckPt)
        AddLineBP(SloperFNeckPt, SloperFShoulderPt)
        ' This shared length is read by BodiceSloperBack to give the back shoulder the same
        ' length, so the front must be drawn first.
        SloperFShLth = LINELENGTH(SloperFNeckPt, SloperFShoulderPt)
        'Establish the armscye points
        'Shoulder Point
        UarmMid.X = SloperFShoulderPt.X + 0.125
        ' UarmMid sits 1/8 toward CF from the shoulder point and 3/4 below it. ArmscyeTop's height
        ' is halfway between shoulder height and armhole depth, shifted by FChestLevel. For
        ' example, shoulder 10 and armhole 4 give 7 + FChestLevel.
        UarmMid.Y = SloperFShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X + 0.25) - udtShell.FChestWidth
        ArmscyeTop.Y = ((SloperFShoulderPt.Y - (SloperFShoulderPt.Y - FArmDepth.Y) / 2.0#) + udtShell.FChestLevel)
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        ' Draw the front armhole Shape
        'Shoulder Point to Around Shoulder to the underarm
        AddArcBP(SloperFShoulderPt, UarmMid, ArmscyeTop)
        ' The armhole is two arcs. Each length is measured right after it is drawn, and the two
        ' are summed into the shared gdSloperFArmLength.
        gdSloperFArmTop = LENGTHOFARC(SloperFShoulderPt, UarmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        gdSloperFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdSloperFArmLength = gdSloperFArmTop + gdSloperFArmBot
        '
        'Draw hip line
        dpP0.X = -FHip
        dpP0.Y = l_BodiceBodyLen
        ' The side line goes from hip level up to the armhole depth. When l_BodiceBodyLen is 0, it
        ' starts at the waist instead.
        AddLineBP(dpP0, FArmDepth)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = -FWaist
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        ' The same type and length test as above decides whether the CF extension and hip line are
        ' drawn. Garment type 5 is the only other type that stops at the waist line.
        Select Case giGarmentType
            Case 3, 14
                Select Case udtStyle.ULength
                    Case 0, 4, 5
                        dpP0.X = 0.0#
                        dpP0.Y = 0.0#
                        dpP1.X = 0.0#
                        dpP1.Y = l_BodiceBodyLen
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = -FHip
                        dpP0.Y = l_BodiceBodyLen
                        dpP1.X = 0.0#
                        dpP1.Y = l_BodiceBodyLen
                        AddLineBP(dpP0, dpP1)
                    Case Else
                End Select
            Case Else
                'draw the sloper side and CF length
                If giGarmentType <> 5 Then
                    dpP0.X = 0.0#
                    dpP0.Y = 0.0#
                    dpP1.X = 0.0#
                    dpP1.Y = l_BodiceBodyLen
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = -FHip
                    dpP0.Y = l_BodiceBodyLen
                    dpP1.X = 0.0#
                    dpP1.Y = l_BodiceBodyLen
                    AddLineBP(dpP0, dpP1)
                End If
        End Select
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub BodiceSloperBack()
        ' Back coordinates are mirrored: CB lies on x = −gdSloperBodyWidth and each width v is
        ' placed at −(gdSloperBodyWidth − v). For example, body width 20 and BChest 7 put the
        ' armhole depth at x = −13.
        gActiveCAD.SetLayer(-1, 196)
        gActiveCAD.SetColorRGB(-1, colSloper)
        'This sub draws in the back side of the sloper
        Dim l_BodiceBodyLen As Double
        Select Case giGarmentType
            Case 3, 14
                Select Case udtStyle.ULength
                    Case 0, 4, 5
                        l_BodiceBodyLen = -udtShell.HipDepth
                    Case Else
                End Select
            Case Else
                l_BodiceBodyLen = -udtShell.HipDepth
        End Select
        'Calculate
        BChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4.0#
        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4.0#
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
        ' When the hip exceeds the chest, the chest quarter is raised to the hip, as on the front,
        ' so the side line runs straight.
        If BHip > BChest Then
            BChest = BHip
        ElseIf FChest > BHip Then
            BHip = BChest
        End If
        'Establish the CB and FB Points
        Cb = udtMeas.Cb
        Fb = Cb + 0.5 + udtShell.BNeckPoint
        Depth = udtMeas.Cb * 0.44
        'shoulder ==========
        'Establish backWidth of back, ht/ 2
        Bsw = udtMeas.BWidth / 2.0#
        'Y distance to the shoulder
        BShHt = System.Math.Sqrt(gdBSlope ^ 2 - (udtMeas.BWidth / 2.0#) ^ 2)
        ' Back neck offset from CB: a neck measure of 12 gives ((13 / 2) − 1) / 2 = 2.75.
        Neck = (((udtMeas.NeckCir + 1.0#) / 2.0#) - 1.0#) / 2.0#
        BArmDepth.X = -(gdSloperBodyWidth - BChest)
        ' Armhole depth uses the same formula as the front (Cf − Depth − ArmDrop), so the front
        ' and back armholes end at the same height.
        BArmDepth.Y = (udtMeas.Cf - Depth) - udtShell.ArmDrop
        BSideWaist.X = -(gdSloperBodyWidth - BChest)
        BSideWaist.Y = 0.0#
        SloperBNeckPt.X = -(gdSloperBodyWidth - Neck)
        SloperBNeckPt.Y = Fb
        SloperBShoulderPt.X = -(gdSloperBodyWidth - Bsw)
        SloperBShoulderPt.Y = BShHt
        Locate(SloperBNeckPt, SloperBShoulderPt, udtShell.NeckWidth, SloperBNeckPt)
        CbAtNeck = Cb - udtShell.BNeckDepth
        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = 0.0#
        dpP1.X = -gdSloperBodyWidth
        dpP1.Y = CbAtNeck
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = CbAtNeck
        dpP1.X = -(gdSloperBodyWidth - 1.0# / 2.0#)
        dpP1.Y = CbAtNeck
        AddArcBP(dpP0, dpP1, SloperBNeckPt)
        ' This second Locate rewrites the shoulder point using the front shoulder length saved by
        ' BodiceSloperFront, so both shoulders match.
        Locate(SloperBNeckPt, SloperBShoulderPt, SloperFShLth, SloperBShoulderPt)
        AddLineBP(SloperBNeckPt, SloperBShoulderPt)
        ' Armhole control points mirror the front: the small offsets change sign because the back
        ' grows toward +x, and BChestWidth and BChestLevel shift both points.
        UarmMid.X = (SloperBShoulderPt.X - 0.125) + udtShell.BChestWidth
        UarmMid.Y = (SloperBShoulderPt.Y - 0.75) + udtShell.BChestLevel
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtShell.BChestWidth
        ArmscyeTop.Y = (SloperBShoulderPt.Y - (SloperBShoulderPt.Y - BArmDepth.Y) / 2.0#) + udtShell.BChestLevel
        AddArcBP(SloperBShoulderPt, UarmMid, ArmscyeTop)
        ' As on the front, the two arc lengths are summed into the shared gdSloperBArmLength.
        gdSloperBArmTop = LENGTHOFARC(SloperBShoulderPt, UarmMid, ArmscyeTop)
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdSloperBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdSloperBArmLength = gdSloperBArmTop + gdSloperBArmBot
        '
        'Draw hip line
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        AddLineBP(dpP0, BArmDepth)
        dpP0.X = -(gdSloperBodyWidth - BHip)
        dpP0.Y = l_BodiceBodyLen
        AddLineBP(BArmDepth, dpP0)
        dpP0.X = -(gdSloperBodyWidth - BWaist)
        dpP0.Y = 0.0#
        dpP1.X = -gdSloperBodyWidth
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        ' Same type and length test as the front for the CB extension and hip line.
        Select Case giGarmentType
            Case 3, 14
                Select Case udtStyle.ULength
                    Case 0, 4, 5
                        dpP0.X = -gdSloperBodyWidth
                        dpP0.Y = 0.0#
                        dpP1.X = -gdSloperBodyWidth
                        dpP1.Y = l_BodiceBodyLen
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = -(gdSloperBodyWidth - BHip)
                        dpP0.Y = l_BodiceBodyLen
                        dpP1.X = -gdSloperBodyWidth
                        dpP1.Y = l_BodiceBodyLen
                        AddLineBP(dpP0, dpP1)
                    Case Else
                End Select
            Case Else
                'draw the sloper side and CF length
                If giGarmentType <> 5 Then
                    dpP0.X = -gdSloperBodyWidth
                    dpP0.Y = 0.0#
                    dpP1.X = -gdSloperBodyWidth
                    dpP1.Y = l_BodiceBodyLen
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = -(gdSloperBodyWidth - BHip)
                    dpP0.Y = l_BodiceBodyLen
                    dpP1.X = -gdSloperBodyWidth
                    dpP1.Y = l_BodiceBodyLen
                    AddLineBP(dpP0, dpP1)
                End If
        End Select
        ' The back layer is moved by gdSloperXOffset through SeparatePieces so it sits apart from
        ' the front; the front bodice is not moved here.
        dpP0.X = gdSloperXOffset
        dpP0.Y = 0.0#
        SeparatePieces(196, dpP0)
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub SloperLeotardFront()
        ' Leotard quarters use the bare measures without ease, and chest and hip are not
        ' equalised. The Try also covers SloperLeotardBack, called at the end, so its errors reach
        ' GeneralError under this method's name.
        Try
            Dim FGrain, dFBDelta, Cf As Double
            Dim dpP01, dpP11 As Point2d
            gActiveCAD.SetLayer(-1, 195)
            gActiveCAD.SetColor(-1, colSloper)
            Depth = (udtMeas.Cb * (44.0# / 100.0#))
            'Calculate
            FChest = udtMeas.ChestCir / 4.0#
            FWaist = udtMeas.WaistCir / 4.0#
            FHip = udtMeas.HipCir / 4.0#
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0.0#

            ' Crotch is the depth below the waist, and dFBDelta sets the hip-curve level. A crotch
            ' length of 30 gives Crotch 13.75 and dFBDelta 5.875, so the hip arc points fall at y
            ' −5.375 and −5.75.
            Crotch = (udtMeas.CrotchLength / 2.0#) - (1.0# + 1.0# / 4.0#)
            dFBDelta = (Crotch / 2.0#) - 1.0#
            ' This local FGrain, half the crotch width, shadows the module FGrain used by the
            ' pants routines, which stays untouched.
            FGrain = udtShell.CrotchWidth / 2.0#
            'Establish the CF and FF Points
            Cf = udtMeas.Cf
            'Calculate & Establish the Neck points.
            Ff = udtMeas.Cf + 1.5 + udtShell.FNeckPoint
            FSw = udtMeas.FWidth / 2.0#
            'Calculate the Y distance to the shoulder
            FShHt = System.Math.Sqrt(gdFSlope ^ 2 - FSw ^ 2)
            ' The same right-triangle solution as the bodice, but with the shoulder length taken
            ' straight from ShLth.
            RiseA = Ff - FShHt
            RiseB = udtMeas.ShLth ^ 2 - RiseA ^ 2
            FShRise = FSw - System.Math.Sqrt(RiseB)
            Chest = FSw - (1.0# / 4.0#)
            FArmDepth.X = -FChest
            ' The armhole depth here is 44% of CB measured up from the waist, less ArmDrop, rather
            ' than subtracted from the CF measure.
            FArmDepth.Y = (udtMeas.Cb * (44.0# / 100.0#)) - udtShell.ArmDrop
            SloperFNeckPt.X = -FShRise
            SloperFNeckPt.Y = Ff
            SloperFShoulderPt.X = -FSw
            SloperFShoulderPt.Y = FShHt
            Locate(SloperFNeckPt, SloperFShoulderPt, udtShell.NeckWidth, SloperFNeckPt)
            CfAtNeck = udtMeas.Cf - udtShell.FNeckDepth
            dpP0.X = 0.0#
            dpP0.Y = 0.0#
            dpP1.X = 0.0#
            dpP1.Y = CfAtNeck
            AddLineBP(dpP0, dpP1)
            ' The CF line just added is fetched with Last, made current and selected. It is tagged
            ' with XData slot 5 = 1 only when Last reported success; the back repeats this for the
            ' CB line.
            bReturnVal = gActiveCAD.Last(LastEntity)
            gActiveCAD.SetCurrentEntity(LastEntity)
            gActiveCAD.SetSelected(LastEntity, True)
            NtData = 1
            If bReturnVal Then
                gActiveCAD.SetXData(LastEntity, 5, NtData)
            End If
            dpP0.X = 0.0#
            dpP0.Y = CfAtNeck
            dpP1.X = (-1.0# / 4.0#) + udtShell.FNeckWidth
            dpP1.Y = CfAtNeck
            ' The leotard neck begins with a short flat segment at CF neck height before curving
            ' up to the neck point.
            AddLineBP(dpP0, dpP1)
            dpP0.X = (-1.0# / 4.0#) + udtShell.FNeckWidth
            dpP0.Y = CfAtNeck
            dpP1.X = (-1.0# / 2.0#) + udtShell.FNeckWidth
            dpP1.Y = CfAtNeck + udtShell.FNeckHeight
            AddArcBP(dpP0, dpP1, SloperFNeckPt)
            ' MidChest is built in three steps. Locate works from the shoulder by half the
            ' shoulder-to-armhole drop (shoulder 10, armhole 4 gives 3), then LinePt at −gdRAngle
            ' rewrites it, then its X is reset 1/8 toward CF from the shoulder, so only LinePt's Y
            ' survives.
            Locate(SloperFShoulderPt, SloperFNeckPt, (SloperFShoulderPt.Y - FArmDepth.Y) / 2.0#, MidChest)
            LinePt(SloperFShoulderPt, MidChest, (SloperFShoulderPt.Y - FArmDepth.Y) / 2.0#, -gdRAngle, MidChest)
            MidChest.X = SloperFShoulderPt.X + (1.0# / 8.0#)
            dpP0.X = 0.0#
            dpP0.Y = FArmDepth.Y
            AddLineBP(dpP0, FArmDepth)
            dpP0.X = 0.0#
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)
            AddLineBP(SloperFNeckPt, SloperFShoulderPt)
            ' The leotard armhole is a single arc, so its length alone becomes gdSloperFArmLength.
            AddArcBP(SloperFShoulderPt, MidChest, FArmDepth)
            gdSloperFArmLength = LENGTHOFARC(SloperFShoulderPt, MidChest, FArmDepth)
            ' The shoulder length is saved before SloperLeotardBack runs, since the back reuses
            ' it.
            SloperFShLth = LINELENGTH(SloperFNeckPt, SloperFShoulderPt)
            'Draw hip line
            dpP1.X = -FWaist
            dpP1.Y = 0.0#
            ' dpP01, found from the waist side point toward the armhole at distance 1, is where
            ' the straight side line ends and the hip curve begins.
            Locate(dpP1, FArmDepth, 1.0#, dpP01)
            AddLineBP(FArmDepth, dpP01)
            dpP0.X = -FWaist
            dpP0.Y = 0.0#
            dpP1.X = -FHip
            dpP1.Y = -(dFBDelta - 1.0# / 2.0#)
            dpP2.X = -FHip
            dpP2.Y = -(dFBDelta - 1.0# / 8.0#)
            ' Order matters: dpP11 is found first while dpP0 still holds the waist side point. The
            ' second call then overwrites dpP0 with the 3/4 point that becomes the arc's middle.
            LocatePtArc(dpP0, dpP1, dpP2, 1.0#, dpP11)
            LocatePtArc(dpP0, dpP1, dpP2, 3.0# / 4.0#, dpP0)
            AddArcBP(dpP01, dpP0, dpP11)
            dpP1.X = -FHip
            dpP1.Y = -(dFBDelta - 1.0# / 2.0#)
            dpP2.X = -FHip
            dpP2.Y = -(dFBDelta - 1.0# / 8.0#)
            AddArcBP(dpP11, dpP1, dpP2)
            dpP0.X = -FHip
            dpP0.Y = -(dFBDelta - 1.0# / 8.0#)
            dpP1.X = -FGrain
            dpP1.Y = -Crotch + (1.0# / 4.0#)
            dpP2.X = -FGrain
            dpP2.Y = -Crotch
            ' The seat curve runs from the lower hip point into the crotch corner at (−FGrain,
            ' −Crotch); the point 1/4 above steers it in square.
            AddArcBP(dpP0, dpP1, dpP2)
            dpP0.X = 0.0#
            dpP0.Y = 0.0#
            dpP1.X = 0.0#
            dpP1.Y = -Crotch
            ' The CF line from waist to crotch and the crotch bottom line close the front piece;
            ' it is not moved by SeparatePieces.
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0.0#
            dpP0.Y = -Crotch
            dpP1.X = -FGrain
            dpP1.Y = -Crotch
            AddLineBP(dpP0, dpP1)
            ' Get the back bodice sloper points ============================
            SloperLeotardBack()
        Catch ex As System.Exception
            Dim strFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strFunctionName, ex)
        End Try
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub SloperLeotardBack()
        Dim dBrcWdth, Chest, dFBDelta As Double
        Dim dpP01, dpP11 As Point2d
        gActiveCAD.SetLayer(-1, 196)
        gActiveCAD.SetColor(-1, colSloper)
        Depth = (udtMeas.Cb * (44.0# / 100.0#))
        'Calculate
        BChest = udtMeas.ChestCir / 4.0#
        BWaist = udtMeas.WaistCir / 4.0#
        BHip = udtMeas.HipCir / 4.0#

        ' The crotch and dFBDelta formulas match the front, so the back hip curve and crotch line
        ' sit at the same levels.
        Crotch = (udtMeas.CrotchLength / 2.0#) - (1.0# + 1.0# / 4.0#)

        dFBDelta = (Crotch / 2.0#) - 1.0#

        dBrcWdth = udtShell.CrotchWidth / 2.0#
        'Establish the CB and FB Points
        Fb = udtMeas.Cb + 0.5 + udtShell.BNeckPoint
        'Calculate & Establish the back Y/N points.
        Neck = (((udtMeas.NeckCir + 1.0#) / 2.0#) - 1.0#) / 2.0#
        Bsw = udtMeas.BWidth / 2.0#
        'Calculate the Y distance to the shoulder
        BShHt = System.Math.Sqrt(gdBSlope ^ 2 - (udtMeas.BWidth / 2.0#) ^ 2)
        Chest = BShHt - 3.5 + udtShell.BChestLevel
        BArmDepth.X = -(gdSloperBodyWidth - BChest)
        BArmDepth.Y = (udtMeas.Cb * (44.0# / 100.0#)) - udtShell.ArmDrop
        BSideWaist.X = -(gdSloperBodyWidth - BWaist)
        BSideWaist.Y = 0.0#
        ' The back neck point sits 1/4 nearer CB than the computed Neck offset before Locate
        ' adjusts it.
        SloperBNeckPt.X = -(gdSloperBodyWidth - (Neck - (1.0# / 4.0#)))
        SloperBNeckPt.Y = Fb
        SloperBShoulderPt.X = -(gdSloperBodyWidth - Bsw)
        SloperBShoulderPt.Y = BShHt
        Locate(SloperBNeckPt, SloperBShoulderPt, udtShell.NeckWidth, SloperBNeckPt)
        ' The second Locate rewrites the shoulder point with SloperFShLth from SloperLeotardFront,
        ' which must have run first.
        Locate(SloperBNeckPt, SloperBShoulderPt, SloperFShLth, SloperBShoulderPt)
        'Draw back armhole
        Locate(BSideWaist, BArmDepth, 1.0#, dpP01)
        dpP1.X = -(gdSloperBodyWidth - BHip)
        dpP1.Y = -(dFBDelta - 1.0# / 2.0#)
        dpP2.X = -(gdSloperBodyWidth - BHip)
        dpP2.Y = -(dFBDelta - 1.0# / 8.0#)
        LocatePtArc(BSideWaist, dpP1, dpP2, 1.0#, dpP11)
        Locate(SloperBShoulderPt, SloperBNeckPt, (SloperBShoulderPt.Y - BArmDepth.Y) / 2.0#, MidChest)
        ' This mirrors the front MidChest with +gdRAngle and a 1/8 offset away from CB.
        LinePt(SloperBShoulderPt, MidChest, (SloperBShoulderPt.Y - BArmDepth.Y) / 2.0#, gdRAngle, MidChest)
        MidChest.X = (SloperBShoulderPt.X) - (1.0# / 8.0#)
        'Draw the back neckline and back shoulderline
        Cb = udtMeas.Cb - udtShell.BNeckDepth
        ' Type 14 starts the CB line at the CB edge at the waist. Other types start it 1 unit
        ' inside and rejoin CB near the crotch in the branch below.
        If giGarmentType = 14 Then
            dpP0.X = -gdSloperBodyWidth
            dpP0.Y = 0.0#
        Else
            dpP0.X = -(gdSloperBodyWidth - 1.0#)
            dpP0.Y = 0.0#
        End If

        dpP1.X = -gdSloperBodyWidth
        dpP1.Y = Cb
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(LastEntity)
        gActiveCAD.SetCurrentEntity(LastEntity)
        gActiveCAD.SetSelected(LastEntity, True)
        NtData = 1
        If bReturnVal Then
            gActiveCAD.SetXData(LastEntity, 5, NtData)
        End If
        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = Cb
        ' The back neck is a straight segment out to BNeckWidth and BNeckHeight, then an arc to
        ' the neck point.
        dpP1.X = -(gdSloperBodyWidth - 0.5) + udtShell.BNeckWidth
        dpP1.Y = Cb + udtShell.BNeckHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(gdSloperBodyWidth - 0.5) + udtShell.BNeckWidth
        dpP0.Y = Cb + udtShell.BNeckHeight
        dpP1.X = -(gdSloperBodyWidth - 0.75) + udtShell.BNeckWidth
        dpP1.Y = Cb + udtShell.BNeckHeight
        AddArcBP(dpP0, dpP1, SloperBNeckPt)
        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = BArmDepth.Y
        AddLineBP(dpP0, BArmDepth)
        dpP0.X = -(gdSloperBodyWidth - 1.0#)
        dpP0.Y = BSideWaist.Y
        AddLineBP(dpP0, BSideWaist)
        '===========================================================
        AddLineBP(SloperBNeckPt, SloperBShoulderPt)
        AddArcBP(SloperBShoulderPt, MidChest, BArmDepth)
        gdSloperBArmLength = LENGTHOFARC(SloperBShoulderPt, MidChest, BArmDepth)
        'Draw hip line
        AddLineBP(BArmDepth, dpP01)
        dpP1.X = -(gdSloperBodyWidth - BHip)
        dpP1.Y = -(dFBDelta - 1.0# / 2.0#)
        dpP2.X = -(gdSloperBodyWidth - BHip)
        dpP2.Y = -(dFBDelta - 1.0# / 8.0#)
        ' dpP1 is overwritten with the 3/4 point on the hip arc, which is the middle point for the
        ' next arc.
        LocatePtArc(BSideWaist, dpP1, dpP2, 3.0# / 4.0#, dpP1)
        AddArcBP(dpP01, dpP1, dpP11)
        dpP1.X = -(gdSloperBodyWidth - BHip)
        dpP1.Y = -(dFBDelta - 1.0# / 2.0#)
        dpP2.X = -(gdSloperBodyWidth - BHip)
        dpP2.Y = -(dFBDelta - 1.0# / 8.0#)
        AddArcBP(dpP11, dpP1, dpP2)
        ' The seat drops from the lower hip point through offsets of 2 and 2.75 in both
        ' directions, then the next arc curves into the crotch at dBrcWdth from CB.
        dpP0.X = -(gdSloperBodyWidth - BHip)
        dpP0.Y = -(dFBDelta - 1.0# / 8.0#)
        dpP1.X = -(gdSloperBodyWidth - (BHip - 2.0#))
        dpP1.Y = -(dFBDelta + 2.0#)
        dpP2.X = -(gdSloperBodyWidth - (BHip - 2.75))
        dpP2.Y = -(dFBDelta + 2.75)
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(gdSloperBodyWidth - (BHip - 2.75))
        dpP0.Y = -(dFBDelta + 2.75)
        dpP1.X = -(gdSloperBodyWidth - dBrcWdth - (1.0# / 4.0#))
        dpP1.Y = -(Crotch - 1.0# / 2.0#)
        dpP2.X = -(gdSloperBodyWidth - dBrcWdth)
        dpP2.Y = -(Crotch - 1.0# / 4.0#)
        dpP2.X = -(gdSloperBodyWidth - dBrcWdth)
        dpP2.Y = -Crotch
        AddArcBP(dpP0, dpP1, dpP2)
        ' Type 14 runs CB straight to the crotch. Other types take a 1-unit line from the inset
        ' waist point, then an arc to the CB crotch corner.
        If giGarmentType = 14 Then
            dpP0.X = -gdSloperBodyWidth
            dpP0.Y = 0.0#
            dpP1.X = -gdSloperBodyWidth
            dpP1.Y = -Crotch
            AddLineBP(dpP0, dpP1)
        Else
            dpP0.X = -(gdSloperBodyWidth - 1.0#)
            dpP0.Y = 0.0#
            dpP1.X = -gdSloperBodyWidth
            dpP1.Y = -Crotch
            Locate(dpP0, dpP1, 1.0#, P0)
            AddLineBP(dpP0, P0)
            dpP1.X = -gdSloperBodyWidth
            dpP1.Y = -(Crotch - 1.0# / 4.0#)
            dpP2.X = -gdSloperBodyWidth
            dpP2.Y = -Crotch
            AddArcBP(P0, dpP1, dpP2)
        End If

        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = -Crotch
        dpP1.X = -(gdSloperBodyWidth - udtShell.CrotchWidth / 2.0#)
        dpP1.Y = -Crotch
        AddLineBP(dpP0, dpP1)
        ' SeparatePieces moves layer 196 by (gdSloperXOffset, 0), placing the back beside the
        ' unmoved front.
        dpP0.X = gdSloperXOffset
        dpP0.Y = 0.0#
        SeparatePieces(196, dpP0)
    End Sub

End Module
