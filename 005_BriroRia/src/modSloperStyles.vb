' Builds pattern slopers for a bodice armhole, a sleeve, a skirt and pants from the udtMeas,
' udtShell and udtSetting values, and draws them through gActiveCAD as lines and arcs on layers
' 196 to 199. Points and lengths pass between methods through the module's private fields, so each
' front routine leaves values that the matching back routine reads. BodiceSloperFrontArmhole hands
' its side seam length, ArmscyeTop and LArmMid to BodiceSloperBackArmhole, and PantsSloperFront
' hands dPantSsLength to PantsSloperBack. GetSloperArmDrop repeats the armhole calculation,
' lowering the underarm until CalcSloperDropArmhole is satisfied, before the bodice is drawn. The
' skirt and pants front routines call their back routines last, and every Draw dart routine
' refetches the sloper dimensions into the shared fields before drawing its part of the waistline.
Option Strict Off
Option Explicit On
Module modSloperStyles
    'Garment Sloper Module
    '====================
    'Written : September 1994
    'Last Update :16/03/98
    '=============================================================================
    '=============================================================================
    Private bReturnVal As Boolean
    ''' <summary>
    ''' Length from the front's low-hip side point to its Ss hem point. PantsSloperFront writes it
    ''' and PantsSloperBack reads it to place the back Ss point, so the front must run first.
    ''' </summary>
    Private dPantSsLength As Double
    Private WaistLen1 As Double
    Private WaistLen2 As Double
    Private WaistLen3 As Double
    Private WaistLen4 As Double
    ''' <summary>
    ''' Front underarm-to-waist side seam length from BodiceSloperFrontArmhole;
    ''' BodiceSloperBackArmhole passes it to CalcSloperBackArmDepth, which lays off the back side
    ''' seam with it.
    ''' </summary>
    Private dSloperFSideseamLength As Double
    Private dSloperShlth As Double
    ''' <summary>
    ''' Shared by the front and back armhole routines: the front's value is still here when it is
    ''' passed to CalcSloperBackArmDepth, and only afterwards does the back routine replace it with
    ''' its own mid-armhole point.
    ''' </summary>
    Private ArmscyeTop As Point2d
    Private FMidCrotch As Point2d
    Private BMidCrotch As Point2d
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    Private CfWaistPt As Point2d
    Private BSideWaist As Point2d
    Private FWaistLenBefore As Double
    Private BWaistLenBefore As Double
    Private SideLength As Double
    Private BArmDepth As Point2d
    Private NewBShldArm As Point2d
    Private UarmMid As Point2d
    Private LArmMid As Point2d
    Private SloperLeftDt As Point2d
    Private SloperRightDt As Point2d
    Private SloperBShoulderDtPt As Point2d
    Private BWaistLen As Double
    Private BCrotchPt As Point2d
    Private CbDartPt As Point2d
    Private CbAtNeck As Double
    Private CfAtNeck As Double
    Private MidDart2 As Point2d
    Private MidDart3 As Point2d
    Private CenterWaist As Point2d
    Private RDartLen As Double
    Private LDartLen As Double
    Private SloperFShoulderPt As Point2d
    Private FCrotchPt As Point2d
    Private Ss As Point2d
    Private Inseam As Point2d
    ''' <summary>
    ''' Scratch length reused by most routines for whatever distance the next Locate or LinePt call
    ''' needs; its value only means something right after it is set.
    ''' </summary>
    Private LegLength As Double
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private Cb As Double
    Private Fb As Double
    Private Bsw As Double
    Private Neck As Double
    Private BWaist As Double
    Private BShHt As Double
    Private BShLth As Double
    Private SloperBShoulderPt As Point2d
    Private MidShlth As Point2d
    Private FSideWaist As Point2d
    Private Distance As Double
    Private dAngle As Double
    Private FHip As Double
    Private BHip As Double
    Private BChest As Double
    Private ChestDiff As Double
    Private SloperBNeckPt As Point2d
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are scratch points that the routines set just before they use them for a
    ''' drawing or placement call.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private ArmShelf As Double
    Private FShHt As Double
    Private FChest As Double
    Private Ff As Double
    Private FSw As Double
    Private Depth As Double
    Private Chest As Double
    Private FWaist As Double
    Private RiseA As Double
    Private RiseB As Double
    Private FShRise As Double
    Private FWaistLen As Double
    Private MidChest As Point2d
    Private SloperFNeckPt As Point2d
    Private FArmDepth As Point2d
    ''' <summary>
    ''' NtData and LastEntity carry a tag written with SetXData: a waist or centre-back segment gets
    ''' extended data code 5 with value 1, but only when gActiveCAD.Last reports a last entity.
    ''' </summary>
    Private NtData As Integer
    Private LastEntity As Long
    Private SloperFShLth As Double
    ''' <summary>
    ''' Amount taken off the 0.7 cap ratio. GetSloperArmDrop zeroes it, each CalcSloperDropArmhole
    ''' call raises it by 0.01, and SleeveSloper reads it for the cap height.
    ''' </summary>
    Private gdSloperCapIncrement As Double
    ''' <summary>
    ''' Last underarm drop tried by GetSloperArmDrop's loop; it stays zero if the first check
    ''' already passes.
    ''' </summary>
    Private SloperArmDrop As Double
    Private CbWaistPt As Point2d
    Private SDart As Double
    Private FCwd As Double
    Private BCwd As Double
    Private Sideseam As Double
    Private CFront As Double
    Private CBack As Double
    Private Crotch As Double
    Private FGrain As Double
    Private BGrain As Double
    Private FHem As Double
    Private BHem As Double
    Private FCrotchExt As Double
    Private BCrotchExt As Double
    Private MidDart1 As Point2d
    Private RDart1 As Point2d
    Private LDart1 As Point2d
    Private DartPt1 As Point2d
    Private RDart2 As Point2d
    Private LDart2 As Point2d
    Private DartPt2 As Point2d
    Private RDart3 As Point2d
    Private LDart3 As Point2d
    Private DartPt3 As Point2d
    ''' <summary>
    ''' Width of one front or back waist dart as returned by the dimension routines; every dart
    ''' routine overwrites both on entry.
    ''' </summary>
    Private FDart As Double
    Private BDart As Double

    ''' <summary>
    ''' Finds the underarm drop by trial. Each armhole pass refreshes gdSloperFArmLength and
    ''' gdSloperBArmLength (the front routine calls the back one) before CalcSloperDropArmhole reads
    ''' them, so the armhole must be recomputed before every check. With ArmDropSetting 0 the loop
    ''' can run 33 times and end at an ArmDrop of 4.125, because 4.0 itself still passes the test.
    ''' </summary>
    Friend Sub GetSloperArmDrop()
        SloperArmDrop = 0.0#
        gdSloperCapIncrement = 0.0#
        ' The search starts at the user's drop setting; SloperArmDrop adds nothing here because it
        ' was just zeroed.
        udtShell.ArmDrop = SloperArmDrop + udtShell.ArmDropSetting
        BodiceSloperFrontArmhole()
        Dim SloperDropArmHole As Boolean
        CalcSloperDropArmhole(SloperDropArmHole)
        ' The loop ends when CalcSloperDropArmhole reports False or the drop passes 4. Each pass adds 1/8 to
        ' udtShell.ArmDrop, which BodiceSloperFront uses for the underarm height. The call also
        ' adds 0.01 to the cap increment, and a smaller cap ratio gives a lower cap and a wider
        ' drape for the same armhole lengths.
        Do While SloperDropArmHole = True And udtShell.ArmDrop <= 4.0#
            udtShell.ArmDrop = udtShell.ArmDrop + (1.0# / 8.0#)
            SloperArmDrop = udtShell.ArmDrop
            BodiceSloperFrontArmhole()
            CalcSloperDropArmhole(SloperDropArmHole)
        Loop
        ' The full front and back bodice are drawn only after the drop is fixed, so they use the
        ' final udtShell.ArmDrop.
        BodiceSloperFront()
        BodiceSloperBack()
    End Sub


    ''' <summary>
    ''' Estimates the sleeve width from the current armhole lengths and reports through
    ''' SloperDropArmHole whether it still falls short of the bicep plus 3/4. The cap height dBicep
    ''' is a fraction of the armhole lengths, and the horizontal run of each armhole follows by
    ''' Pythagoras.
    ''' </summary>
    Friend Sub CalcSloperDropArmhole(ByRef SloperDropArmHole As Boolean)
        Try
            Dim BArmLength As Double = gdSloperBArmLength
            Dim FArmLength As Double = gdSloperFArmLength
            Dim dBicep As Double
            Dim dBArm As Double
            Dim dFArm As Double
            Dim NewFArm As Double
            Dim TotalArm As Double
            Dim dResult As Double
            ' The average-length cap height uses 0.7 less the increment, and the next-but-one line
            ' takes the increment off again for the unequal-armhole cases. With an increment of
            ' 0.02 the average case uses 0.68 and the unequal cases use 0.66.
            Dim dCapal As Double = 0.7 - gdSloperCapIncrement
            dBicep = (BArmLength + FArmLength) / 2.0# * dCapal
            dCapal = dCapal - gdSloperCapIncrement
            'solve if a discrepancy exists between the.
            'front and the back armhole
            If BArmLength > FArmLength Then
                ' When the armholes differ, the longer one alone sets the cap height. For example,
                ' back 10.5 and front 10 with ratio 0.7 give 7.35 instead of the average-based
                ' 7.175.
                dBicep = BArmLength * dCapal
            End If
            If FArmLength > BArmLength Then
                dBicep = FArmLength * dCapal
            End If
            '
            dBArm = System.Math.Sqrt(BArmLength ^ 2 - dBicep ^ 2)
            dFArm = System.Math.Sqrt(FArmLength ^ 2 - dBicep ^ 2)
            '
            TotalArm = dBArm + dFArm
            ' NewFArm is capped at the sleeve hem circumference; otherwise it is the total less 2.
            If TotalArm > udtSetting.SleeveHemCir Then
                NewFArm = udtSetting.SleeveHemCir
            Else
                NewFArm = TotalArm - 2.0#
            End If
            '
            dResult = TotalArm - ((TotalArm - NewFArm) / 5.0#)
            ' Raised on every call whatever the outcome, so after GetSloperArmDrop the increment
            ' is 0.01 times the number of checks made.
            gdSloperCapIncrement = gdSloperCapIncrement + 0.01
            If dResult < (udtMeas.Bicep + 0.75) Then
                SloperDropArmHole = True
            Else
                SloperDropArmHole = False
            End If
        Catch ex As System.Exception
            ' On an error, GeneralError reports the method by name and SloperDropArmHole keeps the
            ' value it had on entry.
            Dim strFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Places the front shoulder, underarm and armhole points, with centre front at x = 0 and the
    ''' piece running to negative x. It measures the two armhole arcs into gdSloperFArmTop, Bot and
    ''' Length, stores the side seam length, and then runs the back armhole so both lengths are
    ''' current together.
    ''' </summary>
    Friend Sub BodiceSloperFrontArmhole()
        Ff = udtMeas.Cf + 2.75 + udtShell.FNeckPoint
        FSw = udtMeas.FWidth / 2.0#
        Chest = FSw - 0.25 + udtShell.FChestWidth
        Depth = udtMeas.Cb * 0.44
        'Calculate the Y distance to the shoulder
        FShHt = System.Math.Sqrt(udtMeas.FSlope ^ 2 - FSw ^ 2)
        RiseA = Ff - FShHt
        ' RiseB is a squared difference; if RiseA is longer than the shoulder length it goes
        ' negative, and the square root below gives NaN.
        RiseB = udtMeas.ShLth ^ 2 - RiseA ^ 2
        FShRise = FSw - System.Math.Sqrt(RiseB)
        '
        BChest = (udtMeas.UnderBust + 4.0# + udtShell.ChestEase) / 4.0#
        ChestDiff = (udtMeas.ChestCir + udtShell.ChestEase) / 4.0# - BChest
        If ChestDiff < 0.0# Then ChestDiff = 0.0#
        ' The front gets the quarter chest plus the whole excess over BChest, while the back
        ' routine starts from BChest alone.
        FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4.0# + ChestDiff
        ' The side point shift is added here and taken off the back in BodiceSloperBackArmhole, so
        ' it moves width from one piece to the other.
        FChest = FChest + udtShell.SideArmPoint
        ' The shelf is 15% of the gap between the armhole-level width and the chest line. FChest
        ' 11 and Chest 6.75 (front width 14) give 0.6375, and any gap under about 1.67 falls to
        ' the 0.25 floor below.
        ArmShelf = System.Math.Abs((FChest - Chest) * 0.15)
        ' ========== minimum shoulder "shelf".with a short.
        'underarm
        If ArmShelf < 0.25 Then ArmShelf = 0.25
        FArmDepth.X = -FChest
        ' Depth is 44% of the Cb measurement, so 16 gives 7.04. The underarm sits that far below
        ' the Cf height and is lowered further by the current ArmDrop, which is how
        ' GetSloperArmDrop's loop moves it.
        FArmDepth.Y = (udtMeas.Cf - Depth) - udtShell.ArmDrop
        'Establish the Shoulder Point of the Sloper
        SloperFShoulderPt.X = -FSw
        SloperFShoulderPt.Y = FShHt
        ' = 1/4,  5/8 minus 1/8 from top for.
        ' =armhole depth
        UarmMid.X = SloperFShoulderPt.X + 0.125
        UarmMid.Y = SloperFShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X + 0.25 - udtShell.FChestWidth
        ' ArmscyeTop sits halfway between the shoulder and underarm heights and is shifted by the
        ' chest level setting. It is also lowered by the drop setting, on top of the half of
        ' ArmDrop that the midpoint already carries.
        ArmscyeTop.Y = (SloperFShoulderPt.Y - (SloperFShoulderPt.Y - FArmDepth.Y) / 2.0#) + udtShell.FChestLevel - udtShell.ArmDropSetting
        ' The lower guide point sits at underarm height, moved in from the underarm by the shelf
        ' width.
        LArmMid.X = FArmDepth.X + ArmShelf
        LArmMid.Y = FArmDepth.Y
        ' The armhole is measured as two three-point arcs that meet at ArmscyeTop; their sum is
        ' what CalcSloperDropArmhole and SleeveSloper read as the front armhole.
        gdSloperFArmTop = LENGTHOFARC(SloperFShoulderPt, UarmMid, ArmscyeTop)
        gdSloperFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdSloperFArmLength = gdSloperFArmTop + gdSloperFArmBot
        'Side Seam Length Correction
        ' The children's sloper has no side dart: its side seam runs straight down from the
        ' underarm to the side waist, where SideTop and SideBottom both stand.
        FSideWaist.X = FArmDepth.X
        FSideWaist.Y = 0.0#
        SideTop = FSideWaist
        SideBottom = FSideWaist
        ' Because SideTop and SideBottom equal FSideWaist, the second term is zero. The stored
        ' length is just underarm to side waist, which is the absolute value of FArmDepth.Y since
        ' both points share x.
        LegLength = LINELENGTH(FArmDepth, SideTop)
        dSloperFSideseamLength = LegLength + LINELENGTH(SideBottom, FSideWaist)
        ' Called last so that the back reads the front's ArmscyeTop, LArmMid and side seam length
        ' before they change.
        BodiceSloperBackArmhole()
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub BodiceSloperBackArmhole()
        gActiveCAD.SetLayer(-1, 196)
        gActiveCAD.SetColor(-1, colSloper)
        Depth = udtMeas.Cb * 0.44
        Dim TempBArmDepth As Double = Depth + 1.0# - udtMeas.Cb / 2.0#
        BChest = (udtMeas.UnderBust + 4.0# + udtShell.ChestEase) / 4.0#
        ChestDiff = (udtMeas.ChestCir + udtShell.ChestEase) / 4.0# - BChest
        If ChestDiff < 0.0# Then ChestDiff = 0.0#
        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4.0#
        ' Both branches amount to BChest − SideArmPoint. A shift of +0.5 takes 0.5 off the back
        ' while the front adds 0.5, so the side seam moves and the total width stays the same.
        If udtShell.SideArmPoint > 0.0# Then
            BChest = BChest - udtShell.SideArmPoint
        ElseIf udtShell.SideArmPoint < 0.0# Then
            BChest = BChest + Math.Abs(udtShell.SideArmPoint)
        End If
        'Establish the CB and FB Points
        Cb = udtMeas.Cb
        Fb = Cb + 1.0# + udtShell.BNeckPoint
        'shoulder ==========
        'Establish backWidth of back, ht/ 2
        Bsw = udtMeas.BWidth / 2.0#
        ' Neck comes from the collar circumference: 14 gives ((15/2) − 1)/2 = 3.25.
        Neck = (((udtMeas.NeckCir + 1.0#) / 2.0#) - 1.0#) / 2.0#
        ' Back shoulder height by Pythagoras on the back slope and half the back width, as on the
        ' front.
        BShHt = System.Math.Sqrt(udtMeas.BSlope ^ 2 - Bsw ^ 2)
        SloperBShoulderPt.X = -(gdSloperBodyWidth - Bsw)
        SloperBShoulderPt.Y = BShHt
        BArmDepth.X = -(gdSloperBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdSloperBodyWidth - BWaist)
        ' Provisional side waist height, which CalcSloperBackArmDepth works from; BSideWaist is
        ' reset to the waist line after the call.
        BSideWaist.Y = Depth + 1.0# - (udtMeas.Cb / 2.0#)
        'Calculate Hip Width
        BSideHip.X = -(gdSloperBodyWidth - BHip)
        BSideHip.Y = -udtShell.HipDepth
        '
        CalcSloperBackArmDepth(dSloperFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        ' Only the height of the adjusted underarm is kept; its x is put back to the back chest
        ' width.
        BArmDepth.X = -(gdSloperBodyWidth - BChest)
        ' The side waist is set 3/4 in from the hip line using gdBodyWidth, the same point
        ' CalcSloperBackArmDepth used as its side seam anchor.
        BSideWaist.X = -(gdBodyWidth - (BHip - 3.0# / 4.0#))
        BSideWaist.Y = 0.0#
        '
        UarmMid.X = SloperBShoulderPt.X - 0.125
        UarmMid.Y = SloperBShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtShell.BChestWidth
        ArmscyeTop.Y = (SloperBShoulderPt.Y - (SloperBShoulderPt.Y - BArmDepth.Y) / 2.0#) + udtShell.BChestLevel - udtShell.ArmDropSetting
        gdSloperBArmTop = LENGTHOFARC(SloperBShoulderPt, UarmMid, ArmscyeTop)
        ' The lower arc passes through LArmMid as the front routine left it.
        gdSloperBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdSloperBArmLength = gdSloperBArmTop + gdSloperBArmBot
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub SleeveSloper()
        Try
            gActiveCAD.SetLayer(-1, 199)
            gActiveCAD.SetColor(-1, colSloper)
            Dim l_FrontSleeve, l_BackSleeve, l_DrapeWidth As Double
            Dim l_FrontMidShift, l_BackMidShift As Double
            Dim l_SleeveWidth, l_SleeveLength, l_LeftSleeveHalf, l_RightSleeveHalf, l_SleeveHem As Double
            Dim l_SleeveHem2, l_SleeveCap, l_SleeveTmp As Double
            Dim NewFrontUnderArm As Double
            Dim dInt1, dInt2, dInt3, dInt4 As Point2d
            Dim dCrsR, dCrsL, dCrsL2, dRArm, dLArm, dRArm2, dLArm2 As Point2d
            Dim dCntrlPt1, dCntrlPt2, dCntrlPt4, dCntrlPt5 As Point2d
            'Calculate Sleeve Length
            If udtShell.SleeveLength = 0.0# Then udtShell.SleeveLength = udtDefault.SleeveWristLen
            If udtShell.SleeveHem = 0.0# Then udtShell.SleeveHem = udtDefault.SleeveWristHem
            l_BackSleeve = gdSloperBArmLength
            l_FrontSleeve = gdSloperFArmLength
            Dim dCap As Double = 0.7 - gdSloperCapIncrement
            ' Cap height example: armholes of 10 and 10 with ratio 0.7 give 7, and a sleeve length
            ' of 22 then puts the cap top at y = 29.
            l_SleeveWidth = (l_BackSleeve + l_FrontSleeve) / 2.0# * dCap
            'Sleeve Length
            l_SleeveLength = l_SleeveWidth + udtShell.SleeveLength
            'Add an ease for the armhole circumference
            l_BackMidShift = System.Math.Sqrt(l_BackSleeve ^ 2 - l_SleeveWidth ^ 2)
            l_FrontMidShift = System.Math.Sqrt(l_FrontSleeve ^ 2 - l_SleeveWidth ^ 2)
            l_DrapeWidth = l_BackMidShift + l_FrontMidShift
            ' With a drape of 14.28 and a bicep of 13, l_SleeveTmp is 12.875; a drape of 12 would
            ' give 11.75 instead.
            If l_DrapeWidth > udtMeas.Bicep Then
                l_SleeveTmp = udtMeas.Bicep - (1.0# / 8.0#)
            Else
                l_SleeveTmp = l_DrapeWidth - (1.0# / 4.0#)
            End If
            l_RightSleeveHalf = l_SleeveTmp / 2.0#
            l_LeftSleeveHalf = l_SleeveTmp / 2.0#
            l_SleeveHem2 = udtShell.SleeveLength
            ' Midpoint between the two underarm points, equal to (front run − back run)/2; it is
            ' zero when both armholes match, and the hem is centred on it.
            NewFrontUnderArm = -(l_BackMidShift - l_DrapeWidth / 2.0#)
            ' Half the sleeve length plus 1, so a length of 22 gives 12.
            l_SleeveCap = l_SleeveHem2 / 2.0# + 1.0#
            l_SleeveHem = udtShell.SleeveHem / 2.0#
            'Establish the construction points of the sleeve
            dpP0.X = -(l_BackMidShift - l_BackMidShift / 8.0#)
            dpP0.Y = l_SleeveHem2
            dpP1.X = -(l_DrapeWidth / 8.0#)
            dpP1.Y = l_SleeveLength
            Distance = l_BackMidShift / 8.0#
            Locate(dpP0, dpP1, Distance, dCntrlPt2)
            dInt1.X = -(l_BackMidShift - l_BackMidShift / 2.0#)
            dInt1.Y = l_SleeveHem2
            dInt2.X = -(l_SleeveTmp / 4.0#)
            dInt2.Y = l_SleeveCap
            dInt3.X = -(l_DrapeWidth / 8.0#)
            dInt3.Y = l_SleeveLength
            dInt4.X = -(l_BackMidShift - l_BackMidShift / 8.0#)
            dInt4.Y = l_SleeveHem2
            FindInt(dInt1, dInt2, dInt3, dInt4, dCrsL2)
            Locate(dCrsL2, dInt1, -(1.0# / 4.0#), dCrsL2)
            'Establish the construction points of the sleeve
            dpP0.X = -(l_DrapeWidth / 8.0#)
            dpP0.Y = l_SleeveLength
            dpP1.X = -(l_BackMidShift - l_BackMidShift / 8.0#)
            dpP1.Y = l_SleeveHem2
            Distance = l_DrapeWidth / 8.0#
            Locate(dpP0, dpP1, Distance, dCntrlPt1)
            ' The front guides mirror the back ones, but they use 3/4 of the front run and a
            ' quarter of it as the distance, so the front curve differs from the back.
            dpP0.X = l_FrontMidShift / 2.0# + l_FrontMidShift / 4.0#
            dpP0.Y = l_SleeveHem2
            dpP1.X = l_DrapeWidth / 8.0#
            dpP1.Y = l_SleeveLength
            Distance = l_FrontMidShift / 4.0#
            Locate(dpP0, dpP1, Distance, dCntrlPt4)
            dpP0.X = l_DrapeWidth / 8.0#
            dpP0.Y = l_SleeveLength
            dpP1.X = l_FrontMidShift / 2.0# + l_FrontMidShift / 4.0#
            dpP1.Y = l_SleeveHem2
            Distance = l_DrapeWidth / 8.0#
            Locate(dpP0, dpP1, Distance, dCntrlPt5)
            'Construct the top of the sleeve
            dRArm.X = -l_BackMidShift
            dRArm.Y = l_SleeveHem2
            dLArm.X = -l_LeftSleeveHalf
            dLArm.Y = l_SleeveCap
            dRArm2.X = l_FrontMidShift
            dRArm2.Y = l_SleeveHem2
            dLArm2.X = l_RightSleeveHalf
            dLArm2.Y = l_SleeveCap
            ' The cap is drawn from back to front. It runs as an arc from the back underarm
            ' through a point 1/4 inside it to dCntrlPt2, a segment to dCntrlPt1, and arcs from
            ' the cap top through points 1/4 to either side. It ends with a segment from dCntrlPt4
            ' to dCntrlPt5 and a final arc to the front underarm.
            dpP1.X = dRArm.X + 1.0# / 4.0#
            dpP1.Y = dRArm.Y
            AddArcBP(dRArm, dpP1, dCntrlPt2)
            AddLineBP(dCntrlPt2, dCntrlPt1)
            dpP0.X = 0.0#
            dpP0.Y = l_SleeveLength
            dpP1.X = -1.0# / 2.0# / 2.0#
            dpP1.Y = l_SleeveLength
            AddArcBP(dpP0, dpP1, dCntrlPt1)
            dpP0.X = 0.0#
            dpP0.Y = l_SleeveLength
            dpP1.X = 1.0# / 2.0# / 2.0#
            dpP1.Y = l_SleeveLength
            AddArcBP(dpP0, dpP1, dCntrlPt5)
            AddLineBP(dCntrlPt4, dCntrlPt5)
            dpP1.X = dRArm2.X - 1.0# / 4.0#
            dpP1.Y = dRArm2.Y
            AddArcBP(dCntrlPt4, dpP1, dRArm2)
            NewFrontUnderArm = -(l_BackMidShift - l_DrapeWidth / 2.0#)
            'Draw the front of the sleeve
            dCrsR.X = NewFrontUnderArm - l_SleeveHem
            dCrsR.Y = 0.0#
            dCrsL.X = NewFrontUnderArm + l_SleeveHem
            dCrsL.Y = 0.0#
            ' Locate refits each hem point using the sleeve length from its underarm point. The
            ' front's y is then copied from the back so that the hem line drawn below is level.
            Locate(dRArm, dCrsR, udtShell.SleeveLength, dCrsR)
            Locate(dRArm2, dCrsL, udtShell.SleeveLength, dCrsL)
            dCrsL.Y = dCrsR.Y
            AddLineBP(dRArm, dCrsR)
            AddLineBP(dRArm2, dCrsL)
            AddLineBP(dCrsR, dCrsL)
            'Move the sleeve into place
            dpP0.X = 0.0#
            dpP0.Y = l_SleeveLength
            dpP1.X = 0.0#
            dpP1.Y = gdSleeveSloperYOffset
            MoveSelectedPiece(199, dpP0, dpP1)
        Catch ex As System.Exception
            Dim strFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strFunctionName, ex)
        End Try
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub SkirtSloperFront()
        Try
            gActiveCAD.SetLayer(-1, 197)
            gActiveCAD.SetColor(-1, colSloper)

            Select Case giGarmentType
                Case 8
                    'Get the sloper dimensions
                    GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
                Case Else
                    'Get the sloper dimensions
                    GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            End Select

            'Draw the appropriate dart postion
            If udtShell.NumFWaistDarts = 1 Then
                'Draw one dart
                DrawSloperOneFrontSkirtDarts()
            ElseIf udtShell.NumFWaistDarts = 2 Then
                'Draw two darts
                DrawSloperTwoFrontSkirtDarts()
            ElseIf udtShell.NumFWaistDarts = 3 Then
                'Draw three darts
                DrawSloperThreeFrontSkirtDarts()
            End If
            ' Centre front line from the hem corner at the origin up to the waist.
            dpP0.X = 0.0#
            dpP0.Y = 0.0#
            AddLineBP(dpP0, CfWaistPt)
            'Draw FHip Arc and cross line
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + (1.0# / 4.0#)
            ' Hip curve from the side waist to the side hip, passing a point 1/4 above the hip.
            AddArcBP(FSideWaist, dpP1, FSideHip)
            'Draw perpendicular hip line
            dpP0.X = 0.0#
            dpP0.Y = FSideHip.Y
            AddLineBP(dpP0, FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = 0.0#
            AddLineBP(FSideHip, dpP1)
            'Draw Bottom of Sloper
            dpP0.X = FSideHip.X
            dpP0.Y = 0.0#
            dpP1.X = 0.0#
            dpP1.Y = 0.0#
            AddLineBP(dpP0, dpP1)
            'Move the sloper into place
            Select Case giGarmentType
                Case 3
                    'add the heights of the finished length
                    Select Case udtStyle.ULength
                        Case 1, 2  'Dress, Shift
                            'Move the sloper into place
                            dpP0.X = 0.0#
                            dpP0.Y = udtSetting.SkirtFinLength - udtShell.FinLength
                            SeparatePieces(197, dpP0)
                        Case Else
                            dpP0.X = 0.0#
                            dpP0.Y = -CfWaistPt.Y
                            SeparatePieces(197, dpP0)
                    End Select
                Case 8
                    ' The style text is compared exactly, so any other spelling takes the Case
                    ' Else placement.
                    Select Case udtStyleText.LStyle
                        Case "Hoop Skirt"
                            'Move the sloper into place
                            dpP0.X = 0.0#
                            dpP0.Y = -udtSetting.SkirtFinLength
                        Case Else
                            'Move the sloper into place
                            dpP0.X = 0.0#
                            dpP0.Y = udtSetting.SkirtFinLength - udtShell.FinLength
                    End Select
                    'Move the sloper into place
                    SeparatePieces(197, dpP0)
                Case Else
                    dpP0.X = 0.0#
                    dpP0.Y = -CfWaistPt.Y
                    SeparatePieces(197, dpP0)
            End Select
            ' The back is drawn only from here, inside this Try, so its errors are reported under
            ' this method's name.
            SkirtSloperBack()
        Catch ex As System.Exception
            Dim strFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back skirt on layer 198 with centre back at CbWaistPt.X, mirroring the front
    ''' outline. It shifts across by gdSloperXOffset and follows the same vertical placement rules
    ''' as the front, using CbWaistPt where the front uses CfWaistPt.
    ''' </summary>
    Friend Sub SkirtSloperBack()
        gActiveCAD.SetLayer(-1, 198)
        gActiveCAD.SetColor(-1, colSloper)
        Select Case giGarmentType
            Case 8
                'Get the sloper dimensions
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                'Get the sloper dimensions
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select

        'draw in back darts
        Select Case udtShell.NumBWaistDarts
            Case 1
                DrawSloperBackSkirtOneDart()
            Case 2
                'draw in two darts
                DrawSloperBackSkirtTwoDarts()
            Case 3
                'draw in three darts
                DrawSloperBackSkirtThreeDarts()
        End Select
        dpP1.X = CbWaistPt.X
        dpP1.Y = 0.0#
        AddLineBP(CbWaistPt, dpP1)
        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = BSideHip.Y
        ' The back hip line starts at x = −gdSloperBodyWidth and runs to the side hip.
        AddLineBP(dpP0, BSideHip)
        'Sloper Hip
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + (1.0# / 4.0#)
        ' The hip curve mirrors the front: from the side waist, through a point 1/4 above the hip,
        ' to the hip.
        AddArcBP(BSideWaist, dpP1, BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = 0.0#
        AddLineBP(BSideHip, dpP1)
        dpP0.X = BSideHip.X
        dpP0.Y = 0.0#
        dpP1.X = CbWaistPt.X
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        'Move the sloper into place
        Select Case giGarmentType
            Case 3
                'add the heights of the finished length
                Select Case udtStyle.ULength
                    Case 1, 2  'Dress, Shift
                        'Move the sloper into place
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = udtSetting.SkirtFinLength - udtShell.FinLength
                        SeparatePieces(198, dpP0)
                    Case Else
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -CbWaistPt.Y
                        SeparatePieces(198, dpP0)
                End Select
            Case 8
                Select Case udtStyleText.LStyle
                    Case "Hoop Skirt"
                        'Move the sloper into place
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -udtSetting.SkirtFinLength
                    Case Else
                        'Move the sloper into place
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = udtSetting.SkirtFinLength - udtShell.FinLength
                End Select
                'Move the sloper into place
                SeparatePieces(198, dpP0)
            Case Else
                dpP0.X = gdSloperXOffset
                dpP0.Y = -CbWaistPt.Y
                SeparatePieces(198, dpP0)
        End Select
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub PantsSloperFront()
        Try
            gActiveCAD.SetLayer(-1, 197)
            gActiveCAD.SetColor(-1, colSloper)
            GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            If (giGarmentType = 6) Then
                If (udtShell.NumFWaistDarts = 2) Then
                    'Draw two darts
                    DrawSloperTwoFrontPantDarts()
                ElseIf (udtShell.NumFWaistDarts = 3) Then
                    'Draw three darts
                    DrawSloperThreeFrontPantDarts()
                ElseIf udtShell.NumFWaistDarts = 1 Then
                    DrawSloperOneFrontPantDart()
                Else
                    ' Without front darts, the side waist is set 3/4 to the positive-x side of the
                    ' hip instead of being drawn by a dart routine. Pants of other types keep
                    ' FSideWaist as fetched.
                    FSideWaist.X = FSideHip.X + 3.0# / 4.0#
                End If
            End If
            'Get the centre of the side seam length
            'Establish Points
            '
            dpP0.X = FCrotchExt - 3.0# / 4.0#
            dpP0.Y = FCrotchPt.Y - FCrotchExt
            'Get point py loking at the hip on the sloper to the hem
            dpP1.X = FSideHip.X + FGrain + FHem / 2
            dpP1.Y = 0.0#
            Locate(dpP0, dpP1, udtShell.PantsFinLength - FCrotchExt, Inseam)
            '===
            'Establish both the front and back 'Ss' points
            P2.X = Inseam.X - 20.0#
            P2.Y = Inseam.Y
            P0.X = FSideHip.X
            P0.Y = (FSideWaist.Y - (udtShell.HipDepth + 1.0#)) + udtShell.SsDrop
            P1.X = FSideHip.X + FGrain - (FHem / 2)
            P1.Y = 0.0#
            FindInt(Inseam, P2, P0, P1, Ss)
            ' Only the heights found above are kept. Both x values are reset so the hem spans FHem
            ' centred on FSideHip.X + FGrain; hip −9, grain 4 and hem 8 give Inseam.X −1 and Ss.X
            ' −9.
            Inseam.X = FSideHip.X + FGrain + FHem / 2
            Ss.X = FSideHip.X + FGrain - (FHem / 2)
            ' Measured after the reset, so the back takes the front's outer leg length from the
            ' low hip to the hem.
            dPantSsLength = LINELENGTH(P0, Ss)
            '==
            Dim dKneeDepth As Double = FSideWaist.Y - udtShell.KneeDepth + udtShell.SsDrop
            'Draw in the CB hip
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + (1.0# / 4.0#)
            AddArcBP(FSideWaist, dpP1, FSideHip)
            'Draw the Hip lines
            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            AddLineBP(dpP0, FSideHip)
            dpP1.X = FSideHip.X
            ' The side drops from the hip by 1 plus the low hip depth before angling to the knee.
            dpP1.Y = FSideHip.Y - (1.0# + udtShell.LowHipDepth)
            AddLineBP(FSideHip, dpP1)
            'Draw in the rise line
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            'Draw in the front Hip and waistline
            AddLineBP(CfWaistPt, FMidHip)
            'Draw in the outer side seam hip line
            dpP0.X = FSideHip.X
            'outside leg line move in
            dpP0.Y = FSideHip.Y - (1.0# + udtShell.LowHipDepth)
            ' Each knee point lies KneeWidth outside the hem point on its side.
            dpP1.X = FSideHip.X + FGrain - FHem / 2.0# - udtShell.KneeWidth
            dpP1.Y = dKneeDepth
            AddLineBP(dpP0, dpP1)
            'Draw in the line between the knee and hem
            dpP0.X = FSideHip.X + FGrain - FHem / 2.0# - udtShell.KneeWidth
            dpP0.Y = dKneeDepth
            AddLineBP(dpP0, Ss)
            '
            dpP1.X = FSideHip.X + FGrain + FHem / 2.0# + udtShell.KneeWidth
            dpP1.Y = dKneeDepth + (1.0# / 4.0#)
            dpP2.X = FSideHip.X + FGrain + FHem / 2.0# + udtShell.KneeWidth
            dpP2.Y = dKneeDepth
            'Draw the arc for the inside of the thigh
            AddArcBP(FCrotchPt, dpP1, dpP2)

            dpP0.X = FSideHip.X + FGrain + FHem / 2.0# + udtShell.KneeWidth
            dpP0.Y = dKneeDepth
            'Inseam hem line
            AddLineBP(dpP0, Inseam)

            dpP0.X = FSideHip.X + FGrain + FHem / 2.0# + udtShell.KneeWidth
            dpP0.Y = dKneeDepth
            dpP1.X = FSideHip.X + FGrain - FHem / 2.0# - udtShell.KneeWidth
            dpP1.Y = dKneeDepth
            'Draw each of fhe lines connecting the Hip/Knee line points
            AddLineBP(dpP0, dpP1)
            AddLineBP(Inseam, Ss)
            ' Placement. Type 5 moves by ±gdSloperYOffset depending on whether the style is a
            ' bodysuit. Type 6 tights, the active styles and tap shorts use lengths built from the
            ' finished length, crotch depth and ease, with twice the waistband added for the last
            ' two groups. Other type 6 styles and other garment types are not moved here.
            Select Case giGarmentType
                Case 5
                    Select Case udtStyleText.UStyle
                        Case "Bodysuit"
                            dpP0.X = 0.0#
                            dpP0.Y = -gdSloperYOffset
                        Case Else
                            dpP0.X = 0.0#
                            dpP0.Y = gdSloperYOffset
                    End Select
                    SeparatePieces(197, dpP0)
                Case 6
                    Select Case udtStyleText.LStyle
                        Case "Tights"
                            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase
                            dpP0.X = 0.0#
                            dpP0.Y = -SideLength
                            SeparatePieces(197, dpP0)
                        Case "Dojo Pants", "Sweat Pants", "Work Out"
                            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2#
                            dpP0.X = 0.0#
                            dpP0.Y = -(CFront - SideLength)
                            SeparatePieces(197, dpP0)
                        Case "Tap Shorts"
                            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2#
                            dpP0.X = 0.0#
                            dpP0.Y = -(SideLength - gdSloperYOffset)
                            SeparatePieces(197, dpP0)
                    End Select
            End Select
            '
            PantsSloperBack()
        Catch ex As System.Exception
            Dim strFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back pants sloper on layer 198 as a mirror of the front, with the hem centred on
    ''' BSideHip.X − BGrain. The Ss height comes from laying off the front's dPantSsLength from the
    ''' back low-hip point.
    ''' </summary>
    Friend Sub PantsSloperBack()
        gActiveCAD.SetLayer(-1, 198)
        gActiveCAD.SetColor(-1, colSloper)
        'draw the back sloper
        'Get the sloper dimensions
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Establish Points
        dpP0.X = BSideHip.X
        dpP0.Y = (BSideWaist.Y - (udtShell.HipDepth + 1.0#)) + udtShell.SsDrop
        dpP1.X = BSideHip.X - BGrain + (BHem / 2)
        dpP1.Y = 0.0#
        Locate(dpP0, dpP1, dPantSsLength, Ss)
        ' Draw in the BackHem/Inseam
        ' and then adjusting the back sloped Hip-Hem point in or out,
        ' Ultimately to come to the Ss point.
        P2.X = Ss.X + 20.0#
        P2.Y = Ss.Y
        P0.X = -(gdBodyWidth + BCrotchExt)
        P0.Y = BCrotchPt.Y
        P1.X = BSideHip.X - BGrain - BHem / 2
        P1.Y = 0.0#
        FindInt(Ss, P2, P0, P1, Inseam)
        'back line
        Inseam.X = BSideHip.X - BGrain - (BHem / 2)
        Ss.X = BSideHip.X - BGrain + (BHem / 2)
        Dim dKneeDepth As Double = BSideWaist.Y - udtShell.KneeDepth + udtShell.SsDrop
        ' Type 6 gets back darts, with the wild-cut version when udtShell.WildCut is set; a dart
        ' count outside 1 to 3 draws no back waist. Other types get the side waist set 3/4 from
        ' the hip and no waist line.
        If giGarmentType = 6 Then
            Select Case udtShell.NumBWaistDarts
                Case 1
                    If udtShell.WildCut Then
                        DrawSloperWildCutOneBackPantDart()
                    Else
                        DrawSloperOneBackPantDart()
                    End If
                Case 2
                    If udtShell.WildCut Then
                        DrawSloperWildCutTwoBackPantDarts()
                    Else
                        DrawSloperTwoBackPantDarts()
                    End If
                Case 3
                    If udtShell.WildCut Then
                        DrawSloperWildCutThreeBackPantDarts()
                    Else
                        DrawSloperThreeBackPantDarts()
                    End If
            End Select
        Else
            BSideWaist.X = BSideHip.X - 3.0# / 4.0#
        End If
        ' HipDepth is raised to 5 when it is 4 or less. This routine has already read it above, so
        ' the change affects later routines and later calls.
        If udtShell.HipDepth <= 4.0# Then udtShell.HipDepth = 5.0#
        ' A wild-cut back joins the side waist to the hip with a straight line; otherwise the
        ' usual curve through a point 1/4 above the hip is drawn.
        If giGarmentType = 6 AndAlso udtShell.WildCut Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + (1.0# / 4.0#)
            AddArcBP(BSideWaist, dpP1, BSideHip)
            'Draw in the CB hip
        End If
        'Draw perpendicular hip line
        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y
        AddLineBP(dpP0, BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1.0# + udtShell.LowHipDepth)
        AddLineBP(BSideHip, dpP1)
        'Draw down the CB side line to the end of the hip line
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (1.0# + udtShell.LowHipDepth)
        'Draw the sloper width across the seat/Crotch Line
        dpP1.X = (BSideHip.X - BGrain) + BHem / 2.0# + udtShell.KneeWidth
        dpP1.Y = dKneeDepth
        AddLineBP(dpP0, dpP1)

        'cross line
        dpP0.X = BSideHip.X - BGrain + BHem / 2.0# + udtShell.KneeWidth
        dpP0.Y = dKneeDepth
        AddLineBP(dpP0, Ss)
        dpP0.X = BSideHip.X - BGrain - BHem / 2.0# - udtShell.KneeWidth
        dpP0.Y = dKneeDepth
        dpP1.X = BSideHip.X - BGrain - BHem / 2.0# - udtShell.KneeWidth
        dpP1.Y = dKneeDepth + (1.0# / 4.0#)
        'Draw the arc for the inside of the thigh
        AddArcBP(dpP0, dpP1, BCrotchPt)
        dpP1.X = BSideHip.X - BGrain - BHem / 2.0# - udtShell.KneeWidth
        dpP1.Y = dKneeDepth
        'Inseam hem line
        AddLineBP(Inseam, dpP1)
        dpP0.X = (BSideHip.X - BGrain) + BHem / 2.0# + udtShell.KneeWidth
        dpP0.Y = dKneeDepth
        dpP1.X = BSideHip.X - BGrain - BHem / 2.0# - udtShell.KneeWidth
        dpP1.Y = dKneeDepth
        'Draw each of fhe lines connecting the Hip/Knee line points
        AddLineBP(dpP0, dpP1)
        AddLineBP(Ss, Inseam)
        'Draw the seat And Rise arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        'Straight from Hip line to Cb Waist Line
        AddLineBP(BMidHip, CbWaistPt)
        Select Case giGarmentType
            Case 5
                Select Case udtStyleText.UStyle
                    Case "Bodysuit"
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -gdSloperYOffset
                    Case Else
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = gdSloperYOffset
                End Select
                SeparatePieces(198, dpP0)
            Case 6
                Select Case udtStyleText.LStyle
                    ' No Sideseam leaves the back where it was drawn.
                    Case "No Sideseam"

                    Case "Tights"
                        SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase
                        dpP0.X = 0.0#
                        dpP0.Y = -SideLength
                        SeparatePieces(198, dpP0)
                    Case "Dojo Pants", "Sweat Pants", "Work Out"
                        SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2#
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -(CFront - SideLength)
                        SeparatePieces(198, dpP0)
                    Case "Tap Shorts"
                        SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2#
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -(SideLength - gdSloperYOffset)
                        SeparatePieces(198, dpP0)
                    ' Any other type 6 style moves across by gdSloperXOffset only; the front has
                    ' no such default case.
                    Case Else
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = 0.0#
                        SeparatePieces(198, dpP0)
                End Select
        End Select
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub DrawSloperOneFrontPantDart()
        'Get the sloper dimensions
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Get the centre of the Waist
        CenterWaist.X = -(udtShell.FDartPosition + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3.0#
        '
        'direction to draw the dart line from the waist to the tip of the dart
        RDart1.X = CfWaistPt.X - (udtShell.FDartPosition)
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart / 2.0#)
        DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        LDart1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y

        'Draw the RHS dart
        AddLineBP(CfWaistPt, RDart1)

        ' Tags the centre-front waist segment just drawn with extended data code 5, value 1, when
        ' gActiveCAD.Last returns it.
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then
            gActiveCAD.SetXData(LastEntity, 5, NtData)
        End If
        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        dpP1.X = FSideWaist.X + (1.0# / 4.0#)
        dpP1.Y = FSideWaist.Y - (1.0# / 20.0#)
        AddLineBP(LDart1, FSideWaist)
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub DrawSloperTwoFrontPantDarts()
        'Get the sloper dimensions
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Get the centre of the Waist
        CenterWaist.X = -(udtShell.FDartPosition + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3.0#
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, FDart / 2.0#, RDart2)
        Locate(MidDart2, CenterWaist, -(FDart / 2.0#), LDart2)
        Locate(MidDart2, CenterWaist, udtShell.LFDartLength, DartPt2)
        LinePt(MidDart2, DartPt2, udtShell.LFDartLength, -gdRAngle, DartPt2)
        '
        'direction to draw the dart line from the waist to the tip of the dart
        RDart1.X = CfWaistPt.X - (udtShell.FDartPosition)
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart / 2.0#)
        DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        LDart1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y

        'Draw the RHS dart
        AddLineBP(CfWaistPt, RDart1)

        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then
            gActiveCAD.SetXData(LastEntity, 5, NtData)
        End If
        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        ' The waist runs from the first dart's outer leg to the second dart, then from the second
        ' dart to the side.
        AddLineBP(LDart1, RDart2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(LDart2, DartPt2)
        dpP1.X = FSideWaist.X + (1.0# / 4.0#)
        dpP1.Y = FSideWaist.Y - (1.0# / 20.0#)
        AddLineBP(LDart2, FSideWaist)
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub DrawSloperThreeFrontPantDarts()
        'Get the sloper dimensions
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Get the centre of the Waist
        CenterWaist.X = -(udtShell.FDartPosition + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3.0#
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, FDart / 2.0#, RDart2)
        Locate(MidDart2, CenterWaist, -(FDart / 2.0#), LDart2)
        Locate(MidDart2, CenterWaist, udtShell.LFDartLength, DartPt2)
        LinePt(MidDart2, DartPt2, udtShell.LFDartLength, -gdRAngle, DartPt2)
        Locate(FSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(MidDart3, CenterWaist, FDart / 2.0#, RDart3)
        Locate(MidDart3, CenterWaist, -(FDart / 2.0#), LDart3)
        Locate(MidDart3, CenterWaist, udtShell.LFDartLength, DartPt3)
        LinePt(MidDart3, DartPt3, udtShell.LFDartLength, -gdRAngle, DartPt3)
        'direction to draw the dart line from the waist to the tip of the dart
        RDart1.X = CfWaistPt.X - (udtShell.FDartPosition)
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart / 2.0#)
        DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        LDart1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y

        'Draw the RHS dart
        AddLineBP(CfWaistPt, RDart1)

        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then
            gActiveCAD.SetXData(LastEntity, 5, NtData)
        End If
        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        AddLineBP(LDart1, RDart2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(LDart2, RDart3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(LDart3, FSideWaist)
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub DrawSloperOneBackPantDart()
        'Get the sloper dimensions
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Calculate the half point between the sloper hip,
        'the CB waistline, and half point of the dart.
        'centre half of waist dart
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3.0#
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        LDart1.X = CbWaistPt.X + (udtShell.BDartPosition)
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2.0#)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        dpP1.X = CbWaistPt.X + (udtShell.BDartPosition)
        dpP1.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, dpP1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, BSideWaist)
    End Sub

    ''' <summary>
    ''' Builds the same one-dart points, then recomputes every waist point with LinePt from BSideHip
    ''' at its own distance and the angle −gdWildCutAngle (converted by DEG2RAD). Only the
    ''' recomputed points are drawn.
    ''' </summary>
    Friend Sub DrawSloperWildCutOneBackPantDart()
        'Get the sloper dimensions
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Calculate the half point between the sloper hip,
        'the CB waistline, and half point of the dart.

        'centre half of waist dart
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3.0#
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

        LDart1.X = CbWaistPt.X + (udtShell.BDartPosition)
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2.0#)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        dAngle = DEG2RAD(gdWildCutAngle)
        '
        dpP1.X = CbWaistPt.X + (udtShell.BDartPosition)
        dpP1.Y = CbWaistPt.Y
        ' CbDartPt is found from the unturned centre-back dart leg position, so the waist runs
        ' from the turned CbWaistPt to it.
        LegLength = LINELENGTH(BSideHip, dpP1)
        LinePt(BSideHip, dpP1, LegLength, -dAngle, CbDartPt)
        'CB Waistline
        LegLength = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
        'L Waist  Dart
        LegLength = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)
        'R Side Dart line
        LegLength = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)
        'Dart tip
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)
        'BSideWaist
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        ' BSideWaist is recomputed as well, so the straight side line that PantsSloperBack draws
        ' for a wild cut starts from the new side waist.
        LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)
        AddLineBP(CbWaistPt, CbDartPt)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, BSideWaist)
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub DrawSloperTwoBackPantDarts()
        'Get the sloper dimensions
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Calculate the half point between the sloper hip,
        'the CB waistline, and half point of the dart.
        'centre half of waist dart
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3.0#
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2.0#), RDart2)
        Locate(MidDart2, CenterWaist, BDart / 2.0#, LDart2)
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        'Establish the tip of the waist dart
        LDart1.X = CbWaistPt.X + (udtShell.BDartPosition)
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2.0#)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        'Stitch up the back Waist line
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)
        'L Waist  Dart
        AddLineBP(CbWaistPt, LDart1)
        'Waist line to the tip of the first L Waist dart
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        'R Side Dart line
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, BSideWaist)
    End Sub

    ''' <summary>
    ''' Uses the same points and leg equalising as the plain two-dart back, both done before the
    ''' points are turned about BSideHip.
    ''' </summary>
    Friend Sub DrawSloperWildCutTwoBackPantDarts()
        'Get the sloper dimensions
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Calculate the half point between the sloper hip,
        'the CB waistline, and half point of the dart.
        'centre half of waist dart
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3.0#
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2.0#), RDart2)
        Locate(MidDart2, CenterWaist, BDart / 2.0#, LDart2)
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        'Establish the tip of the waist dart
        LDart1.X = CbWaistPt.X + (udtShell.BDartPosition)
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2.0#)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        'Stitch up the back Waist line
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

        ' The wild-cut angle is in degrees and is converted once; every point below uses −dAngle
        ' about the same centre, BSideHip.
        dAngle = DEG2RAD(gdWildCutAngle)
        'CB Waistline
        LegLength = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
        'L Waist  Dart
        LegLength = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)
        LegLength = LINELENGTH(BSideHip, LDart2)
        LinePt(BSideHip, LDart2, LegLength, -dAngle, LDart2)
        'R Side Dart line
        LegLength = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)
        LegLength = LINELENGTH(BSideHip, RDart2)
        LinePt(BSideHip, RDart2, LegLength, -dAngle, RDart2)
        'Dart tip
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)
        LegLength = LINELENGTH(BSideHip, DartPt2)
        LinePt(BSideHip, DartPt2, LegLength, -dAngle, DartPt2)
        'BSideWaist
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)


        AddLineBP(CbWaistPt, LDart1)
        'Waist line to the tip of the first L Waist dart
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        'R Side Dart line
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, BSideWaist)
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub DrawSloperThreeBackPantDarts()
        'Get the sloper dimensions
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Calculate the half point between the sloper hip,
        'the CB waistline, and half point of the dart.
        'centre half of waist dart
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3.0#
        Locate(BSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2.0#), RDart2)
        Locate(MidDart2, CenterWaist, BDart / 2.0#, LDart2)
        Locate(MidDart3, BSideWaist, -(BDart / 2.0#), LDart3)
        Locate(MidDart3, BSideWaist, BDart / 2.0#, RDart3)
        'Establish the tip of the waist dart
        LDart1.X = CbWaistPt.X + (udtShell.BDartPosition)
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2.0#)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        DartPt3.X = MidDart3.X
        DartPt3.Y = CbWaistPt.Y - udtShell.LBDartLength
        'Stitch up the back Waist line
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        ' Only RDart2 moves, so the waist segment from RDart2 to LDart3 takes up the change.
        Locate(RDart2, DartPt2, -RDartLen, RDart2)
        'L Waist  Dart
        AddLineBP(CbWaistPt, LDart1)
        'Waist line to the tip of the first L Waist dart
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        'R Side Dart line
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, LDart3)
        'Waist line to the tip of the third L Waist dart
        AddLineBP(LDart3, DartPt3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(RDart3, BSideWaist)
    End Sub

    ''' <summary>
    ''' Uses the three-dart back points and the second-dart equalising as above, then turns every
    ''' point, BSideWaist included, about BSideHip by the wild-cut angle before drawing.
    ''' </summary>
    Friend Sub DrawSloperWildCutThreeBackPantDarts()
        'Get the sloper dimensions
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Calculate the half point between the sloper hip,
        'the CB waistline, and half point of the dart.
        'centre half of waist dart
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3.0#
        Locate(BSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2.0#), RDart2)
        Locate(MidDart2, CenterWaist, BDart / 2.0#, LDart2)
        Locate(MidDart3, BSideWaist, -(BDart / 2.0#), LDart3)
        Locate(MidDart3, BSideWaist, BDart / 2.0#, RDart3)

        'Establish the tip of the waist dart
        LDart1.X = CbWaistPt.X + (udtShell.BDartPosition)
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2.0#)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        DartPt3.X = MidDart3.X
        DartPt3.Y = CbWaistPt.Y - udtShell.LBDartLength
        'Stitch up the back Waist line
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

        dAngle = DEG2RAD(gdWildCutAngle)
        'CB Waistline
        LegLength = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
        'L Waist  Dart
        LegLength = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)
        LegLength = LINELENGTH(BSideHip, LDart2)
        LinePt(BSideHip, LDart2, LegLength, -dAngle, LDart2)
        LegLength = LINELENGTH(BSideHip, LDart3)
        LinePt(BSideHip, LDart3, LegLength, -dAngle, LDart3)
        'R Side Dart line
        LegLength = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)
        LegLength = LINELENGTH(BSideHip, RDart2)
        LinePt(BSideHip, RDart2, LegLength, -dAngle, RDart2)
        LegLength = LINELENGTH(BSideHip, RDart3)
        LinePt(BSideHip, RDart3, LegLength, -dAngle, RDart3)
        'Dart tip
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)
        LegLength = LINELENGTH(BSideHip, DartPt2)
        LinePt(BSideHip, DartPt2, LegLength, -dAngle, DartPt2)
        LegLength = LINELENGTH(BSideHip, DartPt3)
        LinePt(BSideHip, DartPt3, LegLength, -dAngle, DartPt3)
        'BSideWaist
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)

        'Waist line to the tip of the first L Waist dart
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        'R Side Dart line
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, LDart3)
        'Waist line to the tip of the third L Waist dart
        AddLineBP(LDart3, DartPt3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(RDart3, BSideWaist)
    End Sub

    ''=============================================================================
    ''=============================================================================
    Friend Sub DrawSloperOneFrontSkirtDarts()
        Select Case giGarmentType
            Case 8
                'Get the sloper dimensions
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                'Get the sloper dimensions
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select
        'Get the centre of the Waist
        CenterWaist.X = -(FCwd + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3.0#
        LocateMid(RDart1, LDart1, MidDart1)
        'direction to draw the dart line from the waist to the tip of the dart
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = -(FCwd + FDart / 2.0#)
        DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y
        'Draw the RHS dart
        AddLineBP(CfWaistPt, RDart1)
        ' Tags the centre-front waist segment with extended data code 5, value 1, when
        ' gActiveCAD.Last returns it.
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then
            gActiveCAD.SetXData(LastEntity, 5, NtData)
        End If
        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        AddLineBP(LDart1, FSideWaist)
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub DrawSloperTwoFrontSkirtDarts()
        Select Case giGarmentType
            Case 8
                'Get the sloper dimensions
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                'Get the sloper dimensions
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select
        'Get the centre of the Waist
        CenterWaist.X = -(FCwd + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3.0#
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, FDart / 2.0#, RDart2)
        Locate(MidDart2, CenterWaist, -(FDart / 2.0#), LDart2)
        Locate(MidDart2, CenterWaist, udtShell.LFDartLength, DartPt2)
        LinePt(MidDart2, DartPt2, udtShell.LFDartLength, -gdRAngle, DartPt2)
        'direction to draw the dart line from the waist to the tip of the dart
        DartPt1.X = (-(FCwd + FDart / 2.0#))
        DartPt1.Y = CfWaistPt.Y - (udtShell.LFDartLength)
        RDart1.X = (-FCwd)
        RDart1.Y = CfWaistPt.Y
        LDart1.X = (-(FCwd + FDart))
        LDart1.Y = CfWaistPt.Y

        'Draw the RHS dart
        AddLineBP(CfWaistPt, RDart1)

        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then
            gActiveCAD.SetXData(LastEntity, 5, NtData)
        End If

        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        AddLineBP(LDart1, RDart2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(LDart2, DartPt2)
        dpP1.X = FSideWaist.X + (1.0# / 4.0#)
        dpP1.Y = FSideWaist.Y - (1.0# / 20.0#)
        AddLineBP(LDart2, FSideWaist)
    End Sub
    '=============================================================================
    '=============================================================================
    Friend Sub DrawSloperThreeFrontSkirtDarts()
        Select Case giGarmentType
            Case 8
                'Get the sloper dimensions
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                'Get the sloper dimensions
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select
        'Get the centre of the Waist
        CenterWaist.X = -(FCwd + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3.0#
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, FDart / 2.0#, RDart2)
        Locate(MidDart2, CenterWaist, -(FDart / 2.0#), LDart2)
        Locate(MidDart2, CenterWaist, udtShell.LFDartLength, DartPt2)
        LinePt(MidDart2, DartPt2, udtShell.LFDartLength, -gdRAngle, DartPt2)
        Locate(FSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(MidDart3, CenterWaist, FDart / 2.0#, RDart3)
        Locate(MidDart3, CenterWaist, -(FDart / 2.0#), LDart3)
        Locate(MidDart3, CenterWaist, udtShell.LFDartLength, DartPt3)
        LinePt(MidDart3, DartPt3, udtShell.LFDartLength, -gdRAngle, DartPt3)
        'direction to draw the dart line from the waist to the tip of the dart
        DartPt1.X = (-(FCwd + FDart / 2.0#))
        DartPt1.Y = CfWaistPt.Y - (udtShell.LFDartLength)
        RDart1.X = (-FCwd)
        RDart1.Y = CfWaistPt.Y
        LDart1.X = (-(FCwd + FDart))
        LDart1.Y = CfWaistPt.Y

        'Draw the RHS dart
        AddLineBP(CfWaistPt, RDart1)

        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then
            gActiveCAD.SetXData(LastEntity, 5, NtData)
        End If

        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        AddLineBP(LDart1, RDart2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(LDart2, RDart3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(LDart3, FSideWaist)
    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub DrawSloperBackSkirtOneDart()
        Select Case giGarmentType
            Case 8
                'Get the sloper dimensions
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            Case Else
                'Get the sloper dimensions
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)

        End Select

        'Draw the back waist line
        'centre half of waist dart
        LDart1.X = CbWaistPt.X + (BCwd)
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2.0#)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        LocateMid(RDart1, LDart1, MidDart1)
        'Draw in the waist of the sloper from dart to dart
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        'Draw across the sloper waistline from Lside to the SSB waistline
        dpP0.X = RDart1.X + (1.0# / 4.0#)
        dpP0.Y = RDart1.Y - (1.0# / 100.0#)
        AddArcBP(RDart1, dpP0, BSideWaist)

    End Sub

    '=============================================================================
    '=============================================================================
    Friend Sub DrawSloperBackSkirtTwoDarts()
        Select Case giGarmentType
            Case 8
                'Get the sloper dimensions
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                'Get the sloper dimensions
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select
        'Draw the back waist line
        'centre half of waist dart
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3.0#
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -BDart / 2.0#, RDart2)
        Locate(MidDart2, CenterWaist, BDart / 2.0#, LDart2)
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - (udtShell.LBDartLength)

        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        LDart1.X = CbWaistPt.X + (udtShell.BDartPosition)
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2.0#)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        'Back waistline stitch up
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        ' The second dart's legs are equalised before drawing, as in the pants back.
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

        'Draw in the waist of the sloper from dart to dart
        dpP0.X = CbWaistPt.X
        dpP0.Y = 0.0#
        AddLineBP(dpP0, CbWaistPt)
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then
            gActiveCAD.SetXData(LastEntity, 5, NtData)
        End If

        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, BSideWaist)
    End Sub

    ''=============================================================================
    ''=============================================================================
    Friend Sub DrawSloperBackSkirtThreeDarts()
        Select Case giGarmentType
            Case 8
                'Get the sloper dimensions
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            Case Else
                'Get the sloper dimensions
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)

        End Select
        'Draw the back waist line
        'centre half of waist dart
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3.0#
        Locate(BSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -BDart / 2.0#, RDart2)
        Locate(MidDart2, CenterWaist, BDart / 2.0#, LDart2)
        Locate(MidDart3, BSideWaist, -BDart / 2.0#, LDart3)
        Locate(MidDart3, BSideWaist, BDart / 2.0#, RDart3)

        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        DartPt3.X = MidDart3.X
        DartPt3.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        LDart1.X = CbWaistPt.X + (udtShell.BDartPosition)
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2.0#)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength

        'Back waistline stitch up
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)
        'Draw in the waist of the sloper from dart to dart
        dpP0.X = CbWaistPt.X
        dpP0.Y = 0.0#
        AddLineBP(dpP0, CbWaistPt)
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then
            gActiveCAD.SetXData(LastEntity, 5, NtData)
        End If
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, LDart3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(RDart3, BSideWaist)
    End Sub



    ''' <summary>
    ''' Splits half the hip-to-waist difference, ease included, into 33% for the front darts, 33%
    ''' for the back darts and 34% for the side, with the side share halved. Hip 38 + 2 and waist 28
    ''' + 1 give 20 − 14.5 = 5.5; two front darts get 0.9075 each, one back dart gets 1.815 and
    ''' SDart is 0.935. The ByRef parameters shadow the module fields of the same names. A dart
    ''' count of 0 divides a Double by zero, which gives Infinity rather than an error.
    ''' </summary>
    Friend Sub CalcSloperDressSkirtDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        'divided into 33%
        Dim HipMSideDiff As Double
        'Hip: Waist Difference
        HipMSideDiff = ((udtMeas.HipCir + udtShell.HipEase) / 2.0#) - ((udtMeas.WaistCir + udtShell.WaistEase) / 2.0#)
        Dim FWaistCir As Double, BWaistCir As Double, FHipCir, BHipCir As Double
        GetWaist(FWaistCir, BWaistCir)
        GetHip(FHipCir, BHipCir)
        FDart = ((HipMSideDiff * (33.0# / 100.0#)) / (udtShell.NumFWaistDarts))
        BDart = ((HipMSideDiff * (33.0# / 100.0#)) / (udtShell.NumBWaistDarts))
        SDart = HipMSideDiff * (34.0# / 100.0#) / 2.0#   'divided into 34% x 2
    End Sub

    ''' <summary>
    ''' Places a back shoulder dart at the middle of the back shoulder, sized by how much the back
    ''' shoulder exceeds SloperFShLth. The tip is placed 3 from MidShlth toward (−gdBodyWidth, 0),
    ''' and each leg starts half the difference from MidShlth. The right leg is then made as long as
    ''' the left.
    ''' </summary>
    Friend Sub SloperBackShoulderDarts()
        LocateMid(SloperBNeckPt, SloperBShoulderPt, MidShlth)
        BShLth = LINELENGTH(SloperBNeckPt, SloperBShoulderPt)
        ' A back of 5.5 and a front of 5 give 0.5; a back of 5.1 gives 0.1, which is raised to the
        ' 1/4 floor.
        gdBShldDiff = BShLth - SloperFShLth
        If gdBShldDiff >= 1.0# / 4.0# Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 1.0# / 4.0#
            ' Both branches set gbBackShoulderDart, so the dart block below runs every time.
            gbBackShoulderDart = True
        End If
        If gbBackShoulderDart Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0.0#
            Locate(MidShlth, dpP0, 3.0#, SloperBShoulderDtPt)
            Locate(MidShlth, SloperBNeckPt, gdBShldDiff / 2.0#, SloperLeftDt)
            LegLength = LINELENGTH(SloperLeftDt, SloperBShoulderDtPt)
            Locate(MidShlth, SloperBShoulderPt, gdBShldDiff / 2.0#, SloperRightDt)
            Locate(SloperBShoulderDtPt, SloperRightDt, LegLength, SloperRightDt)
            ' CalcAngle on the tip and the two leg ends gives the dart angle. LinePt uses it, the
            ' tip and the shoulder point's distance to produce NewBShldArm.
            dAngle = CalcAngle(SloperBShoulderDtPt, SloperRightDt, SloperLeftDt)
            LegLength = LINELENGTH(SloperBShoulderDtPt, SloperBShoulderPt)
            LinePt(SloperBShoulderDtPt, SloperBShoulderPt, LegLength, dAngle, NewBShldArm)
            ' FindInt is given the neck-to-NewBShldArm line and the left leg, and resets
            ' SloperLeftDt. The right leg is then matched to the new left-leg length.
            FindInt(SloperBNeckPt, NewBShldArm, SloperLeftDt, SloperBShoulderDtPt, SloperLeftDt)
            LegLength = LINELENGTH(SloperBShoulderDtPt, SloperLeftDt)
            Locate(SloperBShoulderDtPt, SloperRightDt, LegLength, SloperRightDt)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes BArmDepth for the back armhole. dSloperFSideseamLength is ByVal and shadows the
    ''' field, while the ByRef points write back into whatever fields the caller passes. In both
    ''' branches, the final BArmDepth is laid off from the side anchor (BHip − 3/4 in from
    ''' −gdBodyWidth, at y = 0) using the front side seam length.
    ''' </summary>
    Friend Sub CalcSloperBackArmDepth(ByVal dSloperFSideseamLength As Double, ByRef BSideWaist As Point2d, ByRef ArmscyeTop As Point2d, ByRef BArmDepth As Point2d)
        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        ' LinePt gives P1 from BSideWaist at the underarm-to-waist distance and gdRAngle.
        LinePt(BSideWaist, BArmDepth, LegLength, gdRAngle, P1)
        dpP0.X = BSideWaist.X
        dpP0.Y = 0.0#
        dpP1.X = -gdBodyWidth
        dpP1.Y = 0.0#
        ' FindInt is given the waist line at y = 0, from BSideWaist.X to −gdBodyWidth, and the
        ' line from P1 to BSideWaist, and writes P0.
        FindInt(dpP0, dpP1, P1, BSideWaist, P0)
        ' If P0 falls past −gdBodyWidth, P1 is raised 0.1 and the search is tried once more; no
        ' further retries follow.
        If P0.X < dpP1.X Then
            P1.Y = P1.Y + (1.0# / 10.0#)
            FindInt(dpP0, dpP1, P1, BSideWaist, P0)
        End If
        ' Half of the angle CalcAngle returns for ArmscyeTop, BSideWaist and P0 is used only in
        ' the Else branch below.
        dAngle = CalcAngle(ArmscyeTop, BSideWaist, P0)
        dAngle = dAngle / 2.0#
        ' If the side waist is level with or on the positive side of the underarm, BArmDepth is
        ' laid off from the anchor toward the old underarm. Otherwise the old underarm is first
        ' recomputed from ArmscyeTop with LinePt at −dAngle, and the side seam is laid off toward
        ' that point.
        If BSideWaist.X >= BArmDepth.X Then
            dpP2.X = BArmDepth.X
            dpP2.Y = BArmDepth.Y
            P0.X = -(gdBodyWidth - (BHip - (3.0# / 4.0#)))
            P0.Y = 0.0#
            Locate(P0, dpP2, dSloperFSideseamLength, BArmDepth)
        Else
            dpP2.X = BArmDepth.X
            dpP2.Y = BArmDepth.Y
            LegLength = LINELENGTH(ArmscyeTop, dpP2)
            LinePt(ArmscyeTop, dpP2, LegLength, -dAngle, BArmDepth)
            P0.X = -(gdBodyWidth - (BHip - (3.0# / 4.0#)))
            P0.Y = 0.0#
            Locate(P0, BArmDepth, dSloperFSideseamLength, BArmDepth)
        End If

    End Sub


End Module
