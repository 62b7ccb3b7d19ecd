Option Strict Off
Option Explicit On
Imports System.Reflection.MethodBase

''' <summary>
''' All points and measurements are module fields shared by every routine here, so a back or facing
''' routine called from a front sees whatever the front left in them. Each routine reloads chest,
''' waist and hip through the Get calls before using them.
''' </summary>
Module modSheathsFormal
    Dim bReturnVal As Boolean
    Dim CfNeckPt As modStructures.Point2d
    Dim SideFrontFinLength, SideBackFinLength As Double
    Dim BArmDepth, BNeckPt, BUDartPoint, BLDartPoint As modStructures.Point2d
    Dim FArmDepth, ArmscyeTop, ArmscyeBottom, ShoulderLeft, ShoulderRight, NeckPt, ShoulderPt As modStructures.Point2d
    Dim LArmMid, UarmMid As modStructures.Point2d

    Dim SideDartAngle As Double
    Dim SideDartCenter, SideDartPt, SideTop, SideBottom, BSideWaist As modStructures.Point2d
    Dim dpP0, dpP1, dpP2 As modStructures.Point2d

    Dim BChest, FChest, Depth, FWaist As Double
    Dim FSideWaist, FUDartPoint As modStructures.Point2d

    Dim LegLength As Double
    Dim P0, P1, P2 As modStructures.Point2d
    Dim FrontFinLength, BackFinLength As Double
    Dim FHip, BHip, BustAdj, BWaist As Double
    Dim FExtension, BExtension As Double
    Dim FLDartPoint As modStructures.Point2d
    Dim iLayerNum As Integer
    Dim colLayerColor As Color

    ''' <summary>
    ''' Drafts the off-shoulder front on layer 100, then draws the back chosen by BDarts after the
    ''' front seams are in place. The front label is added last.
    ''' </summary>
    Friend Sub SheathOffShoulderFront()
        Try
            'create off one shoulder front and join it to the back
            giFBodySide = 0
            ' iLayerNum and colLayerColor are filled here and later passed to the skirt calls, so
            ' GetLayer has to run before any skirt is drawn.
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, Layers.UFront)
            'get the skirt length which happen to be the finished length
            Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            'get the adjustment for cup size
            Call modDartCalculations.BustCupAdjustment(BustAdj)
            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'get front ,back chest and the waist measurements
            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modDartCalculations.GetHip(FHip, BHip)
            'CALCULATE SIDE SEAM BUST DART
            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, _
            SideDartCenter, SideDartPt)
            ' Shift Armdepth down same as BCup
            FArmDepth.Y += BustAdj * 2
            'Calculate the Depth of the front
            Depth = udtMeas.Cf / 3 * 2
            'just setting back to be the same for waist facings
            If udtStyle.WaistFit = 2 Then FSideWaist.X = SideBottom.X
            'CALCULATE NECK AND SHOULDERPOINTS
            Call modNecklineCalculations.CalcNeckline()
            Call modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)
            'DRAW NECKLINE
            Call modNecklineShapesFront.FrontOffShoulderNeckline(NeckPt, ShoulderPt, FrontFinLength, 100, modLayerConstants.colUFront)
            'CALCULATE FRONT BUST MARKINGS
            ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
            ' ArmscyeTop.Y starts halfway between Depth and Cf. It is then raised by FChestLevel
            ' and by the same 2 × BustAdj added to FArmDepth.Y. With Cf = 15, Depth = 10 and
            ' BustAdj = 0.25, it is 12.5 + 0.5 = 13 plus FChestLevel.
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel + BustAdj * 2
            ' On the off-shoulder front the upper and lower armhole curves share one point, so
            ' ArmscyeBottom copies ArmscyeTop.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            'LOCATE POINT ON THE FRONT SHOULDER AND FRONT BUST DEPTH LEVEL
            Call modCalc.Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
            UarmMid.Y = UarmMid.Y - 0.05
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            'calculate and draw the fronts shoulderline and then the keep starting point for the NeckCurve
            gdFShLth = modCalc.LINELENGTH(NeckPt, ShoulderPt)
            'add the bust point to the garment and does not draw it
            Call modDartCalculations.DrawBustPt()
            ' P2 is 0.25 along from ShoulderPt toward gdpFShldPt and is lifted 0.05 on the next
            ' line. It serves only as the control point of the shoulder arc.
            Call modCalc.Locate(ShoulderPt, gdpFShldPt, 0.25, P2)
            P2.Y = P2.Y + 0.05
            'draws the arc line
            Call modFunctionCalls.AddArcBP(NeckPt, P2, ShoulderPt)
            'add line to the ARMHOLE AND FRONT SIDESEAM
            Call modArmholeCalculations.DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            Call modArmholeCalculations.DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            Call modSheathSideseams.DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            'now draw the side bust darts
            Call modDrawBodiceDarts.DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, _
                ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            'now draw the waist darts
            If udtStyle.NumFTorsoDarts > 0 Then Call modSheathWaistDarts.SheathFrontWaistDarts()
            'now draw lower front bodice 
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer Then Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            ' Front seams on layer 100 are added before the back is drawn. They are skipped for
            ' belly dancer garments and when SeamAll is 0.
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer And udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(100, modLayerConstants.colUFront, True)
            'now draw and save the back
            Select Case udtStyle.BDarts
                ' BDarts 6 and 5 hand the back to the princess routines. Every other value draws
                ' the plain off-shoulder back.
                Case 6
                    modSheathPrincess.SheathOffShoulderArmscyePrincessBack()
                Case 5
                    modSheathPrincess.SheathOffShoulderPrincessBack()
                Case Else
                    SheathOffShoulderBack()
            End Select

            ' SheathOffShoulderBack leaves FArmDepth and FUDartPoint untouched, so after the plain
            ' back the label still sits 3 right of the front arm depth and 3 above the bust dart
            ' point.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FUDartPoint.Y + 3
            ' gsPieceName is a shared global read by the text call, so it is set right before each
            ' label is drawn.
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)
        Catch exc As System.Exception
            ' The plain back routine has no handler of its own, so an error in it is caught here
            ' and reported under this method's name.
            Call modErrorCodes.GeneralError(GetCurrentMethod().Name, exc)
        End Try
    End Sub
    ''' <summary>
    ''' Off-shoulder back on layer 104. It has no error handler and uses gdBodyWidth, gdpBShldPt and
    ''' gdFSideseamLength as already set.
    ''' </summary>
    Friend Sub SheathOffShoulderBack()
        giBBodySide = 0
        Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        'get front ,back chest and the waist measurements
        Call modDartCalculations.GetChest(FChest, BChest)
        Call modDartCalculations.GetWaist(FWaist, BWaist)
        Call modDartCalculations.GetHip(FHip, BHip)
        Call modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)
        'Calculate the Depth of the front
        Depth = udtMeas.Cf / 3 * 2
        'set the front side points to be at the back
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' The side waist sits 0.75 inside the back hip width. With gdBodyWidth = 20 and BHip = 10
        ' it is at -10.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' CalcBackArmDepth takes the front side seam length gdFSideseamLength, so a front length
        ' must already be stored when a back is drafted.
        Call modDartCalculations.CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        Call modNecklineShapesBack.BackOffShoulderNeckline(NeckPt, ShoulderPt, BackFinLength, 104, modLayerConstants.colUBack)
        'now start the blank back piece
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, Layers.UBack)
        'MARK THE BUST CIRCUMFERENCE ON THE BODY
        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UarmMid.X - 0.01
        ' ArmscyeTop sits halfway between the back shoulder height and the arm depth, plus
        ' BChestLevel. With gdpBShldPt.Y = 16 and BArmDepth.Y = 10 it lands at 13 + BChestLevel.
        ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        Call modCalc.Locate(ShoulderPt, gdpBShldPt, 0.25, P2)
        P2.Y = P2.Y + 0.05

        'draws the arc line
        Call modFunctionCalls.AddArcBP(NeckPt, P2, ShoulderPt)

        ' LOCATE POINT ON THE BACK SHOULDER AND THE BACK BUST DEPTH POINT
        Call modCalc.Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
        UarmMid.Y = UarmMid.Y - 0.05
        'DRAW BACK UARM ARMHOLE
        Call modArmholeCalculations.DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        'FIND CONTROL POINT ( P2 )ON MID HIND ARMHOLE. LOCATED HIGHER THAN ARMDEPTH POINT
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        'DRAW BACK LARM ARMHOLE AND SIDESEAM        
        Call modArmholeCalculations.DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)


        Call modSheathSideseams.DrawSheathBackSideseam(BArmDepth, BSideWaist)

        'CALCULATE WAIST DARTS
        'BACK WAIST DARTS
        If udtStyle.NumBTorsoDarts > 0 Then Call modSheathWaistDarts.SheathBackWaistDarts()
        'now draw the back skirt
        If giGarmentType <> modStructures.GarmentTypes.BellyDancer Then Call modSheathSkirts.DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        ' DRAW DESCRIPTIVE TEXT ABOUT THE PATTERN PIECE
        'ADD PATTERN NAME FOR EACH JOB
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)
        If giGarmentType <> modStructures.GarmentTypes.BellyDancer And udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(104, modLayerConstants.colUBack, True)

        ' GetSeparatePiecesBackOffset fills dpP0, which is passed to SeparatePieces for layer 104.
        ' Its X is then kept in gdBackXOffset.
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call modMarkings.SeparatePieces(104, dpP0)
        'set the offset back to nothing.. now knows where was the original starting point
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' One-shoulder front without upper darts. It draws one half, flips the side points across x =
    ''' 0 for the other half, then draws the one-shoulder back.
    ''' </summary>
    Friend Sub SheathOneShoulderNoDarts()
        Try
            '-----------------now lay out the front bodice pattern then the Back----------------------------
            'now draw and save the front piece
            ' Blank the drawing
            giFBodySide = 0
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, Layers.UFront)
            'get the skirt length which happen to be the finished length
            Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            'get the adjustment for cup size
            Call modDartCalculations.BustCupAdjustment(BustAdj)
            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'get front ,back chest and the waist measurements
            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modDartCalculations.GetHip(FHip, BHip)
            'Calculate the Depth of the front
            Depth = udtMeas.Cf / 3 * 2
            'create front side bust dart
            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, _
            SideDartCenter, SideDartPt)
            ''just setting back to be the same for waist facings
            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)
            '' Shift Armdepth down same as BCup
            FArmDepth.Y += BustAdj * 2
            If udtStyle.WaistFit = 2 Then FSideWaist.X = SideBottom.X

            ''CALCULATE NECK AND SHOULDERPOINTS
            Call modNecklineCalculations.CalcNeckline()
            Call modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)
            ''CALCULATE FRONT BUST MARKINGS
            Call modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
            ' CalcFrontArmhole builds UarmMid, ArmscyeTop, LArmMid and ArmscyeBottom from
            ' FArmDepth, which by this point already carries the BustAdj shift.
            Call modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ''calculates the shoulder points for the upper darts
            Call modDrawBodiceDarts.CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, _
            SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            ' These have already been calcualted in the formal
            'now draw the shoulder line
            'now add front shoulder line to drawing
            Call modDartCalculations.DrawBustPt()
            Call modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, _
                         FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            'now draw the front side seam
            Call modSheathSideseams.DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

            ''now draw the waist darts
            If udtStyle.NumFTorsoDarts > 0 Then Call modSheathWaistDarts.SheathFrontWaistDarts()
            ' NOW DRAW FRONT SKIRT AND ALL FRONT SKIRT DARTS
            Select Case giGarmentType
                Case modStructures.GarmentTypes.Leotard
                    Select Case udtStyle.ULength
                        Case Leotard.Bikini, Leotard.Short
                            dpP0.X = 0
                            dpP0.Y = FSideWaist.Y
                            ' Bikini and Short leotards get a straight waistline from centre front
                            ' (x = 0) to the side waist instead of a skirt. Other leotard lengths
                            ' besides Tunic draw nothing below the waist on this half.
                            Call modFunctionCalls.AddLineBP(dpP0, FSideWaist)
                        Case Leotard.Tunic
                            Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
                    End Select

                Case modStructures.GarmentTypes.BellyDancer
                    ' A belly dancer bikini gets the same straight waistline. Other belly dancer
                    ' lengths draw nothing below the bodice.
                    If udtStyle.ULength = BellyDancer.Bikini Then
                        dpP0.X = 0
                        dpP0.Y = FSideWaist.Y
                        Call modFunctionCalls.AddLineBP(dpP0, FSideWaist)
                    End If
                Case Else
                    Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End Select


            'FOR UPPER BODICE BODY
            giFBodySide = 1
            Call modDartCalculations.DrawBustPt()

            ' Flip XX to the left
            ArmscyeTop.X = -ArmscyeTop.X
            ' Only X is negated, so each point is reflected across the centre front line x = 0 and
            ' keeps its height. NeckPt, ShoulderPt, ShoulderRight and ShoulderLeft are not
            ' flipped, so this half has no shoulder. From here on these module fields hold the
            ' flipped values.
            FArmDepth.X = -FArmDepth.X
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            ' The arc's control point sits 0.25 left of and 0.05 above the flipped arm depth.
            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05
            ' The neckline arc runs from the unflipped NeckPt to the flipped arm depth, crossing
            ' centre front. This single arc is what gives the front one shoulder.
            Call modFunctionCalls.AddArcBP(NeckPt, dpP0, FArmDepth)
            ' Last fetches the handle of the newest entity, the arc just added, into glEHandle0.
            ' The do-not-copy flag is set only when that lookup returns True.
            bReturnVal = modLIBGlobals.gActiveCAD.Last(glEHandle0)
            If bReturnVal Then Call modConvertXData.SetDoNotCopyXData(glEHandle0)

            'FRONT SIDESEAM
            Call modSheathSideseams.DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            'Now draw the front waist darts
            If udtStyle.NumFTorsoDarts > 0 Then Call modSheathWaistDarts.SheathFrontWaistDarts()

            ' DRAW FRONT SKIRT AND ALL SKIRT DARTS
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer Then Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer And udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(100, modLayerConstants.colUFront, True)
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer And udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(131, modLayerConstants.colYFront, True)
            SheathOneShoulderBack()
        Catch exc As System.Exception
            ' SheathOneShoulderBack has no handler, so its errors are reported here under this
            ' method's name.
            Call modErrorCodes.GeneralError(GetCurrentMethod().Name, exc)
        End Try
    End Sub

    ''' <summary>
    ''' Criss-cross front. The side dart angle is applied by turning the armhole, shoulder and neck
    ''' points about the bust point. The flipped half is turned by twice that angle and split at P0
    ''' and P1.
    ''' </summary>
    Friend Sub SheathCrissCrossFront()
        Try
            '-----------------now lay out the front bodice pattern then the Back----------------------------
            'now draw and save the front piece
            ' Blank the drawing
            giFBodySide = 0
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, Layers.UFront)
            'get the skirt length which happen to be the finished length
            Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            'get the adjustment for cup size
            Call modDartCalculations.BustCupAdjustment(BustAdj)
            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'get front ,back chest and the waist measurements
            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modDartCalculations.GetHip(FHip, BHip)
            'Calculate the Depth of the front
            Depth = udtMeas.Cf / 3 * 2
            'create front side bust dart
            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, _
            SideDartCenter, SideDartPt)
            ''just setting back to be the same for waist facings
            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)
            '' Shift Armdepth down same as BCup
            FArmDepth.Y += BustAdj * 2
            If udtStyle.WaistFit = 2 Then FSideWaist.X = SideBottom.X

            modNecklineCalculations.GetExtensions(FExtension, BExtension)
            ''CALCULATE NECK AND SHOULDERPOINTS
            Call modNecklineCalculations.CalcNeckline()
            Call modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)
            ''CALCULATE FRONT BUST MARKINGS
            Call modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Each pair below measures a point's own distance from FUDartPoint and passes that
            ' length back with SideDartAngle, so the point is turned about the bust point on the
            ' same radius. The turned armhole point goes into ArmscyeBottom first, and ArmscyeTop
            ' is copied from it below, so both armhole curves meet there.
            LegLength = modCalc.LINELENGTH(FUDartPoint, ArmscyeTop)
            Call modCalc.LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            'Calculate the FrontAarmdepth extension from the lower bust dart point
            LegLength = modCalc.LINELENGTH(FUDartPoint, LArmMid)
            Call modCalc.LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            'Calculate the FrontAarmdepth extension from the lower bust dart point
            LegLength = modCalc.LINELENGTH(FUDartPoint, FArmDepth)
            Call modCalc.LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            'Calculate the shoulder extension from the lower bust dart point
            LegLength = modCalc.LINELENGTH(FUDartPoint, UarmMid)
            Call modCalc.LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            ' Calculate the shoulder extension from the lower bust dart point
            LegLength = modCalc.LINELENGTH(FUDartPoint, ShoulderPt)
            Call modCalc.LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            'Calculate the shoulder extension from the lower bust dart point
            LegLength = modCalc.LINELENGTH(FUDartPoint, NeckPt)
            Call modCalc.LinePt(FUDartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)

            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            'now draw the shoulder line
            'now add front shoulder line to drawing
            Call modDartCalculations.DrawBustPt()
            Call modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call modArmholeCalculations.DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            Call modArmholeCalculations.DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            'now draw the front side seam
            ' BODICE ALWAYS ENDS AT THE WAIST - SHEATH SIDESEAM STARTS AT SIDE WAIST
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)
            ' This length is measured before the WaistFit 2 branch moves FSideWaist onto
            ' FArmDepth, which would make it zero. The back routines pass gdFSideseamLength to
            ' CalcBackArmDepth.
            gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideWaist)
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            End If
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

            ''now draw the waist darts
            If udtStyle.NumFTorsoDarts > 0 Then Call modSheathWaistDarts.SheathFrontWaistDarts()
            ' NOW DRAW FRONT SKIRT AND ALL FRONT SKIRT DARTS
            Select Case giGarmentType
                Case modStructures.GarmentTypes.Leotard
                    Select Case udtStyle.ULength
                        Case Leotard.Tunic
                            Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
                        ' In this routine every leotard length other than Tunic gets the straight
                        ' waistline.
                        Case Else
                            dpP0.X = 0
                            dpP0.Y = FSideWaist.Y
                            Call modFunctionCalls.AddLineBP(dpP0, FSideWaist)
                    End Select

                Case modStructures.GarmentTypes.BellyDancer
                    If udtStyle.ULength = BellyDancer.Bikini Then

                        dpP0.X = 0
                        dpP0.Y = FSideWaist.Y
                        Call modFunctionCalls.AddLineBP(dpP0, FSideWaist)
                    End If
                Case Else
                    Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End Select
            giFBodySide = 1
            Call modDartCalculations.DrawBustPt()


            ArmscyeTop.X = -ArmscyeTop.X
            FArmDepth.X = -FArmDepth.X
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            ' P0, the midpoint of the flipped side seam, must be taken before FArmDepth is turned
            ' below. FArmDepth and P0 are then both turned about FUDartPoint by twice
            ' SideDartAngle, and P1 is the turned P0.
            Call modCalc.LocateMid(FArmDepth, FSideWaist, P0)
            'calculate the new Front Armstyle Bust depth extension from the lower bust dart point
            LegLength = modCalc.LINELENGTH(FUDartPoint, FArmDepth)
            Call modCalc.LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle * 2, FArmDepth)

            'Calculate the FrontP0 extension from the lower bust dart point
            LegLength = modCalc.LINELENGTH(FUDartPoint, P0)
            Call modCalc.LinePt(FUDartPoint, P0, LegLength, SideDartAngle * 2, P1)
            ' FArmDepth is moved to 1 unit from P1 along the P1 to FArmDepth line, so the segment
            ' drawn next from FArmDepth to P1 is 1 unit long.
            modCalc.Locate(P1, FArmDepth, 1, FArmDepth)
            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y
            Call modFunctionCalls.AddArcBP(NeckPt, dpP0, FArmDepth)
            gdFNeckLength = modCalc.LENGTHOFARC(NeckPt, dpP0, FArmDepth)
            Call modFunctionCalls.AddLineBP(FArmDepth, P1)
            Call modFunctionCalls.AddLineBP(FSideWaist, P0)

            dpP0.X = P0.X + 0.1
            dpP0.Y = P0.Y + 0.25
            ' This arc joins the two cut ends P0 and P1. Its control point is 0.1 right of and
            ' 0.25 above P0, and the filled circles mark both ends.
            Call modFunctionCalls.AddArcBP(P0, dpP0, P1)

            Call modMarkings.FilledCircleMarking(P0)
            Call modMarkings.FilledCircleMarking(P1)

            'now draw the waist darts
            If udtStyle.NumFTorsoDarts > 0 Then Call modSheathWaistDarts.SheathFrontWaistDarts()

            ' DRAW FRONT SKIRT AND ALL SKIRT DARTS
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer Then Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer And udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(100, modLayerConstants.colUFront, True)
        Catch exc As System.Exception
            Call modErrorCodes.GeneralError(GetCurrentMethod().Name, exc)
        End Try
    End Sub
    ''' <summary>
    ''' Criss-cross front with no darts. Depth comes from Cb rather than Cf, and the side dart angle
    ''' is zero.
    ''' </summary>
    Friend Sub SheathCrissCrossNoDarts()
        Try
            '-----------------now lay out the front bodice pattern then the Back----------------------------
            'now draw and save the front piece
            ' Blank the drawing
            giFBodySide = 0
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, Layers.UFront)
            'get the skirt length which happen to be the finished length
            Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            'get the adjustment for cup size
            Call modDartCalculations.BustCupAdjustment(BustAdj)
            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'get front ,back chest and the waist measurements
            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modDartCalculations.GetHip(FHip, BHip)
            'Calculate the Depth of the front
            Depth = udtMeas.Cf / 3 * 2
            ' Depth is reset from the centre back length here. Depth - (Depth + 1 - Low - 0.375)
            ' reduces to Cb / 2 - 0.625, so Cf has no effect on the result. With Cb = 16, Low = 8
            ' and Depth ends at 7.375 whatever Cf is.
            Dim Low As Double = udtMeas.Cb / 2
            Dim LowDiff As Double = Depth + 1 - Low
            Dim Gap As Double = LowDiff - 0.375
            Depth = Depth - Gap
            'create front side bust dart
            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, _
            SideDartCenter, SideDartPt)
            SideDartAngle = 0
            'figure out where Depth is // Armdrop
            dpP0.X = -FChest
            dpP0.Y = Depth

            dpP1.X = -FHip
            dpP1.Y = FrontFinLength

            ' FArmDepth is located Armdrop along the line from the chest at Depth toward the hip
            ' at the finished length, then raised 0.5. FSideWaist follows it for WaistFit 2 and
            ' otherwise sits 0.75 inside FHip.
            Call modCalc.Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
            Else
                FSideWaist.X = -(FHip - 0.75)
            End If
            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.Y = 0
            modNecklineCalculations.GetExtensions(FExtension, BExtension)
            ''CALCULATE NECK AND SHOULDERPOINTS
            Call modNecklineCalculations.CalcNeckline()
            Call modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)
            ''CALCULATE FRONT BUST MARKINGS
            Call modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ''now draw the shoulder line
            ''now add front shoulder line to drawing
            Call modDartCalculations.DrawBustPt()
            Call modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, _
                          FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop, LArmMid)
            ''now draw the front side seam
            Call modSheathSideseams.DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ''now draw the waist darts
            If udtStyle.NumFTorsoDarts > 0 Then Call modSheathWaistDarts.SheathFrontWaistDarts()
            ' NOW DRAW FRONT SKIRT AND ALL FRONT SKIRT DARTS
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer Then Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            ''FOR UPPER BODICE BODY
            giFBodySide = 1
            Call modDartCalculations.DrawBustPt()
            ArmscyeTop.X = -ArmscyeTop.X
            FArmDepth.X = -FArmDepth.X
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05
            Call modFunctionCalls.AddArcBP(NeckPt, dpP0, FArmDepth)
            gdFNeckLength = modCalc.LENGTHOFARC(NeckPt, dpP0, FArmDepth)
            ' With no side dart, the flipped side seam is one straight line from arm depth to side
            ' waist.
            Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)
            'Now draw the front waist darts
            If udtStyle.NumFTorsoDarts > 0 Then Call modSheathWaistDarts.SheathFrontWaistDarts()
            ' DRAW FRONT SKIRT AND ALL SKIRT DARTS
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer Then Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If giGarmentType <> modStructures.GarmentTypes.BellyDancer And udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(100, modLayerConstants.colUFront, True)
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y


            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

        Catch exc As System.Exception
            Call modErrorCodes.GeneralError(GetCurrentMethod().Name, exc)
        End Try
    End Sub


    ''' <summary>
    ''' One-shoulder front with upper darts chosen by FDarts. It ends by drawing the one-shoulder
    ''' back.
    ''' </summary>
    Friend Sub SheathOneShoulderFront()
        Try
            '-----------------now lay out the front bodice pattern then the Back----------------------------
            'now draw and save the front piece
            ' Blank the drawing
            giFBodySide = 0
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, Layers.UFront)
            'get the skirt length which happen to be the finished length
            Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            'get the adjustment for cup size
            Call modDartCalculations.BustCupAdjustment(BustAdj)
            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'get front ,back chest and the waist measurements
            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modDartCalculations.GetHip(FHip, BHip)
            'Calculate the Depth of the front
            Depth = udtMeas.Cf / 3 * 2
            'create front side bust dart
            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, _
            SideDartCenter, SideDartPt)
            ''just setting back to be the same for waist facings
            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)
            '' Shift Armdepth down same as BCup
            FArmDepth.Y += BustAdj * 2
            If udtStyle.WaistFit = 2 Then FSideWaist.X = SideBottom.X

            ''CALCULATE NECK AND SHOULDERPOINTS
            Call modNecklineCalculations.CalcNeckline()
            Call modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)
            ''CALCULATE FRONT BUST MARKINGS
            Call modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ''calculates the shoulder points for the upper darts
            Select Case udtStyle.FDarts
                Case Front.Dart, Front.Split, Front.BackPleat
                    Call modDrawBodiceDarts.CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, _
                     SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            ' These have already been calcualted in the formal
            'now draw the shoulder line
            'now add front shoulder line to drawing
            Call modDartCalculations.DrawBustPt()
            Call modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ''now draw the armhole shape
            Call modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, _
                          FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            'Call this to handle the skewing , seems amd draw the sideseam line
            Call modSheathSideseams.DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ''write the text to the Dialogue
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)
            ' The text leaves its own colour set: the darts below take the piece's again, so its seams go round them.
            modLIBGlobals.gActiveCAD.SetColor(-1, colLayerColor)

            ''Now draw the darts for the front
            Select Case udtStyle.FDarts
                Case Front.Dart, Front.Split
                    Call modDrawBodiceDarts.DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, _
                   ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            End Select
            ''now draw the waist darts
            If udtStyle.NumFTorsoDarts > 0 Then Call modSheathWaistDarts.SheathFrontWaistDarts()
            ' NOW DRAW FRONT SKIRT AND ALL FRONT SKIRT DARTS
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer Then Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            ' Now draw upper body back
            giFBodySide = 1
            Call modDartCalculations.DrawBustPt()

            'FLIP SHIT TO MAKE UPPER BODICE BODY
            ArmscyeTop.X = -ArmscyeTop.X
            FArmDepth.X = -FArmDepth.X
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05
            Call modFunctionCalls.AddArcBP(NeckPt, dpP0, FArmDepth)
            bReturnVal = modLIBGlobals.gActiveCAD.Last(glEHandle0)
            If bReturnVal Then Call modConvertXData.SetDoNotCopyXData(glEHandle0)

            Select Case udtStyle.FDarts
                Case Front.Dart, Front.Split
                    ''NOW DRAW UPPER FRONT DARTS
                    Call modDrawBodiceDarts.DrawFrontUpperDarts(gdpFNeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, _
                   ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            End Select

            Call modSheathSideseams.DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            'Now draw the front waist darts
            If udtStyle.NumFTorsoDarts > 0 Then Call modSheathWaistDarts.SheathFrontWaistDarts()
            ' DRAW FRONT SKIRT AND ALL SKIRT DARTS
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer Then Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer And udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(100, modLayerConstants.colUFront, True)
            'now draw the One Shoulder back
            SheathOneShoulderBack()
        Catch exc As System.Exception
            ' SheathOneShoulderBack has no handler, so its errors are reported here under this
            ' method's name.
            Call modErrorCodes.GeneralError(GetCurrentMethod().Name, exc)
        End Try
    End Sub
    ''' <summary>
    ''' One-shoulder back. It draws one half, reflects the side points across x = -gdBodyWidth, and
    ''' joins the back neck to the reflected arm depth with one arc. It has no error handler.
    ''' </summary>
    Friend Sub SheathOneShoulderBack()
        'create one shoulder back
        giBBodySide = 0
        ' retrieve the skirt length
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, Layers.UBack)
        Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        'find out where the boob dart point is on the front.. doesn't go out of bounds
        Call modDartCalculations.GetChest(FChest, BChest)
        Call modDartCalculations.GetWaist(FWaist, BWaist)
        Call modDartCalculations.GetHip(FHip, BHip)

        ' Depth is two thirds of Cf, so Cf = 15 gives 10. The back arm depth starts at that height
        ' before CalcBackArmDepth adjusts it.
        Depth = udtMeas.Cf / 3 * 2
        'set the front side points to be at the back
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        Call modDartCalculations.CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ''CALCULATE NECK AND SHOULDERPOINTS
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'now draw the shoulder line
        Call modDrawShoulderlines.DrawBackShoulderLine(NeckPt, ShoulderPt)

        Call modArmholeCalculations.CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        Call modArmholeCalculations.DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        'now draw the side seam
        Call modSheathSideseams.DrawSheathBackSideseam(BArmDepth, BSideWaist)

        'now draw the waist darts
        If udtStyle.NumBTorsoDarts > 0 Then Call modSheathWaistDarts.SheathBackWaistDarts()
        If giGarmentType <> modStructures.GarmentTypes.BellyDancer Then Call modSheathSkirts.DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        '' FLIP IT TO MAKE FULL BACK
        giBBodySide = 1
        Dim cfpHold As Double
        ' cfpHold must be read before BSideWaist.X is overwritten below. It is the side waist's
        ' distance from x = -gdBodyWidth, and the new X reflects the point across that line. With
        ' gdBodyWidth = 20 and BSideWaist.X = -10.75, cfpHold = 9.25 and the reflected X is
        ' -29.25.
        cfpHold = gdBodyWidth - Math.Abs(BSideWaist.X)
        ' This reflects -(gdBodyWidth - BChest) across x = -gdBodyWidth. With gdBodyWidth = 20 and
        ' BChest = 9 the arm depth moves from -11 to -29.
        BArmDepth.X = -(gdBodyWidth + BChest)
        BArmDepth.Y = BArmDepth.Y
        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
        Else
            BSideWaist.X = -(gdBodyWidth + cfpHold)
        End If
        BSideWaist.Y = BSideWaist.Y
        Call modSheathSideseams.DrawSheathBackSideseam(BArmDepth, BSideWaist)

        dpP0.X = BArmDepth.X + 0.25
        dpP0.Y = BArmDepth.Y + 0.05

        ' The back neckline arc runs from the global back neck point to the reflected arm depth,
        ' with its control point 0.25 right of and 0.05 above that arm depth.
        Call modFunctionCalls.AddArcBP(gdpBNeckPt, dpP0, BArmDepth)
        bReturnVal = modLIBGlobals.gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call modConvertXData.SetDoNotCopyXData(glEHandle0)

        'now draw the waist darts
        If udtStyle.NumBTorsoDarts > 0 Then Call modSheathWaistDarts.SheathBackWaistDarts()
        If giGarmentType <> modStructures.GarmentTypes.BellyDancer Then Call modSheathSkirts.DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        ' DRAW DESCRIPTIVE TEXT ABOUT THE PATTERN PIECE
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)

        'undertstitching patterns line always at bodysideseam
        If giGarmentType <> modStructures.GarmentTypes.BellyDancer And udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(104, modLayerConstants.colUBack, True)
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call modMarkings.SeparatePieces(104, dpP0)
        'set the offset back to nothing.. now knows where was the original starting point
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' One-shoulder front facing on layer 129, FacingWidth wide, followed by the facing back. It
    ''' draws no skirt and reads no skirt lengths.
    ''' </summary>
    Friend Sub SheathOneShoulderFacingFront()
        Try
            'create one shoulder facing
            ' Blank the drawing
            giFBodySide = 0
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, Layers.UFacing)
            'get the adjustment for cup size
            Call modDartCalculations.BustCupAdjustment(BustAdj)
            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'get front ,back chest and the waist measurements
            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modDartCalculations.GetHip(FHip, BHip)
            'Calculate the Depth of the front
            Depth = udtMeas.Cf / 3 * 2
            'create front side bust dart
            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, _
            SideDartCenter, SideDartPt)
            ''just setting back to be the same for waist facings
            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)
            '' Shift Armdepth down same as BCup
            FArmDepth.Y += BustAdj * 2

            ''CALCULATE NECK AND SHOULDERPOINTS
            Call modNecklineCalculations.CalcNeckline()
            Call modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ''CALCULATE FRONT BUST MARKINGS
            Select Case udtStyle.FDarts
                Case Front.Dart, Front.Split, Front.BackPleat
                    Call modDrawBodiceDarts.CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, _
                     SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            ''Measure out some facing.. it will just be a copy of the bodice
            Call modCalc.Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderRight)
            Call modFunctionCalls.AddLineBP(NeckPt, ShoulderRight)
            bReturnVal = modLIBGlobals.gActiveCAD.Last(glEHandle0)
            If bReturnVal Then Call modConvertXData.SetDoNotCopyXData(glEHandle0)

            'Flip to create the facing front
            giFBodySide = 1

            ' Only the three points the facing needs are flipped.
            FArmDepth.X = -FArmDepth.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X

            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05
            Call modFunctionCalls.AddArcBP(NeckPt, dpP0, FArmDepth)

            ' P1 is FacingWidth down the flipped side seam, so the facing band is FacingWidth wide
            ' at both the shoulder and the side.
            Call modCalc.Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, P1)
            Call modFunctionCalls.AddLineBP(FArmDepth, P1)

            dpP0.X = P1.X - 0.25
            dpP0.Y = P1.Y
            ' This is the inner edge of the facing, from ShoulderRight to P1, with its control
            ' point 0.25 left of P1.
            Call modFunctionCalls.AddArcBP(ShoulderRight, dpP0, P1)

            dpP0.X = ShoulderRight.X + 1
            dpP0.Y = ShoulderRight.Y
            gsPieceName = "Facing Front"
            Call modText.DrawText(dpP0, 129)
            'Undertstitching line on facing always at bodysideseam
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer And udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(129, modLayerConstants.colFacingFront, True)
            'now draw the One Shoulder Facing back
            SheathOneShoulderFacingBack()
        Catch exc As System.Exception
            Call modErrorCodes.GeneralError(GetCurrentMethod().Name, exc)
        End Try
    End Sub
    ''' <summary>
    ''' One-shoulder facing back on layer 139. It has no error handler.
    ''' </summary>
    Friend Sub SheathOneShoulderFacingBack()
        giBBodySide = 0
        'create one shoulder facing
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, Layers.BFacing)
        'find out where the boob dart point is on the front.. doesn't go out of bounds
        Call modDartCalculations.GetChest(FChest, BChest)
        Call modDartCalculations.GetWaist(FWaist, BWaist)
        Call modDartCalculations.GetHip(FHip, BHip)
        Depth = udtMeas.Cf / 3 * 2
        'set the front side points to be at the back
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        Select Case udtStyle.ULength
            Case Formal.Natural
                ' For the Natural length the side waist is raised by RaiseWaist. All other lengths
                ' keep it at 0.
                BSideWaist.Y = udtSetting.RaiseWaist
            Case Else
                BSideWaist.Y = 0
        End Select

        Call modDartCalculations.CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' Get the Back Neck point using the sideseamlength established in FRONT
        ' plus + .25 out for Ease over the Shoulder
        Call modCalc.Locate(gdpBShldPt, gdpBNeckPt, gdFShLth, BNeckPt)
        BNeckPt.Y = BNeckPt.Y - 0.25

        ' Locate the facing width out towards Neckpt, this exacty Matches the front
        Call modCalc.Locate(BNeckPt, gdpBShldPt, udtSetting.FacingWidth, ShoulderPt)

        ' Draw a little piece of arc previously drawn at start.. 
        Call modFunctionCalls.AddLineBP(BNeckPt, ShoulderPt)
        bReturnVal = modLIBGlobals.gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call modConvertXData.SetDoNotCopyXData(glEHandle0)

        'now flip it to make the full pattern and connect the back to the front
        giBBodySide = 1
        BArmDepth.X = -(gdBodyWidth + BChest)
        ' This reflects gdpBSideWaist across x = -gdBodyWidth, the same way as the one-shoulder
        ' back. With gdBodyWidth = 20 and gdpBSideWaist.X = -10.75 the result is -(20 - 10.75 +
        ' 20) = -29.25. It reads the global side waist, not the BSideWaist computed above.
        BSideWaist.X = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)

        ' Connect Front ArmDepth extended to the rest of the Back 
        dpP0.X = BArmDepth.X + 0.25
        dpP0.Y = BArmDepth.Y + 0.05
        Call modFunctionCalls.AddArcBP(BNeckPt, dpP0, BArmDepth)

        ' Create the pattern containing two facing pieces
        Call modCalc.Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)
        Call modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BSideWaist.X + 0.25
        dpP0.Y = BSideWaist.Y
        Call modFunctionCalls.AddArcBP(ShoulderPt, dpP0, BSideWaist)

        ' ADD PATTERN NAME FOR EACH JOB
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth + 2
        gsPieceName = "Facing Back"
        Call modText.DrawText(dpP0, 139)
        'Undertstitching line on facing always at bodysideseam
        If giGarmentType <> modStructures.GarmentTypes.BellyDancer And udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(139, modLayerConstants.colFacingBack, True)
        ' Layer 139 is separated with the offset (-FHip, 0), not the GetSeparatePiecesBackOffset
        ' value the other backs use.
        dpP0.X = -FHip
        dpP0.Y = 0
        Call modMarkings.SeparatePieces(139, dpP0)
    End Sub
    ''' <summary>
    ''' Asian-collar front. It draws a full front on layer 100 plus a separate upper front on layer
    ''' 131, cut along the line from the centre-front neck to the armhole.
    ''' </summary>
    Friend Sub AsianSheathFront()
        Try
            '-----------------now lay out the front bodice pattern then the Back----------------------------
            'now draw and save the front piece
            ' Blank the drawing
            giFBodySide = 0
            'get the skirt length which happen to be the finished length
            Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            'get the adjustment for cup size
            Call modDartCalculations.BustCupAdjustment(BustAdj)
            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'get front ,back chest and the waist measurements
            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modDartCalculations.GetHip(FHip, BHip)
            'Calculate the Depth of the front
            Depth = udtMeas.Cf / 3 * 2
            'create front side bust dart
            modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, _
                SideDartCenter, SideDartPt)
            ''Shift Armdepth down same as BCup
            FArmDepth.Y += BustAdj * 2
            CfNeckPt.X = 0
            ' CfNeckPt is the centre-front neck. It sits FNeckDepth below Cf and is raised by the
            ' same 2 × BustAdj as the arm depth. With Cf = 15, FNeckDepth = 3 and BustAdj = 0.25
            ' it is at 12.5.
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
            'just setting back to be the same for waist facings
            If udtStyle.WaistFit = 2 Then FSideWaist.X = SideBottom.X
            'CALCULATE AZIAN NECK AND SHOULDERPOINTS
            Call modNecklines.AsianSheathNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj)
            ''CALCULATE FRONT BUST MARKINGS
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, Layers.UFront)
            Call modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ''now draw the shoulder line
            ''now add front shoulder line to drawing
            Call modDartCalculations.DrawBustPt()
            Call modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call modArmholeCalculations.DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            Call modArmholeCalculations.DrawLowerFrontArmhole(ArmscyeTop, FArmDepth, LArmMid)
            ''now draw the upper bust dart
            Call modDrawBodiceDarts.DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, _
               ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            Call modSheathSideseams.DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

            ''now draw the waist darts
            If udtStyle.NumFTorsoDarts > 0 Then Call modSheathWaistDarts.SheathFrontWaistDarts()
            ' NOW DRAW FRONT SKIRT AND ALL FRONT SKIRT DARTS
            Select Case giGarmentType
                Case modStructures.GarmentTypes.Leotard
                    Select Case udtStyle.ULength
                        Case Leotard.Tunic
                            Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
                        Case Else
                            dpP0.X = 0
                            dpP0.Y = FSideWaist.Y
                            Call modFunctionCalls.AddLineBP(dpP0, FSideWaist)
                    End Select

                Case modStructures.GarmentTypes.BellyDancer
                    If udtStyle.ULength = BellyDancer.Bikini Then
                        dpP0.X = 0
                        dpP0.Y = FSideWaist.Y
                        Call modFunctionCalls.AddLineBP(dpP0, FSideWaist)
                    End If
                Case Else
                    Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End Select

            ''FOR UPPER BODICE BODY
            giFBodySide = 1
            Call modDartCalculations.DrawBustPt()
            'FLIP SHIT TO MAKE UPPER BODICE BODY

            ArmscyeTop.X = -ArmscyeTop.X
            FArmDepth.X = -FArmDepth.X
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            ''CREATE THE FRONT SIDE ASIAN SEAM FROM THE FRONT SIDEWAIST
            Call modFunctionCalls.AddLineBP(CfNeckPt, ArmscyeTop)
            Call modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            Call modMarkings.FilledRectangleMarking(ArmscyeTop)

            '' Adds the upperdart to the drawing for the first time
            'dartangle, point/split
            Call modDrawBodiceDarts.DrawFrontUpperDarts(gdpFNeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, _
               ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            Call modSheathSideseams.DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            'now draw the waist darts
            If udtStyle.NumFTorsoDarts > 0 Then Call modSheathWaistDarts.SheathFrontWaistDarts()
            ' NOW DRAW FRONT SKIRT AND ALL FRONT SKIRT DARTS
            Select Case giGarmentType
                Case modStructures.GarmentTypes.Leotard
                    Select Case udtStyle.ULength
                        Case Leotard.Tunic
                            Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
                        Case Else
                            dpP0.X = 0
                            dpP0.Y = FSideWaist.Y
                            Call modFunctionCalls.AddLineBP(dpP0, FSideWaist)
                    End Select

                Case modStructures.GarmentTypes.BellyDancer
                    If udtStyle.ULength = BellyDancer.Bikini Then
                        dpP0.X = 0
                        dpP0.Y = FSideWaist.Y
                        Call modFunctionCalls.AddLineBP(dpP0, FSideWaist)
                    End If
                Case Else
                    Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End Select

            ' The upper front is drawn on the YFront layer, and its seams and separation use layer
            ' 131.
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, Layers.YFront)
            'create Y Front for asian
            NeckPt.X = -gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = -gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'FOR LOWER BODICE BODY
            'first draw the y front
            dpP0.X = NeckPt.X - 0.6875 - udtSetting.FNeckWidth
            dpP0.Y = CfNeckPt.Y + 0.8125 + udtSetting.FNeckHeight

            dpP1.X = NeckPt.X - 0.25
            dpP1.Y = CfNeckPt.Y + 1.75
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, NeckPt)
            LegLength = modCalc.LENGTHOFARC(dpP0, dpP1, NeckPt)

            ' This control point sits 0.25 right of centre front at neck height, for the arc
            ' starting at CfNeckPt.
            dpP1.X = 0.25
            dpP1.Y = CfNeckPt.Y

            dpP2.X = NeckPt.X - 0.6875 - udtSetting.FNeckWidth
            dpP2.Y = CfNeckPt.Y + 0.8125 + udtSetting.FNeckHeight
            Call modFunctionCalls.AddArcBP(CfNeckPt, dpP1, dpP2)
            gdFNeckLength = modCalc.LENGTHOFARC(CfNeckPt, dpP1, dpP2) + LegLength

            ''CREATE THE FRONT SIDE ASIAN SEAM FROM THE FRONT SIDEWAIST

            Call modFunctionCalls.AddLineBP(CfNeckPt, ArmscyeTop)
            NeckPt.X = -gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = -gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Call modFunctionCalls.AddLineBP(NeckPt, ShoulderPt)
            ' The upper front armhole runs from the flipped shoulder through the flipped UarmMid
            ' to ArmscyeTop, where the opening seam ends.
            Call modFunctionCalls.AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

            dpP0.X = NeckPt.X + 1
            dpP0.Y = CfNeckPt.Y + 1
            gsPieceName = "Upper Front"
            Call modText.DrawText(dpP0, 131)

            If giGarmentType <> modStructures.GarmentTypes.BellyDancer And udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(100, modLayerConstants.colUFront, True)
            If giGarmentType <> modStructures.GarmentTypes.BellyDancer And udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(131, modLayerConstants.colYFront, True)
            dpP0.X = 0
            dpP0.Y = 4
            ' The upper front piece is separated with a fixed offset of 4 upward.
            Call modMarkings.SeparatePieces(131, dpP0)
        Catch exc As System.Exception
            Call modErrorCodes.GeneralError(GetCurrentMethod().Name, exc)
        End Try

    End Sub

End Module
