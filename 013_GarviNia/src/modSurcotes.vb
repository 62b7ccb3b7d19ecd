' Draws flat pattern pieces for pellison and surcote garments on the active CAD drawing, working
' from the measurements and style settings in modStructures. Each front routine places its points
' with centre front at X = 0, the waist at Y = 0 and the hem at a negative Y. Each back routine
' puts centre back at X = -gdBodyWidth. Every routine sets a layer and colour, gets chest, waist
' or hip widths and finished lengths, then adds lines, arcs, markings, a label and optional seam
' allowances. Several values pass between calls: front routines leave gdFShLth, dShoulderLength
' and gdFSideseamLength for the matching back or lining routine, so the front must be drawn first.
' Every back routine ends by shifting its layer with SeparatePieces and recording that shift in
' gdBackXOffset.
Option Strict Off
Option Explicit On
''' <summary>
''' Every field below is module-wide scratch space shared by all the routines. Each routine
''' reassigns the points it uses, so any field a routine reads without setting first holds whatever
''' the previous routine left in it.
''' </summary>
Module modSurcotes

    Private CbNeckPt As modStructures.Point2d 'This is the center back neckline point when there are pleats
    Private FUDartPoint As modStructures.Point2d
    Private BArmDepth As modStructures.Point2d
    Private CfHem As modStructures.Point2d
    Private CbHem As modStructures.Point2d
    Private FSideHem As modStructures.Point2d
    Private BSideHem As modStructures.Point2d
    ''' <summary>
    ''' Surcote1Front sets this to the length of its straight top edge, and Surcote1Back reads it to
    ''' place its own top wrist point. Surcote1Front must therefore run before Surcote1Back.
    ''' </summary>
    Private dShoulderLength As Double

    Private FArmDepth As modStructures.Point2d
    ''' <summary>
    ''' BustCupAdjustment fills this in Surcote3Front, Surcote4Front and both lining routines.
    ''' Pellison1Front, Pellison2Front, Surcote2Front and Surcote4Back pass it on without setting
    ''' it, so they use the last value stored here.
    ''' </summary>
    Private BustAdj As Double
    Private ArmscyeTop As modStructures.Point2d
    Private ArmscyeBottom As modStructures.Point2d
    Private ShoulderLeft As modStructures.Point2d
    Private ShoulderRight As modStructures.Point2d

    Private NeckPt As modStructures.Point2d
    Private BNeckPt As modStructures.Point2d 'The back neckpoint
    Private ShoulderPt As modStructures.Point2d
    Private FShldArmPt As modStructures.Point2d
    Private LArmMid As modStructures.Point2d
    Private UarmMid As modStructures.Point2d
    Private FSideWaist As modStructures.Point2d
    Private BSideWaist As modStructures.Point2d
    Private TopWristPt As modStructures.Point2d
    Private BottomWristPt As modStructures.Point2d

    ''' <summary>
    ''' When these come from udtSetting.FinLength they are negated, so the hem lies below the waist
    ''' at Y = 0; a FinLength of 40 puts the hem line at Y = -40.
    ''' </summary>
    Private FrontFinLength, BackFinLength As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double

    ''' <summary>
    ''' General scratch points, reused for label positions, helper points of hem and underarm arcs,
    ''' facing markings and the separation offsets.
    ''' </summary>
    Private dpP0, dpP1 As modStructures.Point2d
    Private dAngle As Double

    Private FChest, BChest, Depth As Double
    Private FHip As Double
    Private BHip As Double
    Private FWaist As Double
    Private BWaist As Double
    ''' <summary>
    ''' P0 is reused for three jobs: the end of the 7-unit underarm step, the midpoint of the side
    ''' seam where the notch rectangle goes, and a copy of the arm-depth point.
    ''' </summary>
    Private P0 As modStructures.Point2d

    Private LegLength As Double


    ''' <summary>
    ''' Builds a pellison front in one piece with its sleeve. The shoulder line runs straight out to
    ''' the wrist, a 7-unit underarm step joins the arm depth to the bottom of the wrist, and the
    ''' side seam drops from the waist to a flared hem. It sets gdFShLth, which Pellison1Back reads.
    ''' </summary>
    Friend Sub Pellison1Front()
        'Draws an angel wing s

        Try

            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            ' Fills FChest and FHip by reference. Only FChest is used below, as the distance from
            ' centre front to the side seam.
            modDartCalculations.GetFrontChestHipStraight(FChest, FHip)

            ' Both lengths are negated so the hem sits below the waist line.
            FrontFinLength = -modStructures.udtSetting.FinLength
            BackFinLength = -modStructures.udtSetting.FinLength

            ' The neckline is drawn before gdpFNeckPt and gdpFShldPt are read, and the next lines
            ' take the neck and shoulder points from those globals.
            modNecklines.DrawNecklineFront(0, FrontFinLength, BustAdj, 100, modLayerConstants.colUFront)

            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y

            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y

            ' Arm depth is measured down from the shoulder by half of (bicep + 2) plus 1.5. With a
            ' bicep of 12 and the shoulder at Y = 17, that gives 17 - 7 - 1.5 = 8.5. The arm point
            ' then drops a further 2 plus Armdrop, which is Y = 5.5 when Armdrop is 1.
            Depth = ShoulderPt.Y - (modStructures.udtMeas.Bicep + 2) / 2 - 1.5
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - modStructures.udtSetting.Armdrop

            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength


            CfHem.X = 0
            CfHem.Y = FrontFinLength

            ' Stored globally so the back routine can place its wrist and shoulder marker at the
            ' same distances from the neck as the front.
            modLIBGlobals.gdFShLth = modCalc.LINELENGTH(NeckPt, ShoulderPt)

            ' The top wrist point is placed from NeckPt toward ShoulderPt at sleeve length plus 6
            ' plus the shoulder length. A sleeve of 24 and a shoulder of 5 put it 35 from the
            ' neck.
            modCalc.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + 6 + modLIBGlobals.gdFShLth, TopWristPt)

            BottomWristPt.X = TopWristPt.X
            ' The wrist edge drops straight down by half the sleeve hem circumference, because the
            ' front and the back each carry half of the opening.
            BottomWristPt.Y = TopWristPt.Y - modStructures.udtSetting.SleeveHemCir / 2

            modFunctionCalls.AddLineBP(NeckPt, TopWristPt)

            ' ShoulderPt is moved onto the drawn neck-to-wrist line, still gdFShLth from the neck,
            ' so the filled marker sits on the outline.
            modCalc.Locate(NeckPt, TopWristPt, modLIBGlobals.gdFShLth, ShoulderPt)

            modMarkings.FilledRectangleMarking(ShoulderPt)

            modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)

            ' The wrist edge is half the opening, so doubling its length gives the full wrist. A
            ' SleeveHemCir of 20 makes a 10-unit edge and a gdFinWrist of 20.
            modLIBGlobals.gdFinWrist = modCalc.LINELENGTH(TopWristPt, BottomWristPt) * 2
            ' P0 is 7 further out than the arm-depth point, at the same height. The lines from P0
            ' to FArmDepth and from P0 to the bottom wrist close the underarm of the sleeve.
            P0.X = FArmDepth.X - 7
            P0.Y = FArmDepth.Y

            modFunctionCalls.AddLineBP(P0, FArmDepth)
            modFunctionCalls.AddLineBP(P0, BottomWristPt)
            modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)

            ' The leg length is taken while the seam is still vertical. INCHtoRAD turns HemFlare
            ' into an angle for this seam, and LinePt re-places FSideHem from FArmDepth at the
            ' same length, turned by that angle. Fronts use the negative angle and backs the
            ' positive one, because the back side seam lies on the other side of its centre line.
            LegLength = modCalc.LINELENGTH(FArmDepth, FSideHem)
            dAngle = modCalc.INCHtoRAD(FArmDepth, FSideHem, modStructures.udtSetting.HemFlare)
            modCalc.LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)

            modFunctionCalls.AddLineBP(FSideWaist, FSideHem)

            ' P0 becomes the midpoint of the drawn side seam, from the waist point to the flared
            ' hem, and the notch rectangle is drawn there.
            modCalc.LocateMid(FSideWaist, FSideHem, P0)
            modMarkings.RectangleMarking(P0)

            ' dpP1 is 0.25 toward the side from the centre-front hem, on the same level. It is
            ' passed with the two hem ends to draw the curved hem.
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            modFunctionCalls.AddArcBP(CfHem, dpP1, FSideHem)

            ' The label goes 4 in from the arm-depth point, at the same height.
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            modLIBGlobals.gsPieceName = "Front"
            modText.DrawStyleText(dpP0, 100)

            ' Seam allowances are added to layer 100 only when SeamAll is positive. A zero or
            ' negative value leaves just the outline.
            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, modLayerConstants.colUFront, True)

        Catch ex As Exception
            ' The error is reported under this routine's name. Nothing in the routine removes
            ' entities that were added before the failure.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(ProcName, ex)
        End Try


    End Sub


    ''' <summary>
    ''' Mirrors Pellison1Front for the back. The side seam lies BChest in from centre back, so the
    ''' underarm step and the hem helper point move in +X instead of -X.
    ''' </summary>
    Friend Sub Pellison1Back()
        'DESCRIPTION:  Creates a back angel wings bodice.

        Try

            modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

            ' Only BChest is used. The side seam is at -(gdBodyWidth - BChest), so a body width of
            ' 20 and a BChest of 9 put it at X = -11.
            modDartCalculations.GetBackChestHipStraight(BChest, BHip)
            FrontFinLength = -modStructures.udtSetting.FinLength
            BackFinLength = -modStructures.udtSetting.FinLength

            modNecklines.DrawNecklineBack(BackFinLength, 104, modLayerConstants.colUBack)
            NeckPt.X = modLIBGlobals.gdpBNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpBNeckPt.Y

            ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y
            ' The same depth formula as the front, taken from the back shoulder height.
            Depth = ShoulderPt.Y - (modStructures.udtMeas.Bicep + 2) / 2 - 1.5
            BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
            BArmDepth.Y = Depth - 2 - modStructures.udtSetting.Armdrop

            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0
            BSideHem.X = BArmDepth.X
            BSideHem.Y = BackFinLength

            CbHem.X = -modLIBGlobals.gdBodyWidth
            CbHem.Y = BackFinLength

            ' gdFShLth is read here, not recomputed, so the sleeve length and the shoulder marker
            ' follow the front drawn before this routine.
            modCalc.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + 6 + modLIBGlobals.gdFShLth, TopWristPt)

            BottomWristPt.X = TopWristPt.X
            BottomWristPt.Y = TopWristPt.Y - modStructures.udtSetting.SleeveHemCir / 2


            modFunctionCalls.AddLineBP(NeckPt, TopWristPt)
            modCalc.Locate(NeckPt, TopWristPt, modLIBGlobals.gdFShLth, ShoulderPt)

            modMarkings.FilledRectangleMarking(ShoulderPt)

            modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)
            modLIBGlobals.gdFinWrist = modCalc.LINELENGTH(TopWristPt, BottomWristPt) * 2

            ' The 7-unit underarm extension runs in +X here, the opposite direction to the front.
            P0.X = BArmDepth.X + 7
            P0.Y = BArmDepth.Y


            modFunctionCalls.AddLineBP(P0, BArmDepth)
            modFunctionCalls.AddLineBP(P0, BottomWristPt)
            modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)

            LegLength = modCalc.LINELENGTH(BArmDepth, BSideHem)
            dAngle = modCalc.INCHtoRAD(BArmDepth, BSideHem, modStructures.udtSetting.HemFlare)
            modCalc.LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
            modFunctionCalls.AddLineBP(BSideWaist, BSideHem)

            modCalc.LocateMid(BSideWaist, BSideHem, P0)
            modMarkings.RectangleMarking(P0)

            dpP1.X = CbHem.X + 0.25
            dpP1.Y = CbHem.Y


            ' The hem arc runs from centre back to the flared side hem, with its helper point 0.25
            ' in +X.
            modFunctionCalls.AddArcBP(CbHem, dpP1, BSideHem)

            ' The label goes 4 in from centre back, at arm-depth height.
            dpP0.X = CbHem.X + 4
            dpP0.Y = BArmDepth.Y

            modLIBGlobals.gsPieceName = "Back"
            modText.DrawText(dpP0, 104)

            ' Seam allowances are added before the layer is shifted, so they move together with
            ' the outline.
            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, modLayerConstants.colUBack, True)

            'Since these patterns are length the distance to the center back seam add the length of this to the separate commmand
            dpP0.X = -((modStructures.udtSetting.SleeveLength + 8) * 2)
            dpP0.Y = 0
            ' The whole back layer moves left by twice (sleeve length + 8), so a sleeve of 24
            ' gives -64. The same offset is kept in gdBackXOffset.
            modMarkings.SeparatePieces(104, dpP0)

            modLIBGlobals.gdBackXOffset = dpP0.X

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(ProcName, ex)
        End Try


    End Sub

    '****************************************************************************************************************
    '   Includes sleeves and is a add on for the gown.  Combines the Pellson, kirtle and gown
    '****************************************************************************************************************


    Friend Sub Pellison2Front()

        Try

            ' Draws a pellison front whose bodice ends at the side seam, with an optional dolman
            ' sleeve drawn by modHistoricSleevesDolman. Its finished lengths come from the
            ' skirt-length calculation instead of FinLength.
            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            ' Fills the front, back and side finished lengths by reference. This routine uses only
            ' the front length.
            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)

            ' Arm depth here is two thirds of Cf rather than a distance from the shoulder. Cf 15
            ' gives Depth 10, and with Armdrop 1 the arm point sits at Y = 7.
            Depth = modStructures.udtMeas.Cf / 3 * 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - modStructures.udtSetting.Armdrop

            ' FSideWaist.Y is not assigned in this routine. Every assignment in this module sets
            ' it to 0, so the waist point stays on the waist line while its X moves in to the
            ' front waist width.
            FSideWaist.X = -FWaist
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength

            modNecklines.DrawNecklineFront(0, FrontFinLength, BustAdj, 100, modLayerConstants.colUFront)
            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y
            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y

            modLIBGlobals.gdFShLth = modCalc.LINELENGTH(NeckPt, ShoulderPt)

            modCalc.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + 6 + modLIBGlobals.gdFShLth, TopWristPt)

            BottomWristPt.X = TopWristPt.X
            ' Here the wrist edge drops by the whole SleeveHemCir, not half of it.
            BottomWristPt.Y = TopWristPt.Y - modStructures.udtSetting.SleeveHemCir / 1

            ' FShldArmPt lies directly above the arm-depth point, at the height of the top wrist.
            ' The neck line ends there, and it is the first point passed to the sleeve routines.
            FShldArmPt.X = FArmDepth.X
            FShldArmPt.Y = TopWristPt.Y
            modFunctionCalls.AddLineBP(NeckPt, FShldArmPt)

            ' For kimono and Japanese kimono sleeves, a vertical line from FShldArmPt down to the
            ' arm depth closes the bodice side. Other seam types skip that line.
            Select Case modStructures.udtStyle.SleeveSeam

                Case MeasurementModalFrame.fMethod.KimonoSleeves, MeasurementModalFrame.fMethod.JapaneseKimonoSleeves
                    modFunctionCalls.AddLineBP(FShldArmPt, FArmDepth)

            End Select
            ' The side first steps in from the chest width at arm depth to the waist width. The
            ' following seam then continues from the waist to the flared hem.
            modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)

            LegLength = modCalc.LINELENGTH(FArmDepth, FSideHem)
            dAngle = modCalc.INCHtoRAD(FArmDepth, FSideHem, modStructures.udtSetting.HemFlare)
            modCalc.LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)

            modFunctionCalls.AddLineBP(FSideWaist, FSideHem)

            modCalc.LocateMid(FSideWaist, FSideHem, P0)
            modMarkings.RectangleMarking(P0)

            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            modFunctionCalls.AddArcBP(CfHem, dpP1, FSideHem)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            modLIBGlobals.gsPieceName = "Front"
            modText.DrawStyleText(dpP0, 100)


            ' Dolman sleeves are drawn on the front layer 100 in the body colour. Any other seam
            ' type draws the same chosen style on sleeve layer 119. A DolmanSleeveStyle outside 1
            ' to 5 draws no sleeve.
            Select Case modStructures.udtStyle.SleeveSeam

                Case MeasurementModalFrame.fMethod.DolmanSleeves
                    Select Case modStructures.udtStyle.DolmanSleeveStyle
                        Case 1
                            modHistoricSleevesDolman.FourteenPellison1Sleeve1(FShldArmPt, TopWristPt, FArmDepth, 100, modLayerConstants.colUFront)
                        Case 2
                            modHistoricSleevesDolman.DolmanSleeve2(FShldArmPt, TopWristPt, FArmDepth, 100, modLayerConstants.colUFront)
                        Case 3
                            modHistoricSleevesDolman.DolmanSleeve3(FShldArmPt, TopWristPt, FArmDepth, 100, modLayerConstants.colUFront)
                        Case 4
                            modHistoricSleevesDolman.DolmanSleeve4(FShldArmPt, TopWristPt, FArmDepth, 100, modLayerConstants.colUFront)
                        Case 5
                            modHistoricSleevesDolman.DolmanSleeve5(FShldArmPt, TopWristPt, FArmDepth, 100, modLayerConstants.colUFront)

                    End Select

                Case Else
                    Select Case modStructures.udtStyle.DolmanSleeveStyle
                        Case 1
                            modHistoricSleevesDolman.FourteenPellison1Sleeve1(FShldArmPt, TopWristPt, FArmDepth, 119, modLayerConstants.colSleeve)
                        Case 2
                            modHistoricSleevesDolman.DolmanSleeve2(FShldArmPt, TopWristPt, FArmDepth, 119, modLayerConstants.colSleeve)
                        Case 3
                            modHistoricSleevesDolman.DolmanSleeve3(FShldArmPt, TopWristPt, FArmDepth, 119, modLayerConstants.colSleeve)
                        Case 4
                            modHistoricSleevesDolman.DolmanSleeve4(FShldArmPt, TopWristPt, FArmDepth, 119, modLayerConstants.colSleeve)
                        Case 5
                            modHistoricSleevesDolman.DolmanSleeve5(FShldArmPt, TopWristPt, FArmDepth, 119, modLayerConstants.colSleeve)
                    End Select

            End Select

            ' Seam allowances are added after the sleeve, so a dolman sleeve drawn on layer 100 is
            ' included in them.
            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, modLayerConstants.colUFront, True)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(ProcName, ex)
        End Try


    End Sub

    '****************************************************************************************************************
    '   Includes sleeves and is a add on for the gown.
    '   Combines the Pellson, kirtle and gown
    '****************************************************************************************************************

    Friend Sub Pellison2Back()

        Try

            ' Back counterpart of Pellison2Front. It uses the back chest and waist widths measured
            ' in from centre back at -gdBodyWidth.
            modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

            ' The lengths are filled by reference, and only BackFinLength is used for the hem
            ' points below.
            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideBackFinLength, SideBackFinLength)

            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)

            Depth = modStructures.udtMeas.Cf / 3 * 2
            BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
            BArmDepth.Y = Depth - 2 - modStructures.udtSetting.Armdrop

            ' As on the front, BSideWaist.Y is left at 0, the only value this module ever gives
            ' it.
            BSideWaist.X = -(modLIBGlobals.gdBodyWidth - BWaist)
            BSideHem.X = BArmDepth.X
            BSideHem.Y = BackFinLength

            CbHem.X = -modLIBGlobals.gdBodyWidth
            CbHem.Y = BackFinLength

            modNecklines.DrawNecklineBack(BackFinLength, 104, modLayerConstants.colUBack)
            NeckPt.X = modLIBGlobals.gdpBNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpBNeckPt.Y

            ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y

            ' The sleeve extension uses gdFShLth from the front routine, so Pellison2Front is
            ' drawn first.
            modCalc.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + 6 + modLIBGlobals.gdFShLth, TopWristPt)

            BottomWristPt.X = TopWristPt.X
            BottomWristPt.Y = TopWristPt.Y - modStructures.udtSetting.SleeveHemCir / 1

            ' FShldArmPt is reused for the back: it lies above the back arm depth, at the height
            ' of the top wrist.
            FShldArmPt.X = BArmDepth.X
            FShldArmPt.Y = TopWristPt.Y
            modFunctionCalls.AddLineBP(NeckPt, FShldArmPt)
            Select Case modStructures.udtStyle.SleeveSeam

                Case MeasurementModalFrame.fMethod.KimonoSleeves, MeasurementModalFrame.fMethod.JapaneseKimonoSleeves
                    modFunctionCalls.AddLineBP(FShldArmPt, BArmDepth)

            End Select
            modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)

            LegLength = modCalc.LINELENGTH(BArmDepth, BSideHem)
            dAngle = modCalc.INCHtoRAD(BArmDepth, BSideHem, modStructures.udtSetting.HemFlare)
            modCalc.LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)

            modFunctionCalls.AddLineBP(BSideWaist, BSideHem)

            modCalc.LocateMid(BSideWaist, BSideHem, P0)
            modMarkings.RectangleMarking(P0)

            dpP1.X = CbHem.X + 0.25
            dpP1.Y = CbHem.Y


            modFunctionCalls.AddArcBP(CbHem, dpP1, BSideHem)

            dpP0.X = CbHem.X + 4
            dpP0.Y = BArmDepth.Y

            modLIBGlobals.gsPieceName = "Back"
            modText.DrawText(dpP0, 104)


            ' Only dolman sleeves are drawn on the back, on layer 104 in the back colour. Unlike
            ' the front there is no sleeve-layer case, so other seam types add no sleeve here.
            Select Case modStructures.udtStyle.SleeveSeam

                Case MeasurementModalFrame.fMethod.DolmanSleeves
                    Select Case modStructures.udtStyle.DolmanSleeveStyle
                        Case 1
                            modHistoricSleevesDolman.FourteenPellison1Sleeve1(FShldArmPt, TopWristPt, BArmDepth, 104, modLayerConstants.colUBack)
                        Case 2
                            modHistoricSleevesDolman.DolmanSleeve2(FShldArmPt, TopWristPt, BArmDepth, 104, modLayerConstants.colUBack)
                        Case 3
                            modHistoricSleevesDolman.DolmanSleeve3(FShldArmPt, TopWristPt, BArmDepth, 104, modLayerConstants.colUBack)
                        Case 4
                            modHistoricSleevesDolman.DolmanSleeve4(FShldArmPt, TopWristPt, BArmDepth, 104, modLayerConstants.colUBack)
                        Case 5
                            modHistoricSleevesDolman.DolmanSleeve5(FShldArmPt, TopWristPt, BArmDepth, 104, modLayerConstants.colUBack)
                    End Select
            End Select

            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, modLayerConstants.colUBack, True)


            'Since these patterns are length the distance to the center back seam add the length of this to the separate commmand
            dpP0.X = -((modStructures.udtSetting.SleeveLength + 8) * 2)
            dpP0.Y = 0
            ' The back layer is shifted left by twice (sleeve length + 8), as in Pellison1Back,
            ' and the offset is recorded.
            modMarkings.SeparatePieces(104, dpP0)

            modLIBGlobals.gdBackXOffset = dpP0.X

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(ProcName, ex)
        End Try


    End Sub

    '****************************************************************************************************************
    '   Like the Pellison but without the sleeves
    '****************************************************************************************************************

    Friend Sub Surcote1Front()

        Try

            ' Draws a sleeveless surcote front whose top edge runs straight past the shoulder. It
            ' records dShoulderLength, which Surcote1Back uses to size the back's top edge.
            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            modDartCalculations.GetFrontChestHipStraight(FChest, FHip)

            ' The neck and shoulder points come from modNecklineCalculations rather than a drawn
            ' neckline. The front edge is the straight line down to CfHem drawn below.
            modNecklineCalculations.CalcNeckline()
            modNecklineCalculations.CalcNeckShoulderPoints(0)

            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y

            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y

            Depth = ShoulderPt.Y - (modStructures.udtMeas.Bicep + 2) / 2 - 1.5

            FArmDepth.X = -FChest
            ' Unlike the Pellison routines, no extra 2 is subtracted; only Armdrop lowers the arm
            ' point.
            FArmDepth.Y = Depth - modStructures.udtSetting.Armdrop

            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength

            CfHem.X = 0
            CfHem.Y = FrontFinLength
            modLIBGlobals.gdFShLth = modCalc.LINELENGTH(NeckPt, ShoulderPt)


            ' The extension from the neck is sleeve length plus 6 plus twice the shoulder length.
            ' ShoulderPt is then re-placed at twice the shoulder length along the new line, for
            ' the marker.
            modCalc.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + 6 + modLIBGlobals.gdFShLth * 2, TopWristPt)
            modCalc.Locate(NeckPt, TopWristPt, modLIBGlobals.gdFShLth * 2, ShoulderPt)
            ' BottomWristPt starts half the hem circumference from TopWristPt toward the neck.
            ' LinePt then turns it about TopWristPt by -gdRAngle at the same length, which sets
            ' the direction of the wrist edge.
            modCalc.Locate(TopWristPt, NeckPt, modStructures.udtSetting.SleeveHemCir / 2, BottomWristPt)

            modCalc.LinePt(TopWristPt, BottomWristPt, modStructures.udtSetting.SleeveHemCir / 2, -modLIBGlobals.gdRAngle, BottomWristPt)

            ' dpP0 is 3 further in -X than the neck point, at top-wrist height. One line from it
            ' drops to the centre-front hem and another runs out to the top wrist, forming the
            ' front edge and the top edge.
            dpP0.X = NeckPt.X - 3
            dpP0.Y = TopWristPt.Y

            modFunctionCalls.AddLineBP(dpP0, CfHem)
            modFunctionCalls.AddLineBP(dpP0, TopWristPt)

            ' The length of that top edge is saved so Surcote1Back can match it.
            dShoulderLength = modCalc.LINELENGTH(dpP0, TopWristPt)
            modMarkings.FilledRectangleMarking(ShoulderPt)

            modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)

            modLIBGlobals.gdFinWrist = modCalc.LINELENGTH(TopWristPt, BottomWristPt) * 2
            ' A single straight line joins the arm depth to the bottom wrist and forms the
            ' underarm.
            modFunctionCalls.AddLineBP(FArmDepth, BottomWristPt)

            ' Instead of a HemFlare angle, the side hem is aimed at a point 6 below the bottom
            ' wrist and kept at the original straight seam length. An arm point at Y = 8 and a hem
            ' at -40 keep a 48-unit seam.
            LegLength = modCalc.LINELENGTH(FArmDepth, FSideHem)
            dpP0.X = BottomWristPt.X
            dpP0.Y = BottomWristPt.Y - 6

            modCalc.Locate(FArmDepth, dpP0, LegLength, FSideHem)
            modFunctionCalls.AddLineBP(FArmDepth, FSideHem)

            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            modFunctionCalls.AddArcBP(CfHem, dpP1, FSideHem)

            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 5
            modLIBGlobals.gsPieceName = "Front"
            modText.DrawStyleText(dpP0, 100)

            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, modLayerConstants.colUFront, True)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(ProcName, ex)
        End Try


    End Sub

    '****************************************************************************************************************
    '   Like the Pellison but without the sleeves
    '****************************************************************************************************************



    Friend Sub Surcote1Back()

        ' Back of Surcote1. It has no Try block, so any exception goes to the caller. It reads
        ' dShoulderLength and gdFShLth set by Surcote1Front, which therefore runs first.
        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        modDartCalculations.GetBackChestHipStraight(BChest, BHip)

        modNecklines.DrawNecklineBack(BackFinLength, 104, modLayerConstants.colUBack)
        NeckPt.X = modLIBGlobals.gdpBNeckPt.X
        NeckPt.Y = modLIBGlobals.gdpBNeckPt.Y
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y

        Depth = ShoulderPt.Y - (modStructures.udtMeas.Bicep + 2) / 2 - 1.5
        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        BArmDepth.Y = Depth - modStructures.udtSetting.Armdrop

        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = 0
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength
        CbHem.X = -modLIBGlobals.gdBodyWidth
        CbHem.Y = BackFinLength
        ' TopWristPt is dShoulderLength from the back neck toward the back shoulder, so the back
        ' top edge matches the front one.
        modCalc.Locate(NeckPt, ShoulderPt, dShoulderLength, TopWristPt)

        ' The shoulder marker sits twice the front shoulder length from the neck, as on the front.
        modCalc.Locate(NeckPt, ShoulderPt, modLIBGlobals.gdFShLth * 2, ShoulderPt)

        modFunctionCalls.AddLineBP(NeckPt, TopWristPt)
        modMarkings.FilledRectangleMarking(ShoulderPt)

        ' The wrist is built as on the front, but measured toward ShoulderPt and turned by
        ' +gdRAngle, which mirrors the front.
        modCalc.Locate(TopWristPt, ShoulderPt, modStructures.udtSetting.SleeveHemCir / 2, BottomWristPt)

        modCalc.LinePt(TopWristPt, BottomWristPt, modStructures.udtSetting.SleeveHemCir / 2, modLIBGlobals.gdRAngle, BottomWristPt)

        modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)

        modFunctionCalls.AddLineBP(BArmDepth, BottomWristPt)

        LegLength = modCalc.LINELENGTH(BArmDepth, BSideHem)
        dpP0.X = BottomWristPt.X
        dpP0.Y = BottomWristPt.Y - 6
        ' As on the front, the side hem is aimed at a point 6 below the bottom wrist and kept at
        ' the straight seam length.
        modCalc.Locate(BArmDepth, dpP0, LegLength, BSideHem)
        modFunctionCalls.AddLineBP(BArmDepth, BSideHem)

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        modFunctionCalls.AddArcBP(CbHem, dpP1, BSideHem)

        ' The label goes 3 in from centre back and 2 above the arm depth.
        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        modLIBGlobals.gsPieceName = "Back"
        modText.DrawText(dpP0, 104)

        If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, modLayerConstants.colUBack, True)

        'Since these patterns are length the distance to the center back seam add the length of this to the separate commmand
        dpP0.X = -((modLIBGlobals.gdBodyWidth + BSideHem.X) * 2)
        dpP0.Y = 0
        ' The shift is twice the width of the hem measured from centre back. A gdBodyWidth of 20
        ' and a BSideHem.X of -5 give a width of 15, so the layer moves by -30.
        modMarkings.SeparatePieces(104, dpP0)
        modLIBGlobals.gdBackXOffset = dpP0.X

    End Sub

    '****************************************************************************************************************
    '   Do not have sleeves
    '****************************************************************************************************************

    Friend Sub Surcote2Front()

        Try

            ' Draws a sleeveless surcote front. The shoulder runs straight out to a wrist edge, a
            ' curved underarm returns to the flared side seam, and a facing marking crosses near
            ' the outer end.
            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            modDartCalculations.GetFrontChestHipStraight(FChest, FHip)
            ' Depth is two thirds of Cf, lowered only by Armdrop.
            Depth = modStructures.udtMeas.Cf / 3 * 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - modStructures.udtSetting.Armdrop
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength

            modNecklines.DrawNecklineFront(0, FrontFinLength, BustAdj, 100, modLayerConstants.colUFront)
            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y
            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y

            modLIBGlobals.gdFShLth = modCalc.LINELENGTH(NeckPt, ShoulderPt)

            modCalc.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + 6 + modLIBGlobals.gdFShLth, TopWristPt)
            ' BottomWristPt starts half the hem circumference from TopWristPt toward the neck. It
            ' is then turned by -gdRAngle about TopWristPt at that same length.
            modCalc.Locate(TopWristPt, NeckPt, modStructures.udtSetting.SleeveHemCir / 2, BottomWristPt)

            modCalc.LinePt(TopWristPt, BottomWristPt, modStructures.udtSetting.SleeveHemCir / 2, -modLIBGlobals.gdRAngle, BottomWristPt)

            modFunctionCalls.AddLineBP(NeckPt, TopWristPt)

            ' The facing marking runs level from a point SleeveHemCir/6 below the top wrist across
            ' to the shoulder X. It is drawn before ShoulderPt moves, so gdFacingLength is the
            ' horizontal distance from the wrist to the shoulder point set by the neckline
            ' routine.
            dpP0.X = TopWristPt.X
            dpP0.Y = TopWristPt.Y - modStructures.udtSetting.SleeveHemCir / 6
            dpP1.X = ShoulderPt.X
            dpP1.Y = dpP0.Y
            modMarkings.DrawMarkings(dpP0, dpP1)
            modLIBGlobals.gdFacingLength = modCalc.LINELENGTH(dpP0, dpP1)

            ' ShoulderPt now moves onto the drawn line, gdFShLth from the neck, for the marker.
            modCalc.Locate(NeckPt, TopWristPt, modLIBGlobals.gdFShLth, ShoulderPt)

            modMarkings.FilledRectangleMarking(ShoulderPt)

            modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)

            modLIBGlobals.gdFinWrist = modCalc.LINELENGTH(TopWristPt, BottomWristPt) * 2
            ' The underarm is an arc from the bottom wrist to the arm depth. Its helper point sits
            ' 0.25 in +X from the bottom wrist, on the same level.
            dpP0.X = BottomWristPt.X + 0.25
            dpP0.Y = BottomWristPt.Y

            modFunctionCalls.AddArcBP(BottomWristPt, dpP0, FArmDepth)

            ' The same flare as the other fronts: the seam length is kept and the hem end is
            ' turned by -dAngle.
            LegLength = modCalc.LINELENGTH(FArmDepth, FSideHem)
            dAngle = modCalc.INCHtoRAD(FArmDepth, FSideHem, modStructures.udtSetting.HemFlare)
            modCalc.LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)

            modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            modFunctionCalls.AddArcBP(CfHem, dpP1, FSideHem)

            ' The label goes 4 in from the arm-depth point.
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            modLIBGlobals.gsPieceName = "Front"
            modText.DrawStyleText(dpP0, 100)

            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, modLayerConstants.colUFront, True)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(ProcName, ex)
        End Try


    End Sub

    '****************************************************************************************************************
    '   don't necessarily have sleeves
    '****************************************************************************************************************

    Friend Sub Surcote2Back()

        ' Back of Surcote2, with no Try block. Its sleeve extension and shoulder marker use
        ' gdFShLth from the front routine.
        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        modDartCalculations.GetBackChestHipStraight(BChest, BHip)
        modNecklines.DrawNecklineBack(BackFinLength, 104, modLayerConstants.colUBack)

        Depth = modStructures.udtMeas.Cf / 3 * 2
        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        BArmDepth.Y = Depth - modStructures.udtSetting.Armdrop
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = 0
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength
        CbHem.X = -modLIBGlobals.gdBodyWidth
        CbHem.Y = BackFinLength
        NeckPt.X = modLIBGlobals.gdpBNeckPt.X
        NeckPt.Y = modLIBGlobals.gdpBNeckPt.Y
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y
        ' The top wrist uses the same distance as the front (sleeve length + 6 + shoulder length),
        ' so the two top edges match when joined.
        modCalc.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + 6 + modLIBGlobals.gdFShLth, TopWristPt)
        modCalc.Locate(NeckPt, ShoulderPt, modLIBGlobals.gdFShLth, ShoulderPt)
        modFunctionCalls.AddLineBP(NeckPt, TopWristPt)

        ' The marker point ends up gdFShLth along the drawn neck-to-wrist line.
        modCalc.Locate(NeckPt, TopWristPt, modLIBGlobals.gdFShLth, ShoulderPt)
        modMarkings.FilledRectangleMarking(ShoulderPt)
        ' The wrist edge is built as on the front, but turned by +gdRAngle.
        modCalc.Locate(TopWristPt, ShoulderPt, modStructures.udtSetting.SleeveHemCir / 2, BottomWristPt)

        modCalc.LinePt(TopWristPt, BottomWristPt, modStructures.udtSetting.SleeveHemCir / 2, modLIBGlobals.gdRAngle, BottomWristPt)

        modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)

        ' Underarm arc; its helper point sits 0.25 in -X here, the opposite side from the front.
        dpP0.X = BottomWristPt.X - 0.25
        dpP0.Y = BottomWristPt.Y
        modFunctionCalls.AddArcBP(BottomWristPt, dpP0, BArmDepth)

        LegLength = modCalc.LINELENGTH(BArmDepth, BSideHem)
        dAngle = modCalc.INCHtoRAD(BArmDepth, BSideHem, modStructures.udtSetting.HemFlare)
        modCalc.LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
        modFunctionCalls.AddLineBP(BArmDepth, BSideHem)

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y

        modFunctionCalls.AddArcBP(CbHem, dpP1, BSideHem)

        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        modLIBGlobals.gsPieceName = "Back"
        modText.DrawText(dpP0, 104)

        If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, modLayerConstants.colUBack, True)

        ' The shift uses twice (sleeve length + 6), so a sleeve of 24 gives -60.
        dpP0.X = -((modStructures.udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        modMarkings.SeparatePieces(104, dpP0)
        modLIBGlobals.gdBackXOffset = dpP0.X

    End Sub

    '****************************************************************************************************************
    '   BARCELONA styled Dress a rectangle with two pleats 1"exposed
    '****************************************************************************************************************

    Friend Sub Surcote3Front()

        Try

            ' Draws the fitted front of the pleated rectangle dress: a standard shoulder and
            ' armhole from modArmholeCalculations and a flared side seam. The side-seam length is
            ' saved in gdFSideseamLength for the lining routines and Surcote4Back.
            modLIBGlobals.giFBodySide = 0
            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            modDartCalculations.GetChest(FChest, BChest)

            ' Arm depth starts at half of Cb less Armdrop: a Cb of 16 and an Armdrop of 1 give Y =
            ' 7. Twice BustAdj is then added to it.
            Depth = modStructures.udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - modStructures.udtSetting.Armdrop
            ' BustAdj is set here, before DrawNecklineFront below is called, from the current
            ' measurements.
            modDartCalculations.BustCupAdjustment(BustAdj)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength
            modNecklines.DrawNecklineFront(0, FrontFinLength, BustAdj, 100, modLayerConstants.colUFront)
            ' All shoulder and armhole points are calculated before anything is drawn, because
            ' DrawFrontArmhole needs the full set from CalcFrontArmhole.
            modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
            modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            P0.X = FArmDepth.X
            P0.Y = FArmDepth.Y

            ' FSideHem.X is aligned with the arm point again, so the flare starts from a vertical
            ' seam.
            FSideHem.X = FArmDepth.X
            LegLength = modCalc.LINELENGTH(FArmDepth, FSideHem)
            dAngle = modCalc.INCHtoRAD(FArmDepth, FSideHem, modStructures.udtSetting.HemFlare)
            modCalc.LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
            modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
            ' This is measured after the flare, so later routines can place their arm point at the
            ' same distance from the hem and their side seams match this one.
            modLIBGlobals.gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideHem)

            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            modFunctionCalls.AddArcBP(CfHem, dpP1, FSideHem)
            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, modLayerConstants.colUFront, True)

            dpP0.X = -5
            dpP0.Y = FArmDepth.Y
            modLIBGlobals.gsPieceName = "Front"
            modText.DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(ProcName, ex)
        End Try

    End Sub

    '****************************************************************************************************************
    '   BARCELONA styled Dress a rectangle with two pleats 1"exposed
    '****************************************************************************************************************

    Friend Sub Surcote3Back()

        ' Back of the pleated dress, with no Try block. The shoulder and arm point are pushed out
        ' by eight pleat widths.
        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        modLIBGlobals.giBBodySide = 0

        modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        modDartCalculations.GetChest(FChest, BChest)
        modNecklines.DrawNecklineBack(BackFinLength, 104, modLayerConstants.colUBack)

        Depth = modStructures.udtMeas.Cb / 2
        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        BArmDepth.Y = Depth - modStructures.udtSetting.Armdrop
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength
        CbHem.X = -modLIBGlobals.gdBodyWidth
        CbHem.Y = BackFinLength
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y
        BNeckPt.X = modLIBGlobals.gdpBNeckPt.X
        BNeckPt.Y = modLIBGlobals.gdpBNeckPt.Y
        ' The back shoulder is cut to gdFShLth, the front shoulder length, then raised by 0.5.
        modCalc.Locate(BNeckPt, ShoulderPt, modLIBGlobals.gdFShLth, ShoulderPt)
        ShoulderPt.Y = ShoulderPt.Y + 1 / 2

        ' The shoulder and the underarm both move by 8 × PleatWidth, so a PleatWidth of 1 adds 8
        ' to the width.
        ShoulderPt.X = ShoulderPt.X + modStructures.udtSetting.PleatWidth * 8
        BArmDepth.X = BArmDepth.X + modStructures.udtSetting.PleatWidth * 8
        modFunctionCalls.AddLineBP(BNeckPt, ShoulderPt)

        ' CalcBackArmhole receives the widened points, so the armhole is built on the pleated
        ' width.
        modArmholeCalculations.CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        modArmholeCalculations.DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        P0.X = BArmDepth.X
        P0.Y = BArmDepth.Y

        modFunctionCalls.AddLineBP(P0, BArmDepth)
        BSideHem.X = BArmDepth.X
        LegLength = modCalc.LINELENGTH(BArmDepth, BSideHem)
        dAngle = modCalc.INCHtoRAD(BArmDepth, BSideHem, modStructures.udtSetting.HemFlare)
        modCalc.LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
        modFunctionCalls.AddLineBP(BArmDepth, BSideHem)

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        modFunctionCalls.AddArcBP(CbHem, dpP1, BSideHem)
        If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, modLayerConstants.colUBack, True)

        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        modLIBGlobals.gsPieceName = "Back"
        modText.DrawText(dpP0, 104)

        ' The back layer is shifted left by four times HemFlare, so a HemFlare of 3 gives -12.
        dpP0.X = -(modStructures.udtSetting.HemFlare * 4)
        dpP0.Y = 0
        modMarkings.SeparatePieces(104, dpP0)
        modLIBGlobals.gdBackXOffset = dpP0.X

    End Sub

    '****************************************************************************************************************
    '   Used by the Barcelona Dress
    '****************************************************************************************************************

    Friend Sub Surcote3LiningFront()

        Dim dFacWidth As Double
        Dim SeamPoint2 As modStructures.Point2d

        Try

            ' Draws two pieces. A front facing on layer 129 is bounded by a vertical edge at X =
            ' -dFacWidth. A front lining on layer 102 shares that edge and carries the armhole and
            ' the flared side seam.
            modLIBGlobals.gActiveCAD.SetLayer(-1, 129)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
            ' BustAdj is filled here before the neckline uses it.
            modDartCalculations.BustCupAdjustment(BustAdj)
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetHip(FHip, BHip)
            modDartCalculations.GetWaist(FWaist, BWaist)
            FrontFinLength = -modStructures.udtSetting.FinLength

            Depth = modStructures.udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - modStructures.udtSetting.Armdrop
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = -dFacWidth
            CfHem.Y = FrontFinLength

            modNecklines.DrawNecklineFront(0, FrontFinLength, BustAdj, 129, modLayerConstants.colFacingFront)
            modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
            modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' The facing width comes from the settings. The facing edge and the lining edge both
            ' lie on X = -dFacWidth.
            dFacWidth = modStructures.udtSetting.FacingWidth

            ' SeamPoint2 is dFacWidth along the shoulder from the neck, where the facing edge
            ' meets the shoulder.
            modCalc.Locate(NeckPt, ShoulderPt, dFacWidth, SeamPoint2)

            modFunctionCalls.AddLineBP(NeckPt, SeamPoint2)

            ' DartPoint2 and pcHemPt2 carry the facing edge down the line X = -dFacWidth to the
            ' hem.
            Dim DartPoint2 As modStructures.Point2d
            DartPoint2.X = -dFacWidth
            DartPoint2.Y = FUDartPoint.Y

            modFunctionCalls.AddLineBP(SeamPoint2, DartPoint2)

            Dim pcHemPt2 As modStructures.Point2d
            pcHemPt2.X = -dFacWidth
            pcHemPt2.Y = FrontFinLength

            modFunctionCalls.AddLineBP(DartPoint2, pcHemPt2)

            ' A short hem segment on the facing, running a further dFacWidth in -X from CfHem.
            dpP0.X = CfHem.X - dFacWidth
            dpP0.Y = CfHem.Y
            modFunctionCalls.AddLineBP(CfHem, dpP0)

            'The Front Lining
            modLIBGlobals.gActiveCAD.SetLayer(-1, 102)
            ' The lining goes on layer 102 with the same edge lines, so the facing and the lining
            ' meet on one seam. The lining also gets the rest of the shoulder, out to ShoulderPt.
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

            modFunctionCalls.AddLineBP(SeamPoint2, DartPoint2)
            modFunctionCalls.AddLineBP(DartPoint2, pcHemPt2)
            modFunctionCalls.AddLineBP(SeamPoint2, ShoulderPt)

            FSideHem.X = FArmDepth.X
            ' The flare is applied as on the shell. The arm point is then moved to
            ' gdFSideseamLength from the hem, the length saved by Surcote3Front or Surcote4Front,
            ' so that front must have been drawn first.
            LegLength = modCalc.LINELENGTH(FArmDepth, FSideHem)
            dAngle = modCalc.INCHtoRAD(FArmDepth, FSideHem, modStructures.udtSetting.HemFlare)
            modCalc.LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)

            'Locate the FArm point on the finished sideseam line
            modCalc.Locate(FSideHem, FArmDepth, modLIBGlobals.gdFSideseamLength, FArmDepth)
            modFunctionCalls.AddLineBP(FArmDepth, FSideHem)

            ' The armhole is drawn after FArmDepth has moved, so it ends on the adjusted point.
            modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' The lining hem arc starts at the facing edge, with its helper point a further 0.25
            ' out.
            dpP0.X = CfHem.X - dFacWidth
            dpP0.Y = CfHem.Y
            dpP1.X = CfHem.X - (dFacWidth + 0.25)
            dpP1.Y = CfHem.Y

            modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)
            ' Seam allowances are added to each of the two layers only when SeamAll is positive.
            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(129, modLayerConstants.colFacingFront, True)
            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(102, modLayerConstants.colUSFront, True)
            dpP0.X = -2
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Facing"
            modText.DrawText(dpP0, 129)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Lining Front"
            modText.DrawText(dpP0, 102)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(ProcName, ex)
        End Try

    End Sub

    '****************************************************************************************************************
    '   BARCELONA styled Dress a rectangle with two pleats 1"exposed
    '****************************************************************************************************************

    Friend Sub Surcote4Front()

        Try

            ' Builds the front as Surcote3Front does, but takes the finished length straight from
            ' FinLength. It also stores gdFSideseamLength for Surcote4Back and
            ' Surcote4LiningFront.
            modLIBGlobals.giFBodySide = 0
            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
            modDartCalculations.GetChest(FChest, BChest)
            ' Only FChest is used, for the side-seam X.
            FrontFinLength = -modStructures.udtSetting.FinLength

            Depth = modStructures.udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - modStructures.udtSetting.Armdrop
            ' BustAdj is set here, before DrawNecklineFront below is called, from the current
            ' measurements.
            modDartCalculations.BustCupAdjustment(BustAdj)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength
            modNecklines.DrawNecklineFront(0, FrontFinLength, BustAdj, 100, modLayerConstants.colUFront)
            modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
            modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            P0.X = FArmDepth.X
            P0.Y = FArmDepth.Y
            modFunctionCalls.AddLineBP(P0, FArmDepth)

            FSideHem.X = FArmDepth.X
            LegLength = modCalc.LINELENGTH(FArmDepth, FSideHem)
            dAngle = modCalc.INCHtoRAD(FArmDepth, FSideHem, modStructures.udtSetting.HemFlare)
            modCalc.LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
            modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
            modLIBGlobals.gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideHem)

            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            modFunctionCalls.AddArcBP(CfHem, dpP1, FSideHem)
            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(100, modLayerConstants.colUFront, True)

            dpP0.X = -5
            dpP0.Y = FArmDepth.Y
            modLIBGlobals.gsPieceName = "Front"
            modText.DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(ProcName, ex)
        End Try


    End Sub

    '****************************************************************************************************************
    '   BARCELONA styled Dress a rectangle with two pleats 1"exposed
    '****************************************************************************************************************

    Friend Sub Surcote4Back()

        ' Draws two back pieces: a yoke on layer 104, from the neck down to the top of the
        ' armhole, and a pleated back on layer 132 below it. There is no Try block. It relies on
        ' gdFShLth and gdFSideseamLength left by earlier front routines.
        BackFinLength = -modStructures.udtSetting.FinLength

        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)
        ' The neck and shoulder points come from the calculation routines. BustAdj is passed on as
        ' the last routine left it.
        modNecklineCalculations.CalcNeckline()
        modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)

        Depth = modStructures.udtMeas.Cf / 3 * 2
        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        ' Arm depth is two thirds of Cf, with no Armdrop applied.
        BArmDepth.Y = Depth
        BSideWaist.X = -(modLIBGlobals.gdBodyWidth - BWaist)
        CbNeckPt.X = -modLIBGlobals.gdBodyWidth
        ' The centre-back neck is BNeckDepth below Cb: a Cb of 16 and a BNeckDepth of 1 give Y =
        ' 15.
        CbNeckPt.Y = modStructures.udtMeas.Cb - modStructures.udtSetting.BNeckDepth
        CbHem.X = -modLIBGlobals.gdBodyWidth
        CbHem.Y = BackFinLength
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength

        'The Yoke
        Dim SeamPoint, BackNeckPt As modStructures.Point2d
        BackNeckPt.X = modLIBGlobals.gdpBNeckPt.X
        BackNeckPt.Y = modLIBGlobals.gdpBNeckPt.Y
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y
        modCalc.Locate(BackNeckPt, ShoulderPt, modLIBGlobals.gdFShLth, ShoulderPt)

        ' The upper armhole is built by hand. UarmMid is 0.125 in from the shoulder and 0.75 below
        ' it. ArmscyeTop is BChestWidth less 0.25 further in +X, at the height halfway between
        ' shoulder and arm depth plus BChestLevel. A shoulder at 16 and an arm depth at 10 put it
        ' at 13 + BChestLevel.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + modStructures.udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + modStructures.udtSetting.BChestLevel

        ' The yoke seam runs level from centre back at the height of ArmscyeTop.
        SeamPoint.X = CbNeckPt.X
        SeamPoint.Y = ArmscyeTop.Y

        ' The back neckline is drawn with its own layer and colour arguments, and the layer and
        ' colour are then set for the yoke lines.
        modNecklineShapesBack.DrawBackNeckline(CbNeckPt.Y, 104, modLayerConstants.colUBack)

        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        'Bodice Shoulder
        modFunctionCalls.AddLineBP(BackNeckPt, ShoulderPt)

        'the center back pleat exposure
        modMarkings.DrawMarkings(CbNeckPt, SeamPoint)
        ' With a seam allowance, short marks extend the pleat line by SeamAll, upward past the
        ' neck and downward past the seam.
        If modStructures.udtSetting.SeamAll > 0 Then
            dpP0.X = CbNeckPt.X
            dpP0.Y = CbNeckPt.Y + modStructures.udtSetting.SeamAll
            modMarkings.DrawMarkings(CbNeckPt, dpP0)
            dpP0.X = SeamPoint.X
            dpP0.Y = SeamPoint.Y - modStructures.udtSetting.SeamAll
            modMarkings.DrawMarkings(SeamPoint, dpP0)
        End If

        modFunctionCalls.AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        ' The arc length of the yoke armhole goes into gdBArmTop. The back piece later adds its
        ' lower arc to give gdBArmLength.
        modLIBGlobals.gdBArmTop = modCalc.LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        modFunctionCalls.AddLineBP(SeamPoint, ArmscyeTop)

        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = SeamPoint.Y + 2
        modLIBGlobals.gsPieceName = "Yoke Back"
        modText.DrawText(dpP0, 104)

        'The Back
        modLIBGlobals.gActiveCAD.SetLayer(-1, 132)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colYBack)

        ' On the back piece the centre-back edge sits 8 further out than the yoke's, adding fabric
        ' for the pleat; the hem corner moves with it.
        SeamPoint.X = -(modLIBGlobals.gdBodyWidth + 8)
        CbHem.X = SeamPoint.X

        ' LArmMid is 0.25 below ArmscyeTop and is the helper point for the lower armhole arc.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4

        modFunctionCalls.AddLineBP(SeamPoint, ArmscyeTop)
        modFunctionCalls.AddLineBP(SeamPoint, CbHem)

        ' After the flare, BArmDepth is re-placed gdFSideseamLength from the hem, the length saved
        ' by the front routine, so the back side seam matches the front.
        LegLength = modCalc.LINELENGTH(BArmDepth, BSideHem)
        dAngle = modCalc.INCHtoRAD(BArmDepth, BSideHem, modStructures.udtSetting.HemFlare)
        modCalc.LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
        modCalc.Locate(BSideHem, BArmDepth, modLIBGlobals.gdFSideseamLength, BArmDepth)

        modFunctionCalls.AddLineBP(BArmDepth, BSideHem)

        modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        ' The full back armhole length is the yoke arc plus this lower arc.
        modLIBGlobals.gdBArmBot = modCalc.LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        modLIBGlobals.gdBArmLength = modLIBGlobals.gdBArmTop + modLIBGlobals.gdBArmBot

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        modFunctionCalls.AddArcBP(CbHem, dpP1, BSideHem)

        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = SeamPoint.Y - 5
        modLIBGlobals.gsPieceName = "Back"
        modText.DrawText(dpP0, 132)
        If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(104, modLayerConstants.colUBack, True)
        If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(132, modLayerConstants.colYBack, True)
        ' Both layers shift left by HipCir + 10, so a HipCir of 40 gives -50. The yoke layer also
        ' moves up 3. The offset is kept in gdSloperXOffset and gdBackXOffset.
        dpP0.X = -(modStructures.udtMeas.HipCir + 10)
        dpP0.Y = 3
        modMarkings.SeparatePieces(104, dpP0)
        dpP0.X = -(modStructures.udtMeas.HipCir + 10)
        dpP0.Y = 0
        modMarkings.SeparatePieces(132, dpP0)
        modLIBGlobals.gdSloperXOffset = dpP0.X
        modLIBGlobals.gdBackXOffset = dpP0.X

    End Sub

    '****************************************************************************************************************
    '   Used by the Barcelona Dress
    '****************************************************************************************************************


    Friend Sub Surcote4LiningFront()

        Dim dFacWidth As Double
        Dim SeamPoint2 As modStructures.Point2d

        Try

            ' Draws the same facing and lining as Surcote3LiningFront. Its side seam follows
            ' gdFSideseamLength, so Surcote4Front or Surcote3Front runs first.
            modLIBGlobals.gActiveCAD.SetLayer(-1, 129)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
            modDartCalculations.BustCupAdjustment(BustAdj)
            modDartCalculations.GetChest(FChest, BChest)
            modDartCalculations.GetHip(FHip, BHip)
            modDartCalculations.GetWaist(FWaist, BWaist)
            FrontFinLength = -modStructures.udtSetting.FinLength

            Depth = modStructures.udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - modStructures.udtSetting.Armdrop
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = -dFacWidth
            CfHem.Y = FrontFinLength

            modNecklines.DrawNecklineFront(0, FrontFinLength, BustAdj, 129, modLayerConstants.colFacingFront)
            modArmholeCalculations.CalcFrontShoulderPt(NeckPt, ShoulderPt)
            modArmholeCalculations.CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' The facing width is read from the settings and then used for SeamPoint2, the facing
            ' edge and the hem segments.
            dFacWidth = modStructures.udtSetting.FacingWidth

            modCalc.Locate(NeckPt, ShoulderPt, dFacWidth, SeamPoint2)

            modFunctionCalls.AddLineBP(NeckPt, SeamPoint2)

            Dim DartPoint2 As modStructures.Point2d
            DartPoint2.X = -dFacWidth
            DartPoint2.Y = FUDartPoint.Y

            modFunctionCalls.AddLineBP(SeamPoint2, DartPoint2)

            Dim pcHemPt2 As modStructures.Point2d
            pcHemPt2.X = -dFacWidth
            pcHemPt2.Y = FrontFinLength

            modFunctionCalls.AddLineBP(DartPoint2, pcHemPt2)

            dpP0.X = CfHem.X - dFacWidth
            dpP0.Y = CfHem.Y
            modFunctionCalls.AddLineBP(CfHem, dpP0)

            'The Front Lining
            modLIBGlobals.gActiveCAD.SetLayer(-1, 102)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

            modFunctionCalls.AddLineBP(SeamPoint2, DartPoint2)
            modFunctionCalls.AddLineBP(DartPoint2, pcHemPt2)
            modFunctionCalls.AddLineBP(SeamPoint2, ShoulderPt)

            ' The flare is applied before the arm point is moved to the saved side-seam length
            ' from the hem.
            FSideHem.X = FArmDepth.X
            LegLength = modCalc.LINELENGTH(FArmDepth, FSideHem)
            dAngle = modCalc.INCHtoRAD(FArmDepth, FSideHem, modStructures.udtSetting.HemFlare)
            modCalc.LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)

            'Locate the FArm point on the finished sideseam line
            modCalc.Locate(FSideHem, FArmDepth, modLIBGlobals.gdFSideseamLength, FArmDepth)
            modFunctionCalls.AddLineBP(FArmDepth, FSideHem)

            modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' The lining hem arc starts at the facing edge, with its helper point 0.25 further
            ' out.
            dpP0.X = CfHem.X - dFacWidth
            dpP0.Y = CfHem.Y
            dpP1.X = CfHem.X - (dFacWidth + 0.25)
            dpP1.Y = CfHem.Y

            modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)
            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(129, modLayerConstants.colFacingFront, True)
            If modStructures.udtSetting.SeamAll > 0 Then modMarkings.AddSeams(102, modLayerConstants.colUSFront, True)

            dpP0.X = -2
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Facing"
            modText.DrawText(dpP0, 129)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            modLIBGlobals.gsPieceName = "Lining Front"
            modText.DrawText(dpP0, 102)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(ProcName, ex)
        End Try

    End Sub
End Module
