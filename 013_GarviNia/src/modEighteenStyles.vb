''' <summary>
''' Draws the eighteenth-century gown pieces. Every point lives in module fields shared by all the
''' procedures, so one procedure can start from values another left behind. Y = 0 is the waist, up
''' is positive and the hem is negative. Front X runs leftward from 0 at centre front; back X is
''' measured from -gdBodyWidth. The back and lining procedures read gdFShLth and gdFSideseamLength,
''' which only the front procedures write, so a front must be drawn before its back.
''' </summary>
Module modEighteenStyles

    ''' <summary>
    ''' Module-level fields keep their values between calls. A field a procedure does not assign
    ''' (BustAdj in the backs, BSideWaist.Y, WaistLeftDart, FUDartPoint) holds whatever the last
    ''' procedure stored, or zero if none did.
    ''' </summary>
    Dim CfHem As modStructures.Point2d
    Dim CbHem As modStructures.Point2d
    Dim CfWaistPt As modStructures.Point2d
    Dim CfNeckPt As modStructures.Point2d
    Dim BLDartPoint As modStructures.Point2d
    Dim BYokePt As modStructures.Point2d
    Dim BArmDepth As modStructures.Point2d
    Dim FSideHem As modStructures.Point2d
    Dim BSideHem As modStructures.Point2d
    Dim BUDartPoint As modStructures.Point2d
    Dim FArmDepth As modStructures.Point2d
    Dim ArmscyeTop As modStructures.Point2d
    Dim ArmscyeBottom As modStructures.Point2d
    Dim ShoulderLeft As modStructures.Point2d
    Dim ShoulderRight As modStructures.Point2d
    Dim NeckPt As modStructures.Point2d
    Dim ShoulderPt As modStructures.Point2d
    Dim LArmMid As modStructures.Point2d
    Dim UarmMid As modStructures.Point2d
    Dim WaistLeftDart As modStructures.Point2d
    Dim CbWaistPt As modStructures.Point2d
    Dim BChest As Double
    Dim BSideWaist As modStructures.Point2d
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim dpP2 As modStructures.Point2d
    Dim FChest As Double
    Dim Depth As Double
    Dim FWaist As Double
    Dim FSideWaist As modStructures.Point2d
    Dim FUDartPoint As modStructures.Point2d
    Dim LegLength As Double
    Dim CbNeckPt As modStructures.Point2d
    Dim P0 As modStructures.Point2d
    Dim P1 As modStructures.Point2d
    Dim P2 As modStructures.Point2d
    Dim P3 As modStructures.Point2d
    Dim P4 As modStructures.Point2d
    Dim P5 As modStructures.Point2d
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim dAngle As Double
    Dim BustAdj As Double
    Dim BWaist As Double
    Dim FLDartPoint As modStructures.Point2d

    ''' <summary>
    ''' Draws the early gown front on layer 100, with two shoulder pleats and a skirt hem slanted
    ''' from the centre front. It sets gdFShLth and gdFSideseamLength for the back and lining
    ''' pieces. Errors are reported through GeneralError with this method's name and are not
    ''' rethrown.
    ''' </summary>
    Friend Sub EighteenEarlyGownFront()
        Try
            ' Layer and colour are set first, so every line and marking below lands on layer 100.
            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            'Get waist lengths from dress  
            modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)

            'Find the difference between the waistline point and the front KNA
            modDartCalculations.BustCupAdjustment(BustAdj)

            'Get important measurements
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetHip(FHip, BHip)
            modDartCalculations.GetWaist(FWaist, BWaist)

            ' Armscye depth is half the Cb measurement less Armdrop. For Cb 16 and Armdrop 1,
            ' FArmDepth.Y is 7.
            Depth = modStructures.udtMeas.Cb / 2

            'Set the armscye depth on the body
            'This is absolute
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - modStructures.udtSetting.Armdrop

            'Calculate object points
            CfWaistPt.X = 0
            CfWaistPt.Y = 0

            'This is the end of the skirt. It will be revised later with the amounts entered by you to pick up the hem
            CfHem.X = 0
            CfHem.Y = -modStructures.udtSetting.FinLength

            'This is the side waist befire the 'scye amount is deducted. You could draw a line from the 'scye to the side
            'waist if you wanted to, but it is just like drawing another side for extra room at the waist.
            FSideWaist.X = -FWaist
            ' The side waist sits FrontFinLength above the centre-front waist at Y = 0.
            FSideWaist.Y = FrontFinLength

            'Calculate the neckline depth based on the 7 principles of design
            'The neckline is a circle and chords. The two dimensions to calculate
            'is the arc between any two 'circle markings. The second is to use
            'PrinciplOfDesign 7 to determine the neckline depth.
            modNecklineCalculations.CalcNeckline()

            'Calculate neckshoulder points
            modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)

            'Add shoulder line
            modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
            ' This length is taken before the pleat shift below and has 1 added. The back and the
            ' lining front reuse it through gdFShLth as their shoulder length.
            modLIBGlobals.gdFShLth = modCalc.LINELENGTH(NeckPt, ShoulderPt) + 1

            'Calculate armhole
            modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            modFunctionCalls.AddLineBP(NeckPt, CfWaistPt)

            ' Two pleats of PleatWidth are folded out of the shoulder, so these points move left
            ' by 2 * PleatWidth + 1. For PleatWidth 1 that is 3.
            ShoulderPt.X = ShoulderPt.X - ((modStructures.udtSetting.PleatWidth * 2) + 1)
            UarmMid.X = UarmMid.X - ((modStructures.udtSetting.PleatWidth * 2) + 1)
            ArmscyeTop.X = ArmscyeTop.X - ((modStructures.udtSetting.PleatWidth * 2) + 1)
            LArmMid.X = LArmMid.X - ((modStructures.udtSetting.PleatWidth * 2) + 1)
            FArmDepth.X = FArmDepth.X - ((modStructures.udtSetting.PleatWidth * 2) + 1)
            FSideWaist.X = FSideWaist.X - ((modStructures.udtSetting.PleatWidth * 2) + 1)

            modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop, LArmMid)

            modCalc.Locate(NeckPt, ShoulderPt, 1, P0)
            modCalc.Locate(NeckPt, ShoulderPt, 1 + modStructures.udtSetting.PleatWidth, P1)
            modCalc.LocateMid(P0, P1, P2)
            ' Each pleat's middle point is raised 0.25 so the fold lines form a peak rather than
            ' lying flat on the shoulder line.
            P2.Y = P2.Y + 0.25
            modCalc.Locate(ShoulderPt, NeckPt, 1, P3)
            modCalc.Locate(ShoulderPt, NeckPt, 1 + modStructures.udtSetting.PleatWidth, P4)
            modCalc.LocateMid(P3, P4, P5)
            P5.Y = P5.Y + 0.25
            modFunctionCalls.AddLineBP(NeckPt, P0)
            modFunctionCalls.AddLineBP(P0, P2)
            modFunctionCalls.AddLineBP(P1, P2)
            modFunctionCalls.AddLineBP(P1, P4)
            LegLength = modCalc.LINELENGTH(P1, P4)
            modFunctionCalls.AddLineBP(P4, P5)
            modFunctionCalls.AddLineBP(P5, P3)
            modFunctionCalls.AddLineBP(P3, ShoulderPt)
            ' The marking X offsets step by the gaps between the points along the shoulder:
            ' PleatWidth, then LegLength, then PleatWidth. For PleatWidth 1 and LegLength 3 they
            ' are -2, -3, -6, -7.
            dpP0.X = -2
            dpP0.Y = 0
            modMarkings.DrawMarkings(P0, dpP0)
            dpP0.X = -(2 + modStructures.udtSetting.PleatWidth)
            dpP0.Y = 0
            modMarkings.DrawMarkings(P1, dpP0)
            dpP0.X = -(2 + modStructures.udtSetting.PleatWidth + LegLength)
            dpP0.Y = 0
            modMarkings.DrawMarkings(P4, dpP0)
            dpP0.X = -(2 + (modStructures.udtSetting.PleatWidth * 2) + LegLength)
            dpP0.Y = 0
            modMarkings.DrawMarkings(P3, dpP0)

            ' Only X is published, and it is taken after the pleat shift.
            modLIBGlobals.gdpFSideWaist.X = FSideWaist.X

            modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)

            modLIBGlobals.gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideWaist)

            'Calculate the skirt bottom. Begin by determining the angle from the CF line to the point used for the skirt
            dAngle = modCalc.INCHtoRAD(CfWaistPt, CfHem, modStructures.udtSetting.PleatWidth * 2)

            'Put the skirt length on the slanted line
            modCalc.LinePt(CfWaistPt, CfHem, LegLength, dAngle, CfHem)

            ' CfHem was moved above to a distance of LegLength along the slant. LegLength still
            ' holds the P1 to P4 span measured on the shoulder. The slant offset passed in is 2 *
            ' PleatWidth, the same width the shoulder pleats add.
            modFunctionCalls.AddLineBP(CfWaistPt, CfHem)

            'New line for Front
            FSideHem.X = -modStructures.udtMeas.HipCir
            ' The side hem sits the full HipCir out from centre front, not a fraction of it.
            FSideHem.Y = -modStructures.udtSetting.FinLength

            ' The side runs 8 straight out at the side-waist height, then angles down to the side
            ' hem.
            dpP0.X = FSideWaist.X - 8
            dpP0.Y = FSideWaist.Y
            modFunctionCalls.AddLineBP(FSideWaist, dpP0)
            modFunctionCalls.AddLineBP(dpP0, FSideHem)

            ' This is the hem point before it was slanted, (0, -FinLength). The hem arc passes
            ' through it on the way to FSideHem.
            dpP1.X = 0
            dpP1.Y = -modStructures.udtSetting.FinLength
            modFunctionCalls.AddArcBP(CfHem, dpP1, FSideHem)

            ' Seams are added after all outlines on the layer exist, since they follow what has
            ' been drawn there.
            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, modLayerConstants.colUFront, True)

            dpP0.X = -4
            dpP0.Y = -2

            modLIBGlobals.gsPieceName = "Front"
            modText.DrawStyleText(dpP0, 100)

        Catch ex As Exception
            ' The failing procedure is named by reflection, so the report names this method
            ' whichever gown piece failed.
            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the early gown back on layer 104 and the separate back piece on layer 132. It has no
    ''' Try block, so errors reach the caller. It reads BustAdj, gdFShLth and gdFSideseamLength left
    ''' by a front call, and BSideWaist.Y is never set here.
    ''' </summary>
    Friend Sub EighteenEarlyGownBack()
        'Get waist lengths from dress  
        modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)

        'Calc back dart points
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)

        'Get important measurements
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)

        'Calculate the neckline depth based on the 7 principles of design
        'The neckline is a circle and chords. The two dimensions to calculate
        'is the arc between any two 'circle markings. The second is to use
        'PrinciplOfDesign 7 to determine the neckline depth.
        modNecklineCalculations.CalcNeckline()

        'Calculate neckshoulder points
        modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)

        ' This uses two thirds of Cf, where the front uses half of Cb. Only the direction of
        ' BArmDepth from BSideWaist survives the relocation below.
        Depth = modStructures.udtMeas.Cf / 3 * 2

        'Set the armscye depth on the body
        'This is absolute
        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        ' This depth only sets a direction. The Locate call below moves BArmDepth to
        ' gdFSideseamLength from BSideWaist, so the back side seam ends up the length of the last
        ' front side seam drawn. Depth and the Armdrop difference from the front have no effect on
        ' that length.
        BArmDepth.Y = Depth

        'This is absolute
        BSideWaist.X = -(modLIBGlobals.gdBodyWidth - BWaist)

        CbNeckPt.X = -modLIBGlobals.gdBodyWidth
        CbNeckPt.Y = modStructures.udtMeas.Cb - modStructures.udtSetting.BNeckDepth

        'This is absolute
        CbWaistPt.X = -modLIBGlobals.gdBodyWidth
        CbWaistPt.Y = 0

        'Set the height of the hem on the body
        'This is an absolute distance to the fin point
        CbHem.X = -modLIBGlobals.gdBodyWidth
        ' The centre-back hem reaches TrainLength below the side hem at -FinLength, which gives
        ' the train.
        CbHem.Y = -(modStructures.udtSetting.FinLength + modStructures.udtSetting.TrainLength)

        'Reset Armdepth cause SideWaist has been moved
        modCalc.Locate(BSideWaist, BArmDepth, modLIBGlobals.gdFSideseamLength, BArmDepth)

        'Calculate the neckline depth and drop the shoulder line
        modNecklines.DrawNecklineBack(BackFinLength, 104, modLayerConstants.colUBack)

        '1. Draw the back neckline
        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        Dim tempNeckPt As New modStructures.Point2d()
        tempNeckPt.X = modLIBGlobals.gdpBNeckPt.X
        tempNeckPt.Y = modLIBGlobals.gdpBNeckPt.Y
        '2. Draw the shoulder
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y

        ' The back shoulder is cut to gdFShLth from the back neck, so it matches the length the
        ' front stored.
        modCalc.Locate(tempNeckPt, ShoulderPt, modLIBGlobals.gdFShLth, ShoulderPt)

        '3. Calculate and draw the back armhole from the body
        modArmholeCalculations.CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        '4 Draw the yoke cf back between Back Neck and yoke marking
        BYokePt.X = CbNeckPt.X
        ' The yoke seam runs level with the armhole top.
        BYokePt.Y = ArmscyeTop.Y

        modFunctionCalls.AddLineBP(tempNeckPt, ShoulderPt)
        modFunctionCalls.AddLineBP(CbNeckPt, BYokePt)

        '5 Draw the armhole top back and join it to the cf Back Neck
        modFunctionCalls.AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

        'Set back arm length
        modLIBGlobals.gdBArmTop = modCalc.LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        modFunctionCalls.AddLineBP(BYokePt, ArmscyeTop)
        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = BYokePt.Y + 1.5
        modLIBGlobals.gsPieceName = "Yoke Back"
        modText.DrawText(dpP0, 104)

        '  Yoke  piece
        modLIBGlobals.gActiveCAD.SetLayer(-1, 132)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colYBack)
        ' The body piece on layer 132 is drawn 8 further left than the yoke's centre back. CbHem
        ' follows, so the centre-back line of that piece is drawn at the new X.
        BYokePt.X = -(modLIBGlobals.gdBodyWidth + 8)
        CbHem.X = BYokePt.X
        ' The lower armhole curve bends through a point 0.25 under ArmscyeTop. The LArmMid from
        ' CalcBackArmhole is replaced here.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        modFunctionCalls.AddLineBP(BYokePt, ArmscyeTop)

        ' Markings come in pairs 1 apart, starting every 3, from 2 to 11 right of the moved centre
        ' back. Each runs from the yoke line down to the waist at Y = 0.
        P0.X = BYokePt.X + 2
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 3
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 5
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 6
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 8
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 9
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 11
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        '7 Draw the line from back neck to the hem
        modFunctionCalls.AddLineBP(BYokePt, CbHem)

        '8 Draw the armhole bottom back and join it to the Back Neck
        modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        modLIBGlobals.gdBArmBot = modCalc.LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        ' The full back armhole length is the sum of the upper and lower arcs, and both parts are
        ' published separately.
        modLIBGlobals.gdBArmLength = modLIBGlobals.gdBArmTop + modLIBGlobals.gdBArmBot

        '9 Draw the left side waist to the arm depth point
        modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)

        'New line for sidewaist to Hem left side
        BSideHem.X = -(modLIBGlobals.gdBodyWidth - modStructures.udtMeas.HipCir)
        ' Like the front, the side hem sits HipCir from the centre line, here measured from
        ' -gdBodyWidth.
        BSideHem.Y = -modStructures.udtSetting.FinLength

        dpP0.X = BSideWaist.X + 8
        dpP0.Y = BSideWaist.Y

        modFunctionCalls.AddLineBP(BSideWaist, dpP0)
        modFunctionCalls.AddLineBP(dpP0, BSideHem)

        ' The arc starts along the hem 1 unit from the centre back, then sweeps to the side hem.
        dpP1.X = CbHem.X + 1
        dpP1.Y = CbHem.Y
        modFunctionCalls.AddArcBP(CbHem, dpP1, BSideHem)

        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = -2

        modLIBGlobals.gsPieceName = "Back"
        modText.DrawText(dpP0, 132)

        If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, modLayerConstants.colUBack, True)
        If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(132, modLayerConstants.colYBack, True)

        ' The yoke layer is moved 3 higher than the body piece, so the two separated pieces do not
        ' overlap.
        dpP0.X = -(modStructures.udtMeas.HipCir + 20)
        dpP0.Y = 3
        modMarkings.SeparatePieces(104, dpP0)

        dpP0.X = -(modStructures.udtMeas.HipCir + 20)
        dpP0.Y = 0
        modMarkings.SeparatePieces(132, dpP0)

        'Set the globals offsets
        modLIBGlobals.gdSloperXOffset = dpP0.X
        modLIBGlobals.gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Draws the early gown lining front on layer 129. It reuses gdFShLth from a front call, and it
    ''' overwrites gdFSideseamLength, which the backs read.
    ''' </summary>
    Friend Sub EighteenEarlyGownLiningFront()
        Try
            modLIBGlobals.gActiveCAD.SetLayer(-1, 129)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)

            'Get waist lengths from dress  
            modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)

            'Find the difference between the waistline point and the front KNA
            modDartCalculations.BustCupAdjustment(BustAdj)

            'Get important measurements
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetHip(FHip, BHip)
            modDartCalculations.GetWaist(FWaist, BWaist)

            Depth = modStructures.udtMeas.Cb / 2

            'Set the armscye depth on the body
            'This is absolute
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - modStructures.udtSetting.Armdrop

            'Calculate object points
            CfWaistPt.X = 0
            ' The lining waist sits at FrontFinLength, so the waist line to FSideWaist is level
            ' and the lining ends at the waist.
            CfWaistPt.Y = FrontFinLength

            'This is the end of the skirt. It will be revised later with the amounts entered by you to pick up the hem
            CfHem.X = 0
            CfHem.Y = -modStructures.udtSetting.FinLength

            'This is the side waist befire the 'scye amount is deducted. You could draw a line from the 'scye to the side
            'waist if you wanted to, but it is just like drawing another side for extra room at the waist.
            FSideWaist.X = -FWaist
            FSideWaist.Y = FrontFinLength

            'Calculate the neckline depth based on the 7 principles of design
            'The neckline is a circle and chords. The two dimensions to calculate
            'is the arc between any two 'circle markings. The second is to use
            'PrinciplOfDesign 7 to determine the neckline depth.
            modNecklineCalculations.CalcNeckline()

            'Calculate neckshoulder points
            modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)

            'Add shoulder line
            '1. Locate the neck and shoulder points
            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y

            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y
            ' A shoulder length setting above zero raises the shoulder point 0.25 before it is
            ' lengthened.
            If modStructures.udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y + 0.25
            End If

            ' A negative distance moves ShoulderPt away from NeckPt by ShoulderLength. A setting
            ' of 0 leaves it in place.
            modCalc.Locate(ShoulderPt, NeckPt, -modStructures.udtSetting.ShoulderLength, ShoulderPt)
            ' NeckPt is placed gdFShLth from the shoulder, so the lining shoulder matches the
            ' stored front shoulder length.
            modCalc.Locate(ShoulderPt, NeckPt, modLIBGlobals.gdFShLth, NeckPt)

            modFunctionCalls.AddLineBP(NeckPt, ShoulderPt)

            ' The centre-front neck point is FNeckDepth from the neck point along the line toward
            ' the waist, then carried level to X = 0.
            modCalc.Locate(NeckPt, CfWaistPt, modStructures.udtSetting.FNeckDepth, P0)

            CfNeckPt.X = 0
            CfNeckPt.Y = P0.Y

            modFunctionCalls.AddLineBP(NeckPt, P0)
            modFunctionCalls.AddLineBP(P0, CfNeckPt)
            modFunctionCalls.AddLineBP(CfNeckPt, CfWaistPt)

            'Calculate armhole
            modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)

            modLIBGlobals.gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideWaist)

            'New line to Cf Waist pt
            modFunctionCalls.AddLineBP(CfWaistPt, FSideWaist)

            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(129, modLayerConstants.colFacingFront, True)

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y + 4

            modLIBGlobals.gsPieceName = "Lining Front"
            modText.DrawText(dpP0, 129)

            dpP0.X = -25
            dpP0.Y = 3
            ' The lining front is moved 25 left and 3 up.
            modMarkings.SeparatePieces(129, dpP0)

        Catch ex As Exception
            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the early gown lining back on layer 139. The armhole is built inline, not by
    ''' CalcBackArmhole. It reads gdFShLth and gdFSideseamLength from a front call and has no Try
    ''' block.
    ''' </summary>
    Friend Sub EighteenEarlyGownLiningBack()
        'Get waist lengths from dress  
        modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)

        'Calc back dart points
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)

        'Get important measurements
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)

        'Calculate the neckline depth based on the 7 principles of design
        'The neckline is a circle and chords. The two dimensions to calculate
        'is the arc between any two 'circle markings. The second is to use
        'PrinciplOfDesign 7 to determine the neckline depth.
        modNecklineCalculations.CalcNeckline()

        'Calculate neckshoulder points
        modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)

        Depth = modStructures.udtMeas.Cb / 2

        'Set the armscye depth on the body
        'This is absolute
        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        BArmDepth.Y = Depth - modStructures.udtSetting.Armdrop

        'This is absolute
        BSideWaist.X = -(modLIBGlobals.gdBodyWidth - BWaist)
        ' This is the only procedure that sets BSideWaist.Y. The other backs use whatever value it
        ' left.
        BSideWaist.Y = BackFinLength

        CbNeckPt.X = -modLIBGlobals.gdBodyWidth
        CbNeckPt.Y = modStructures.udtMeas.Cb - modStructures.udtSetting.BNeckDepth

        'This is absolute
        CbWaistPt.X = -(modLIBGlobals.gdBodyWidth - 1)
        CbWaistPt.Y = BackFinLength

        CbHem.X = -(modLIBGlobals.gdBodyWidth - 1)
        ' The hem point is at waist height, so the centre-back line stops at the waist.
        CbHem.Y = BackFinLength

        'Reset Armdepth cause SideWaist has been moved
        modCalc.Locate(BSideWaist, BArmDepth, modLIBGlobals.gdFSideseamLength, BArmDepth)

        'Calculate the neckline depth and drop the shoulder line
        modNecklines.DrawNecklineBack(BackFinLength, 139, modLayerConstants.colFacingBack)

        '1. Draw the back neckline
        modLIBGlobals.gActiveCAD.SetLayer(-1, 139)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingBack)

        Dim tempNeckPt As New modStructures.Point2d()
        tempNeckPt.X = modLIBGlobals.gdpBNeckPt.X
        tempNeckPt.Y = modLIBGlobals.gdpBNeckPt.Y
        '2. Draw the shoulder
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y

        modCalc.Locate(tempNeckPt, ShoulderPt, modLIBGlobals.gdFShLth, ShoulderPt)

        ' The upper armhole curve bends through a point 0.125 in and 0.75 down from the shoulder.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + modStructures.udtSetting.BChestWidth
        ' The armhole top is halfway between the shoulder and the armscye depth, then raised by
        ' BChestLevel. For a shoulder at 15 and an armscye depth at 7 it sits at 11 + BChestLevel.
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + modStructures.udtSetting.BChestLevel

        '4 Draw the yoke cf back between Back Neck and yoke marking
        BYokePt.X = CbNeckPt.X
        BYokePt.Y = ArmscyeTop.Y
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        modFunctionCalls.AddLineBP(tempNeckPt, ShoulderPt)

        '5 Draw the armhole top back and join it to the cf Back Neck
        modFunctionCalls.AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        modFunctionCalls.AddLineBP(CbNeckPt, BYokePt)
        modFunctionCalls.AddLineBP(BYokePt, CbHem)
        modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)
        modFunctionCalls.AddLineBP(CbWaistPt, BSideWaist)

        dpP0.X = CbWaistPt.X + 3
        dpP0.Y = CbWaistPt.Y + 3

        modLIBGlobals.gsPieceName = "Lining Back"
        modText.DrawText(dpP0, 139)

        If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(139, modLayerConstants.colFacingBack, True)

        ' The lining back is moved WaistCir to the left, and that X becomes both global offsets.
        dpP0.X = -modStructures.udtMeas.WaistCir
        dpP0.Y = 3
        modMarkings.SeparatePieces(139, dpP0)

        'Set the globals offsets
        modLIBGlobals.gdSloperXOffset = dpP0.X
        modLIBGlobals.gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Builds the early front the old way, with a neckline arc and a Locate-based armscye depth.
    ''' Only ShoulderPt, FArmDepth and FSideWaist get the pleat shift here.
    ''' </summary>
    Friend Sub EighteenEarlyGownFrontBackup()
        Try
            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            'Get waist lengths from dress  
            modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)

            'Find the difference between the waistline point and the front KNA
            modDartCalculations.BustCupAdjustment(BustAdj)

            'Get important measurements
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetHip(FHip, BHip)
            modDartCalculations.GetWaist(FWaist, BWaist)

            Depth = modStructures.udtMeas.Cf / 3 * 2
            Dim dDepthDiff As Double = Depth + 1 - modStructures.udtMeas.Cb / 2
            ' The two Depth lines reduce to Depth = Cb / 2 - 0.625, so Cf cancels out. For Cb =
            ' 16, Depth is 7.375.
            Depth -= dDepthDiff - 0.375

            'Calculate object points
            CfWaistPt.X = 0
            CfWaistPt.Y = 0

            'This is the end of the skirt. It will be revised later with the amounts entered by you to pick up the hem
            CfHem.X = 0
            CfHem.Y = -modStructures.udtSetting.FinLength

            'Set the armscye depth on the body
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            ' The armscye depth is placed Armdrop from the chest-level side toward the hip-level
            ' side, then raised 0.5.
            modCalc.Locate(dpP0, dpP1, modStructures.udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5

            FSideWaist.X = -FWaist
            FSideWaist.Y = FrontFinLength

            modNecklineCalculations.CalcNeckline()

            'Calculate neckshoulder points
            modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)

            'Locate the neck and shoulder points
            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y

            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y
            If modStructures.udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y + 0.25

            modCalc.Locate(ShoulderPt, NeckPt, -modStructures.udtSetting.ShoulderLength, ShoulderPt)
            modLIBGlobals.gdFShLth = modCalc.LINELENGTH(NeckPt, ShoulderPt) + 1

            dpP2.X = 0
            dpP2.Y = 1
            ' The neckline is one arc from the neck point through (0, 1) to the centre-front
            ' waist.
            modFunctionCalls.AddArcBP(NeckPt, dpP2, CfWaistPt)

            ShoulderPt.X = ShoulderPt.X - ((modStructures.udtSetting.PleatWidth * 2) + 1)
            FArmDepth.X = FArmDepth.X - ((modStructures.udtSetting.PleatWidth * 2) + 1)
            FSideWaist.X = FSideWaist.X - ((modStructures.udtSetting.PleatWidth * 2) + 1)

            modCalc.Locate(NeckPt, ShoulderPt, 1, P0)
            modCalc.Locate(NeckPt, ShoulderPt, 1 + modStructures.udtSetting.PleatWidth, P1)
            modCalc.LocateMid(P0, P1, P2)
            P2.Y = P2.Y + 0.25
            modCalc.Locate(ShoulderPt, NeckPt, 1, P3)
            modCalc.Locate(ShoulderPt, NeckPt, 1 + modStructures.udtSetting.PleatWidth, P4)
            modCalc.LocateMid(P3, P4, P5)
            P5.Y = P5.Y + 0.25
            modFunctionCalls.AddLineBP(NeckPt, P0)
            modFunctionCalls.AddLineBP(P0, P2)
            modFunctionCalls.AddLineBP(P1, P2)
            modFunctionCalls.AddLineBP(P1, P4)
            LegLength = modCalc.LINELENGTH(P1, P4)
            modFunctionCalls.AddLineBP(P4, P5)
            modFunctionCalls.AddLineBP(P5, P3)
            modFunctionCalls.AddLineBP(P3, ShoulderPt)
            dpP0.X = -2
            dpP0.Y = 0
            modMarkings.DrawMarkings(P0, dpP0)
            dpP0.X = -(2 + modStructures.udtSetting.PleatWidth)
            dpP0.Y = 0
            modMarkings.DrawMarkings(P1, dpP0)
            dpP0.X = -(2 + modStructures.udtSetting.PleatWidth + LegLength)
            dpP0.Y = 0
            modMarkings.DrawMarkings(P4, dpP0)
            dpP0.X = -(2 + (modStructures.udtSetting.PleatWidth * 2) + LegLength)
            dpP0.Y = 0
            modMarkings.DrawMarkings(P3, dpP0)

            'Calculate armhole
            modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            modLIBGlobals.gdpFSideWaist.X = FSideWaist.X

            modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)

            modLIBGlobals.gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideWaist)

            'Calculate the skirt bottom. Begin by determining the angle from the CF line to the point used for the skirt
            dAngle = modCalc.INCHtoRAD(CfWaistPt, CfHem, modStructures.udtSetting.PleatWidth * 2)

            'Put the skirt length on the slanted line
            modCalc.LinePt(CfWaistPt, CfHem, LegLength, dAngle, CfHem)

            modFunctionCalls.AddLineBP(CfWaistPt, CfHem)

            'New line for Front
            FSideHem.X = -modStructures.udtMeas.HipCir
            FSideHem.Y = -modStructures.udtSetting.FinLength

            dpP0.X = FSideWaist.X - 8
            dpP0.Y = FSideWaist.Y
            modFunctionCalls.AddLineBP(FSideWaist, dpP0)
            modFunctionCalls.AddLineBP(dpP0, FSideHem)

            dpP1.X = 0
            dpP1.Y = -modStructures.udtSetting.FinLength
            modFunctionCalls.AddArcBP(CfHem, dpP1, FSideHem)

            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, modLayerConstants.colUFront, True)

            dpP0.X = -4
            dpP0.Y = -2

            modLIBGlobals.gsPieceName = "Front"
            modText.DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same layout as EighteenEarlyGownBack, with the armhole built inline and the pieces separated
    ''' by HipCir + 10.
    ''' </summary>
    Friend Sub EighteenEarlyGownBackBackup()
        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        'Get waist lengths from dress  
        modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)

        'Calc back dart points
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)

        'Get important measurements
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)

        modNecklineCalculations.CalcNeckline()

        'Calculate neckshoulder points
        modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)

        Depth = modStructures.udtMeas.Cf / 3 * 2

        'Set the armscye depth on the body
        'This is absolute
        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'This is absolute
        BSideWaist.X = -(modLIBGlobals.gdBodyWidth - BWaist)

        CbNeckPt.X = -modLIBGlobals.gdBodyWidth
        CbNeckPt.Y = modStructures.udtMeas.Cb - modStructures.udtSetting.BNeckDepth

        'This is absolute
        CbWaistPt.X = -modLIBGlobals.gdBodyWidth
        CbWaistPt.Y = 0

        'Set the height of the hem on the body
        CbHem.X = -modLIBGlobals.gdBodyWidth
        CbHem.Y = -(modStructures.udtSetting.FinLength + modStructures.udtSetting.TrainLength)

        'Reset Armdepth cause SideWaist has been moved
        modCalc.Locate(BSideWaist, BArmDepth, modLIBGlobals.gdFSideseamLength, BArmDepth)

        'Calculate the neckline depth and drop the shoulder line
        modNecklines.DrawNecklineBack(BackFinLength, 104, modLayerConstants.colUBack)

        Dim tempNeckPt As New modStructures.Point2d()
        tempNeckPt.X = modLIBGlobals.gdpBNeckPt.X
        tempNeckPt.Y = modLIBGlobals.gdpBNeckPt.Y
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y

        modCalc.Locate(tempNeckPt, ShoulderPt, modLIBGlobals.gdFShLth, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + modStructures.udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + modStructures.udtSetting.BChestLevel

        'Draw the yoke cf back between Back Neck and yoke marking
        BYokePt.X = CbNeckPt.X
        BYokePt.Y = ArmscyeTop.Y
        modFunctionCalls.AddLineBP(tempNeckPt, ShoulderPt)
        modFunctionCalls.AddLineBP(CbNeckPt, BYokePt)

        'Draw the armhole top back and join it to the cf Back Neck
        modFunctionCalls.AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

        'Set back arm length
        modLIBGlobals.gdBArmTop = modCalc.LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        modFunctionCalls.AddLineBP(BYokePt, ArmscyeTop)

        '  Yoke  piece
        modLIBGlobals.gActiveCAD.SetLayer(-1, 132)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colYBack)
        BYokePt.X = -(modLIBGlobals.gdBodyWidth + 8)
        CbHem.X = BYokePt.X
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        modFunctionCalls.AddLineBP(BYokePt, ArmscyeTop)

        P0.X = BYokePt.X + 2
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 3
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 5
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 6
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 8
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 9
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 11
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        'Draw the line from back neck to the hem
        modFunctionCalls.AddLineBP(BYokePt, CbHem)

        'Draw the armhole bottom back and join it to the Back Neck
        modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        modLIBGlobals.gdBArmBot = modCalc.LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        modLIBGlobals.gdBArmLength = modLIBGlobals.gdBArmTop + modLIBGlobals.gdBArmBot

        'Draw the left side waist to the arm depth point
        modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)

        'New line for sidewaist to Hem left side
        BSideHem.X = -(modLIBGlobals.gdBodyWidth - modStructures.udtMeas.HipCir)
        BSideHem.Y = -modStructures.udtSetting.FinLength

        dpP0.X = BSideWaist.X + 8
        dpP0.Y = BSideWaist.Y

        modFunctionCalls.AddLineBP(BSideWaist, dpP0)
        modFunctionCalls.AddLineBP(dpP0, BSideHem)

        dpP1.X = CbHem.X + 1
        dpP1.Y = CbHem.Y
        modFunctionCalls.AddArcBP(CbHem, dpP1, BSideHem)

        ' The label goes back on layer 104, although the last outlines were drawn on 132.
        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = -2

        modLIBGlobals.gsPieceName = "Back"
        modText.DrawText(dpP0, 104)

        If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, modLayerConstants.colUBack, True)
        If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(132, modLayerConstants.colYBack, True)

        dpP0.X = -(modStructures.udtMeas.HipCir + 10)
        dpP0.Y = 3
        modMarkings.SeparatePieces(104, dpP0)

        dpP0.X = -(modStructures.udtMeas.HipCir + 10)
        dpP0.Y = 0
        modMarkings.SeparatePieces(132, dpP0)

        'Set the globals offsets
        modLIBGlobals.gdSloperXOffset = dpP0.X
        modLIBGlobals.gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Draws the late gown front on layer 100 and the stomacher on layer 101. It stores
    ''' FUDartPoint, WaistLeftDart, FSideWaist and gdFShLth for the late back and lining. Errors are
    ''' reported, not rethrown.
    ''' </summary>
    Friend Sub EighteenLateGownFront()
        Try
            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            'Get waist lengths from dress  
            modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)

            'Find the difference between the waistline point and the front KNA
            modDartCalculations.BustCupAdjustment(BustAdj)

            'Calc front dart points
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)

            'Get important measurements
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetHip(FHip, BHip)
            modDartCalculations.GetWaist(FWaist, BWaist)

            Depth = modStructures.udtMeas.Cb / 2

            'Set the armscye depth on the body
            'This is absolute
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - modStructures.udtSetting.Armdrop

            'This is the side waist befire the 'scye amount is deducted. You could draw a line from the 'scye to the side
            'waist if you wanted to, but it is just like drawing another side for extra room at the waist.
            FSideWaist.X = -FWaist
            FSideWaist.Y = FrontFinLength

            'Calculate object points
            CfNeckPt.X = 0
            ' The stomacher top is 2 above the upper front dart point.
            CfNeckPt.Y = FUDartPoint.Y + 2

            CfWaistPt.X = 0
            ' The stomacher point reaches 6 below the waist.
            CfWaistPt.Y = -6

            'Calculate the neckline depth based on the 7 principles of design
            'The neckline is a circle and chords. The two dimensions to calculate
            'is the arc between any two 'circle markings. The second is to use
            'PrinciplOfDesign 7 to determine the neckline depth.
            modNecklineCalculations.CalcNeckline()

            'Calculate neckshoulder points
            modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)

            'Add shoulder line
            '1. Locate the neck and shoulder points
            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y

            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y
            If modStructures.udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y + 0.25
            End If

            modCalc.Locate(ShoulderPt, NeckPt, -modStructures.udtSetting.ShoulderLength, ShoulderPt)
            modLIBGlobals.gdFShLth = modCalc.LINELENGTH(NeckPt, ShoulderPt)

            'Calculate armhole
            modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            modLIBGlobals.gActiveCAD.SetLayer(-1, 101)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)

            dpP0.X = NeckPt.X
            dpP0.Y = CfNeckPt.Y
            ' The neck point's level copy is used, so LegLength is the horizontal distance from
            ' the neck point to centre front. For NeckPt.X = -4.5, LegLength is 4.5.
            LegLength = modCalc.LINELENGTH(dpP0, CfNeckPt)

            '1.Center-Front-Neckline-to-waist-line  
            P0.X = (-LegLength / 3)
            ' The stomacher edge aims at a point one third of LegLength out and 4 below the waist.
            ' For LegLength 4.5 that is (-1.5, -4).
            P0.Y = -4
            dpP2.X = NeckPt.X
            dpP2.Y = CfNeckPt.Y
            ' P1 is where the line from the neck point to P0 meets the level line through the
            ' stomacher top.
            modCalc.FindInt(NeckPt, P0, CfNeckPt, dpP2, P1)
            modFunctionCalls.AddLineBP(CfNeckPt, P1)

            modMarkings.CircleMarking(P1)
            modMarkings.DrawCF(CfNeckPt, CfWaistPt)

            ' The centre-front fold mark is lengthened by SeamAll at both ends so it crosses the
            ' allowance.
            If modStructures.udtSetting.SeamAll > 0 Then
                dpP1.X = CfNeckPt.X
                dpP1.Y = CfNeckPt.Y + modStructures.udtSetting.SeamAll
                modMarkings.DrawCF(CfNeckPt, dpP1)

                dpP1.X = CfWaistPt.X
                dpP1.Y = CfWaistPt.Y - modStructures.udtSetting.SeamAll
                modMarkings.DrawCF(CfWaistPt, dpP1)
            End If

            dpP0.X = 0
            dpP0.Y = 0
            ' The fold text is placed at the origin, using the angle held in gdRAngle.
            modText.DrawPlaceOnFoldText(dpP0, modLIBGlobals.gdRAngle)

            'Make the waist line into a curve so that it can be sewn to the bottom of the waist
            dpP1.X = -(LegLength / 3 - 0.05)
            dpP1.Y = -4.25
            modFunctionCalls.AddArcBP(P0, dpP1, CfWaistPt)
            modFunctionCalls.AddLineBP(P1, P0)

            '3. WaistLineLeftDart
            dpP0.X = (-LegLength / 3)
            dpP0.Y = -4
            ' The waist match point is 3 from P0 toward P1.
            modCalc.Locate(dpP0, P1, 3, WaistLeftDart)
            modMarkings.CircleMarking(WaistLeftDart)

            dpP0.X = -3
            dpP0.Y = CfNeckPt.Y - 2

            modLIBGlobals.gsPieceName = "Stomacher"
            modText.DrawText(dpP0, 101)

            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
            'Draw the Line from the corner to the dart point 1
            modFunctionCalls.AddLineBP(NeckPt, WaistLeftDart)
            ' The match points are marked again on layer 100, so the front carries the same marks
            ' as the stomacher.
            modMarkings.CircleMarking(WaistLeftDart)

            modMarkings.CircleMarking(P1)

            modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FSideWaist.Y + 1
            modMarkings.DrawGrainline(dpP0, dpP1)

            '8 The side Waist point
            dpP0.X = FSideWaist.X + 0.25
            dpP0.Y = FSideWaist.Y
            ' The side waist curves through a point 0.25 in, ending at the waist match point.
            modFunctionCalls.AddArcBP(FSideWaist, dpP0, WaistLeftDart)

            'The sidewaist of the skirt
            modMarkings.RectangleMarking(WaistLeftDart)
            modMarkings.CircleMarking(FSideWaist)

            modLIBGlobals.gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideWaist)

            'Front
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y

            modLIBGlobals.gsPieceName = "Front"
            modText.DrawStyleText(dpP0, 100)

            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, modLayerConstants.colUFront, True)
            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(101, modLayerConstants.colUCFront, True)

            dpP0.X = 5
            dpP0.Y = 0
            ' Only the stomacher layer is moved, 5 to the right.
            modMarkings.SeparatePieces(101, dpP0)

        Catch ex As Exception
            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the late gown back and, on layer 132, a front skirt panel joined to it by a hem arc.
    ''' It reads FSideWaist, WaistLeftDart and the globals set by EighteenLateGownFront, and it has
    ''' no Try block.
    ''' </summary>
    Friend Sub EighteenLateGownBack()
        'Get waist lengths from dress  
        modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)

        'Calc back dart points
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)

        'Get important measurements
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)

        'Calculate the neckline depth based on the 7 principles of design
        'The neckline is a circle and chords. The two dimensions to calculate
        'is the arc between any two 'circle markings. The second is to use
        'PrinciplOfDesign 7 to determine the neckline depth.
        modNecklineCalculations.CalcNeckline()

        'Calculate neckshoulder points
        modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)

        Depth = modStructures.udtMeas.Cb / 2

        'Set the armscye depth on the body
        'This is absolute
        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'This is absolute
        BSideWaist.X = -(modLIBGlobals.gdBodyWidth - BWaist)

        CbNeckPt.X = -modLIBGlobals.gdBodyWidth
        CbNeckPt.Y = modStructures.udtMeas.Cb - modStructures.udtSetting.BNeckDepth

        'This is absolute
        CbWaistPt.X = -modLIBGlobals.gdBodyWidth
        CbWaistPt.Y = 0

        'Set the height of the hem on the body
        'This is an absolute distance to the fin point
        CbHem.X = -modLIBGlobals.gdBodyWidth
        CbHem.Y = -(modStructures.udtSetting.FinLength + modStructures.udtSetting.TrainLength)

        'Reset Armdepth cause SideWaist has been moved
        modCalc.Locate(BSideWaist, BArmDepth, modLIBGlobals.gdFSideseamLength, BArmDepth)

        'Calculate the neckline depth and drop the shoulder line
        modNecklines.DrawNecklineBack(BackFinLength, 104, modLayerConstants.colUBack)

        '1. Draw the back neckline
        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        Dim tempNeckPt As New modStructures.Point2d()
        tempNeckPt.X = modLIBGlobals.gdpBNeckPt.X
        tempNeckPt.Y = modLIBGlobals.gdpBNeckPt.Y
        '2. Draw the shoulder
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y

        modCalc.Locate(tempNeckPt, ShoulderPt, modLIBGlobals.gdFShLth, ShoulderPt)


        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + modStructures.udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + modStructures.udtSetting.BChestLevel


        '4 Draw the yoke cf back between Back Neck and yoke marking
        BYokePt.X = CbNeckPt.X
        BYokePt.Y = ArmscyeTop.Y
        modFunctionCalls.AddLineBP(tempNeckPt, ShoulderPt)
        modFunctionCalls.AddLineBP(CbNeckPt, BYokePt)

        '5 Draw the armhole top back and join it to the cf Back Neck
        modFunctionCalls.AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

        'Set back arm length
        modLIBGlobals.gdBArmTop = modCalc.LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        modFunctionCalls.AddLineBP(BYokePt, ArmscyeTop)
        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = BYokePt.Y + 1.5
        modLIBGlobals.gsPieceName = "Yoke Back"
        modText.DrawText(dpP0, 104)

        '  Yoke  piece
        modLIBGlobals.gActiveCAD.SetLayer(-1, 132)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colYBack)
        BYokePt.X = -(modLIBGlobals.gdBodyWidth + 8)
        CbHem.X = BYokePt.X

        ' The front skirt hem is placed 40 right of the back side waist, at front hem depth.
        CfHem.X = BSideWaist.X + 40
        CfHem.Y = -modStructures.udtSetting.FinLength

        CfWaistPt.X = CfHem.X
        CfWaistPt.Y = 0

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        modFunctionCalls.AddLineBP(BYokePt, ArmscyeTop)

        P0.X = BYokePt.X + 2
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 3
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 5
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 6
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 8
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 9
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)

        P0.X = BYokePt.X + 11
        P0.Y = BYokePt.Y
        P1.X = P0.X
        P1.Y = 0
        modMarkings.DrawMarkings(P0, P1)


        '7 Draw the line from back neck to the hem
        modFunctionCalls.AddLineBP(BYokePt, CbHem)

        '8 Draw the armhole bottom back and join it to the Back Neck
        modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        modLIBGlobals.gdBArmBot = modCalc.LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        modLIBGlobals.gdBArmLength = modLIBGlobals.gdBArmTop + modLIBGlobals.gdBArmBot


        '9 Draw the left side waist to the arm depth point
        modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)

        'Draw the new hem points using the dart point and the sidewaist point
        CfWaistPt.X = FSideWaist.X + 35 - Math.Abs(BSideWaist.X - FSideWaist.X)
        ' With the X line above, this moves the front side waist into the back layout. X shifts by
        ' 35 minus the side-waist width gap, and Y drops by the side-waist height gap. For
        ' FSideWaist.X = -10 and BSideWaist.X = -12, CfWaistPt.X = -10 + 35 - 2 = 23.
        CfWaistPt.Y = FSideWaist.Y - Math.Abs(BSideWaist.Y - FSideWaist.Y)

        dpP1.X = CfWaistPt.X + 0.25
        dpP1.Y = CfWaistPt.Y
        ' left dart
        WaistLeftDart.X = WaistLeftDart.X + 35 - Math.Abs(BSideWaist.X - FSideWaist.X)
        ' WaistLeftDart is the point EighteenLateGownFront stored. The shift is written back into
        ' that field, so each call moves it again from wherever it was left.
        WaistLeftDart.Y = WaistLeftDart.Y - Math.Abs(BSideWaist.Y - FSideWaist.Y)
        modFunctionCalls.AddArcBP(CfWaistPt, dpP1, WaistLeftDart)

        modFunctionCalls.AddLineBP(BSideWaist, CfWaistPt)

        'Draw lines from waistpoint to dartpoint and to hem
        modFunctionCalls.AddLineBP(WaistLeftDart, CfHem)
        modMarkings.RectangleMarking(WaistLeftDart)
        modMarkings.CircleMarking(CfWaistPt)

        'Draw the hem arc
        LegLength = modCalc.LINELENGTH(CfHem, CbHem)

        dpP1.X = CbHem.X + 1
        dpP1.Y = CbHem.Y
        dpP2.X = CbHem.X + (LegLength / 2)
        ' The hem arcs meet halfway between the front hem depth and the train depth. For FinLength
        ' 40 and TrainLength 10, CbHem.Y is -50, CfHem.Y is -40, and this point sits at -45,
        ' midway across in X.
        dpP2.Y = -(modStructures.udtSetting.FinLength + (modStructures.udtSetting.TrainLength / 2))
        modFunctionCalls.AddArcBP(CbHem, dpP1, dpP2)

        'Draw the arc on the front
        dpP1.X = CfHem.X - 1
        dpP1.Y = CfHem.Y
        modFunctionCalls.AddArcBP(CfHem, dpP1, dpP2)


        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = -2

        modLIBGlobals.gsPieceName = "Back"
        modText.DrawText(dpP0, 132)

        If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, modLayerConstants.colUBack, True)
        If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(132, modLayerConstants.colYBack, True)

        dpP0.X = -(modStructures.udtMeas.HipCir + 10)
        dpP0.Y = 3
        modMarkings.SeparatePieces(104, dpP0)

        dpP0.X = -(modStructures.udtMeas.HipCir + 10)
        dpP0.Y = 0
        modMarkings.SeparatePieces(132, dpP0)

        'Set the globals offsets
        modLIBGlobals.gdSloperXOffset = dpP0.X
        modLIBGlobals.gdBackXOffset = dpP0.X

    End Sub


    ''' <summary>
    ''' Draws the late gown lining front on layer 109. FUDartPoint is not computed here; it keeps
    ''' the value from the last EighteenLateGownFront call.
    ''' </summary>
    Friend Sub EighteenLateGownLiningFront()
        Try
            modLIBGlobals.gActiveCAD.SetLayer(-1, 109)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colLSFront)

            'Get waist lengths from dress  
            modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)

            'Find the difference between the waistline point and the front KNA
            modDartCalculations.BustCupAdjustment(BustAdj)

            'Get important measurements
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetHip(FHip, BHip)
            modDartCalculations.GetWaist(FWaist, BWaist)

            Depth = modStructures.udtMeas.Cb / 2

            'Set the armscye depth on the body
            'This is absolute
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - modStructures.udtSetting.Armdrop

            'Calculate object points
            FSideWaist.X = -FWaist
            FSideWaist.Y = FrontFinLength

            CfNeckPt.X = 0
            CfNeckPt.Y = FUDartPoint.Y + 2

            CfWaistPt.X = 0
            CfWaistPt.Y = 0

            'This is the end of the skirt. It will be revised later with the amounts entered by you to pick up the hem
            CfHem.X = 0
            CfHem.Y = -modStructures.udtSetting.FinLength


            'Calculate the neckline depth based on the 7 principles of design
            'The neckline is a circle and chords. The two dimensions to calculate
            'is the arc between any two 'circle markings. The second is to use
            'PrinciplOfDesign 7 to determine the neckline depth.
            modNecklineCalculations.CalcNeckline()

            'Calculate neckshoulder points
            modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)

            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y

            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y
            If modStructures.udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y + 0.25
            End If

            modCalc.Locate(ShoulderPt, NeckPt, -modStructures.udtSetting.ShoulderLength, ShoulderPt)
            ' NeckPt is placed gdFShLth from the shoulder, so the lining shoulder matches the late
            ' front's stored shoulder length, which has no added 1.
            modCalc.Locate(ShoulderPt, NeckPt, modLIBGlobals.gdFShLth, NeckPt)
            modFunctionCalls.AddLineBP(NeckPt, ShoulderPt)


            dpP0.X = NeckPt.X
            dpP0.Y = CfNeckPt.Y
            LegLength = modCalc.LINELENGTH(dpP0, CfNeckPt)

            '1.Center-Front-Neckline-to-waist-line
            P0.X = (-LegLength / 3)
            P0.Y = -4

            dpP2.X = NeckPt.X
            dpP2.Y = CfNeckPt.Y
            modCalc.FindInt(NeckPt, P0, CfNeckPt, dpP2, P1)

            modFunctionCalls.AddLineBP(CfNeckPt, P1)

            modFunctionCalls.AddLineBP(CfNeckPt, CfWaistPt)
            modFunctionCalls.AddLineBP(NeckPt, P1)

            'Calculate armhole
            modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)

            modLIBGlobals.gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideWaist)

            'New line to Cf Waist pt
            modFunctionCalls.AddLineBP(CfWaistPt, FSideWaist)

            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(109, modLayerConstants.colLSFront, True)

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y + 4

            modLIBGlobals.gsPieceName = "Lining Front"
            modText.DrawText(dpP0, 109)

            dpP0.X = -25
            dpP0.Y = 3
            modMarkings.SeparatePieces(109, dpP0)

        Catch ex As Exception
            Dim sCurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sCurrentProcedure, ex)
        End Try
    End Sub


End Module
