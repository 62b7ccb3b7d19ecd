' modSheathRaglan routines of modSheathRaglan.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On
Imports DevExpress.XtraBars

Partial Module modSheathRaglan

    'RAGGY 2/3 SLEEVE
    Friend Sub SheathPeasantFront()


        ' The whole front construction runs inside this Try, including the closing call to
        ' SheathPeasantBack. An exception from either piece therefore skips the rest of the
        ' drawing and is reported through GeneralError under this method's name.
        Try

            ' These setup calls come before anything below reads the shared neck and shoulder
            ' points or the fin, waist, hip and dart values.
            Call CalcNeckline()
            Call CalcNeckShoulderPoints()

            Call GetExtensions(FExtension, BExtension)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            ' The cap height is added to the sleeve length when the wrist is placed, so types 13
            ' and 14 get a wrist 2 units nearer the neck than other garment types.
            Select Case giGarmentType
                Case 13, 14 'hospital gowns
                    dSleeveCapHeight = 2
                Case Else
                    dSleeveCapHeight = 4
            End Select

            ' A quarter of chest plus ease. A chest of 36 with ease 2 gives FChest = 9.5, the X
            ' distance from centre front to the underarm point.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

            ' Armhole depth is 0.44 of Cb. Cb = 16 gives Depth = 7.04, and with Armdrop 0.5,
            ' FArmDepth.Y = 4.54.
            Depth = (udtMeas.Cb) * 0.44

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            ' The side waist sits 0.75 inside the hip, so FHip = 10 puts it at X = -9.25.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0

            ' Construct pattern lines
            ' *************************************************************
            ' Construct Front Pattern and Neckline
            ' *************************************************************

            Dim CfPt As modStructures.Point2d
            Dim NkPt As modStructures.Point2d
            Dim CFHemPt As modStructures.Point2d

            Dim FBarExt As Double

            ' FBarExt is the width of the centre front extension strip. It also sets the X of the
            ' fold text, the alignment line and the wrist-level line below.
            FBarExt = 2

            ' The hem allowance applies only when seam allowance is on. The extension lines and
            ' the hem guides below are offset from the hem by it.
            If udtSetting.SeamAll > 0 Then
                HemAllowance = udtSetting.HemWidth
            Else
                HemAllowance = 0
            End If

            Call gActiveCAD.SetLayer(-1, 100)
            Call gActiveCAD.SetColor(-1, colUFront)
            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
            ' gdFShLth, the neck-to-shoulder length, is shared state. SheathPeasantBack reuses it,
            ' so the back sleeve line is measured with the front's shoulder length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' CfPt is the neckline at centre front, at Cf less FNeckDepth. CFHemPt lies at the fin
            ' length on the same X = 0 line.
            CfPt.X = 0 : CfPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
            CFHemPt.X = 0 : CFHemPt.Y = FrontFinLength

            ' With zero style offsets, NkPt lies 0.6875 along X from the neck point and 0.8125
            ' above CfPt. The neckline arc and the raglan seam line both end there.
            NkPt.X = gdpFNeckPt.X + 11 / 16 + udtSetting.FNeckWidth ' (0.6875 is 11/16ths)
            NkPt.Y = CfPt.Y + 13 / 16 + udtSetting.FNeckHeight

            ' snip is the origin. Besides the short guide line from it to the neck point, it gives
            ' the direction in which the front wrist edge is first laid out.
            Dim snip As New modStructures.Point2d
            snip.X = 0
            snip.Y = 0
            Call gActiveCAD.SetLayer(-1, 120)
            Call gActiveCAD.SetColor(-1, colUSleeve)
            dpP1.X = gdpFNeckPt.X + 1 / 4 : dpP1.Y = CfPt.Y + 1.75

            ' Drawn on sleeve layer 120 in the sleeve colour set just above.
            Call modFunctionCalls.AddLineBP(snip, gdpFNeckPt)

            ' 4. Find cut guides and double raggy arm
            ' ******** calculate distance for sleeve extensions and tuck-unders
            ' *************************************************************
            ' Get length of double cap arm
            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'calculate the distance for the sleeve extension and tuck-under
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
            ' The top of the wrist lies on the neck-to-shoulder line, at sleeve length plus cap
            ' height plus shoulder length from the neck; 20 + 4 + 5 puts it 29 along. FTopWrist
            ' keeps this point for alignment and for the back piece.
            FTopWrist.X = TopWristPt.X
            FTopWrist.Y = TopWristPt.Y

            ' The bottom of the wrist is first set half the hem circumference from the top, toward
            ' the origin. LinePt then turns it by -gdRAngle about the top. The back uses
            ' +gdRAngle, so the two wrist edges mirror.
            Call Locate(TopWristPt, snip, udtSetting.SleeveHemCir / 2, BottomWristPt)

            Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            gdFinWrist = LINELENGTH(NeckPt, TopWristPt)

            Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)

            ' This replaces the earlier assignment. gdFinWrist ends as the front wrist edge
            ' length, which SheathPeasantBack then adds to.
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt)

            ' P0 extends the wrist edge past its top by FBarExt. A hem circumference of 10 puts it
            ' 5 + 2 = 7 from the bottom point.
            Call Locate(BottomWristPt, TopWristPt, (udtSetting.SleeveHemCir / 2) + FBarExt, P0) 'Cf flap must end at true hip line

            Call modFunctionCalls.AddLineBP(P0, TopWristPt)

            ' Get placement of Side Sleeve.
            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            ' P0 is reused here as the point halfway from the underarm toward the side waist, and
            ' P1 is the same distance toward the wrist. P2 starts at their midpoint and is then
            ' pulled halfway back toward the underarm, so a gap of 4 from FArmDepth shrinks to 2.
            Call Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
            Call Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)

            Call LocateMid(P0, P1, P2)

            LegLength = LINELENGTH(FArmDepth, P2)
            Call Locate(P2, FArmDepth, LegLength / 2, P2)

            Call modFunctionCalls.LocatePtArc(P1, P2, P0, 1 / 4, P3)


            ' The sleeve's underarm curve runs from P1 to P2 through P3 on layer 120. The body's
            ' matching curve is drawn later from P0 to P2 on the front layer.
            Call AddArcBP(P1, P3, P2)

            Call AddLineBP(NkPt, P2)
            ' Last stores the newest entity handle in the shared glEHandle0, which each later Last
            ' call overwrites.
            Call gActiveCAD.Last(glEHandle0)

            Call AddLineBP(BottomWristPt, P1)
            Call gActiveCAD.Last(glEHandle0)
            Call FilledCircleMarking(P1)

            Call gActiveCAD.SetLayer(-1, 100)
            Call gActiveCAD.SetColor(-1, colUFront)

            ' Back on the front layer, this draws the centre front line, then a parallel line
            ' FBarExt to the right. The parallel line runs from SeamAll off the neck point to
            ' HemAllowance off the hem.
            Call DrawCF(CfPt, CFHemPt)

            dpP0.X = CfPt.X + FBarExt : dpP0.Y = CfPt.Y
            Call AddLineBP(CfPt, dpP0)

            dpP0.X = CfPt.X + FBarExt : dpP0.Y = CfPt.Y + udtSetting.SeamAll
            dpP1.X = dpP0.X : dpP1.Y = CFHemPt.Y - HemAllowance
            Call DrawCF(dpP0, dpP1)

            ' The extension line is tagged as a mirror line only when there is no CF box pleat and
            ' Last returned a handle.
            If udtStyle.CFBoxPleat = False Then
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If (bReturnVal = True) Then
                    Call modConvertXData.SetMirrorLineXData(glEHandle0)
                End If
            End If

            dpP0.X = CfPt.X + FBarExt : dpP0.Y = CfPt.Y / 2
            Call modText.DrawPlaceOnFoldText(dpP0, gdRAngle)

            dpP1.X = CFHemPt.X + FBarExt : dpP1.Y = CFHemPt.Y
            ' Draws the hemline across the extension at the fin length. With seam allowance on,
            ' guides follow SeamAll off the neckline and HemAllowance off the hem.
            Call DrawHemline(CFHemPt, dpP1)

            If udtSetting.SeamAll > 0 Then
                dpP0.X = CfPt.X : dpP0.Y = CfPt.Y + udtSetting.SeamAll
                dpP1.X = CfPt.X + FBarExt : dpP1.Y = CfPt.Y + udtSetting.SeamAll
                Call DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = CFHemPt.X : dpP0.Y = CFHemPt.Y - HemAllowance
                dpP1.X = CfPt.X + FBarExt : dpP1.Y = CFHemPt.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
            End If


            dpP1.X = -(1 / 4) : dpP1.Y = CfPt.Y
            ' The neckline arc runs from CfPt through a point 1/4 left of it to NkPt.
            Call modFunctionCalls.AddArcBP(CfPt, dpP1, NkPt)

            Call LocatePtArc(P0, P2, P1, 1 / 4, P4)
            ' The body side of the underarm curve reuses P0, P1 and P2 from the sleeve
            ' construction.
            Call AddArcBP(P0, P4, P2)

            Call AddLineBP(NkPt, P2)
            Call gActiveCAD.Last(glEHandle0)


            ' WaistFit 3 moves the side waist straight under the underarm. The moved point is what
            ' the side seam and the skirt receive.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            Call AddLineBP(FSideWaist, P0)
            Call gActiveCAD.Last(glEHandle0)
            Call FilledCircleMarking(P0)


            ' Draw Front Skirt
            If giGarmentType <> 5 Then
                ' Garment type 5 gets no skirt, and its seam allowances are skipped below as well.
                Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            If udtStyle.Casing = True Then
                Call modSheathHemlineShapes.DrawFrontWaistCasing(FChest)
            End If

            dpP0.X = gdpFShldPt.X + 2 : dpP0.Y = Depth + 2

            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

            If ((giGarmentType <> 5 And udtSetting.SeamAll > 0)) Then
                ' Seam allowance is added to front layer 100 only.
                Call modMarkings.AddSeams(100, colUFront, True)
            End If

            dpP0.X = FBarExt : dpP0.Y = FTopWrist.Y
            dpP1.X = FBarExt : dpP1.Y = 0
            ' AlignPieces on layer 120 is given the neck-to-wrist line and a vertical line at X =
            ' FBarExt, running from wrist level down to Y = 0.
            Call modMarkings.AlignPieces(120, gdpFNeckPt, FTopWrist, dpP0, dpP1)

            dpP0.X = 0 : dpP0.Y = FTopWrist.Y
            dpP1.X = FBarExt : dpP1.Y = FTopWrist.Y
            ' A line across the extension at wrist level; with seam allowance on, a marking
            ' follows SeamAll from it.
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0 : dpP0.Y = FTopWrist.Y + udtSetting.SeamAll
                dpP1.X = FBarExt : dpP1.Y = FTopWrist.Y + udtSetting.SeamAll
                Call modMarkings.DrawMarkings(dpP0, dpP1)
            End If

            dpP0.X = 0 : dpP0.Y = FTopWrist.Y - 3
            dpP1.X = 0 : dpP1.Y = -5
            ' The grainline runs on X = 0 from 3 below wrist level down to Y = -5.
            Call modMarkings.DrawGrainline(dpP0, dpP1)

            ' This call must come after the front, because the back reads gdFShLth, FTopWrist and
            ' gdFinWrist set above.
            Call SheathPeasantBack()


        Catch excError As Exception

            ' ************************************
            ' Error Handler
            ' ************************************

            Dim strProcName As String
            strProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strProcName, excError)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the back bodice and the back sleeve half, joins that half with the front sleeve on
    ''' layer 120, then offsets the back and sleeve pieces. It has no handler of its own, so when
    ''' called from SheathPeasantFront its exceptions reach that method's handler.
    ''' </summary>
    Friend Sub SheathPeasantBack()


        ' ************************************************************
        ' Construct Back Pattern
        ' ************************************************************
        Dim CbpNeckPt As modStructures.Point2d
        Dim NkPt As modStructures.Point2d
        Dim CbHemPt As modStructures.Point2d

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        ' BChest and the cap height are worked out as on the front.
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        Select Case giGarmentType
            Case 13, 14 'hospital gowns
                dSleeveCapHeight = 2
            Case Else
                dSleeveCapHeight = 4
        End Select

        Depth = (udtMeas.Cb) * 0.44

        ' The back is drawn X = -gdBodyWidth from the front, with its centre back line there.
        ' CbpNeckPt sits at Cb less BNeckDepth on that line.
        CbpNeckPt.X = -gdBodyWidth
        CbpNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        CbHemPt.X = -gdBodyWidth
        CbHemPt.Y = BackFinLength

        ' The side waist sits 0.75 inside the back hip, measured from the centre back. gdBodyWidth
        ' 30 and BHip 10 give X = -20.75, and BArmDepth with BChest 9.5 lands at -20.5.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = (Depth) - 2 - udtSetting.Armdrop

        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y

        If udtSetting.SeamAll > 0 Then
            HemAllowance = udtSetting.HemWidth
        Else
            HemAllowance = 0
        End If

        ' Draw Back Pattern
        Call gActiveCAD.SetLayer(-1, 104)
        Call gActiveCAD.SetColor(-1, colUBack)
        ' Draws the CB line with a short marking 1/4 left at the neck. A parallel line then runs
        ' 1/4 to the left, from SeamAll off the neck to HemAllowance off the hem, and is tagged as
        ' a mirror line when there is no CB box pleat.
        Call DrawCB(CbpNeckPt, CbHemPt)

        dpP0.X = CbpNeckPt.X : dpP0.Y = CbpNeckPt.Y
        dpP1.X = CbpNeckPt.X - (1 / 4) : dpP1.Y = CbpNeckPt.Y
        Call DrawMarkings(CbpNeckPt, dpP1)

        ' Draw Centerback Seam
        dpP0.X = CbpNeckPt.X - (1 / 4) : dpP0.Y = CbpNeckPt.Y + udtSetting.SeamAll
        dpP1.X = CbHemPt.X - (1 / 4) : dpP1.Y = CbHemPt.Y - HemAllowance
        Call DrawCB(dpP0, dpP1)
        If udtStyle.CbBoxPleat = False Then
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If (bReturnVal = True) Then
                Call modConvertXData.SetMirrorLineXData(glEHandle0)
            End If
        End If

        ' The fold text sits 1/8 left of the CB line, at half the neck height.
        dpP0.X = CbpNeckPt.X - ((1 / 4) - 1 / 8) : dpP0.Y = CbpNeckPt.Y / 2
        Call modText.DrawPlaceOnFoldText(dpP0, gdRAngle)

        dpP1.X = dpP0.X : dpP1.Y = CbHemPt.Y
        ' The hemline runs from below the fold text to the CB hem.
        Call DrawHemline(dpP1, CbHemPt)

        If udtSetting.SeamAll > 0 Then
            dpP0.X = CbpNeckPt.X : dpP0.Y = CbpNeckPt.Y + udtSetting.SeamAll
            dpP1.X = CbpNeckPt.X - (1 / 4) : dpP1.Y = CbpNeckPt.Y + udtSetting.SeamAll
            Call DrawHemlineSeam(dpP0, dpP1)


            dpP0.X = CbHemPt.X : dpP0.Y = CbHemPt.Y - HemAllowance
            dpP1.X = CbpNeckPt.X - (1 / 4) : dpP1.Y = CbHemPt.Y - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
        End If


        ' The back neckline is a straight run from CB to the neck width, then an arc to NeckPt;
        ' gdBNeckLength adds the two. With BNeckWidth 0 and gdBodyWidth 30, the run ends at X =
        ' -29.5 and is 0.5 long.
        dpP1.X = -(gdBodyWidth - 1 / 2) + udtSetting.BNeckWidth
        dpP1.Y = CbpNeckPt.Y

        Call AddLineBP(CbpNeckPt, dpP1)
        LegLength = LINELENGTH(CbpNeckPt, dpP1)

        dpP0.X = -(gdBodyWidth - 1 / 2) + udtSetting.BNeckWidth
        dpP0.Y = CbpNeckPt.Y + udtSetting.BNeckHeight

        dpP1.X = -(gdBodyWidth - 3 / 4) + udtSetting.BNeckWidth
        dpP1.Y = CbpNeckPt.Y + udtSetting.BNeckHeight
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt) + LegLength
        ' BMidNeck splits the arc. The first half stays on back layer 104, and the second goes on
        ' layer 119 with the sleeve.
        Call LocateMidArc(dpP0, dpP1, NeckPt, BMidNeck)
        Call LocatePtArc(dpP0, dpP1, NeckPt, 1 / 4, P0)
        Call AddArcBP(dpP0, P0, BMidNeck)

        Call gActiveCAD.SetLayer(-1, 119)
        Call gActiveCAD.SetColor(-1, colSleeve)

        dpP0.X = -(gdBodyWidth - 1 / 2) + udtSetting.BNeckWidth
        dpP0.Y = CbpNeckPt.Y + udtSetting.BNeckHeight

        dpP1.X = -(gdBodyWidth - 3 / 4) + udtSetting.BNeckWidth
        dpP1.Y = CbpNeckPt.Y + udtSetting.BNeckHeight
        Call LocatePtArc(NeckPt, dpP1, dpP0, 1 / 4, P0)
        Call AddArcBP(BMidNeck, P0, NeckPt)



        ' Construct sleeve lines and cut guides
        ' ********calculate distance for sleeve and skirt extensions and tuck-unders
        ' *************************************************************

        ' 4. get top of wrist level!
        Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)

        ' After the wrist is placed, ShoulderPt is reset to the point the front shoulder length
        ' from the neck. The bottom wrist point is first set toward it, then turned by +gdRAngle.
        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)

        Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)

        ' gdFinWrist becomes front edge plus back edge plus 1/2, so two edges of 5 give 10.5.
        gdFinWrist = gdFinWrist + LINELENGTH(TopWristPt, BottomWristPt) + 1 / 2

        '5. Place pts for sleeve cap shape and cap height line!
        LegLength = LINELENGTH(BArmDepth, BSideWaist)

        ' This is the same underarm construction as on the front, using the back armhole and side
        ' waist.
        Call Locate(BArmDepth, BSideWaist, LegLength / 2, P0)

        Call Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)

        Call LocateMid(P0, P1, P2)

        LegLength = LINELENGTH(BArmDepth, P2)

        Call Locate(P2, BArmDepth, LegLength / 2, P2)
        Call LocatePtArc(P1, P2, P0, 1 / 4, P3)

        Call AddArcBP(P1, P3, P2)
        Call modFunctionCalls.AddLineBP(BottomWristPt, P1)
        FilledCircleMarking(P1)

        ' Draw horizontal line on Back Sleeve
        Call AddLineBP(BMidNeck, P2)
        ' The line from BMidNeck to P2 goes on layer 119 here and again on layer 104 below, so the
        ' sleeve half and the back each get it.
        Call gActiveCAD.Last(glEHandle0)

        ' get mark spacing! (P7/P8 and P10/P11)
        Dim lenTW As Double
        Dim P7 As modStructures.Point2d, P8 As modStructures.Point2d, P9 As modStructures.Point2d, P10 As modStructures.Point2d
        ' Marks on the wrist edge: P7 is a quarter along from the bottom and P8 is 1/2 nearer the
        ' bottom. P9 and P10 lie 1 and 1.5 beyond P7 toward the top, and the placket branches
        ' below may overwrite P8 and P9.
        lenTW = LINELENGTH(TopWristPt, BottomWristPt)
        Call Locate(BottomWristPt, TopWristPt, lenTW / 4, P7)
        Call Locate(BottomWristPt, TopWristPt, lenTW / 4 - 1 / 2, P8)
        Call Locate(P7, TopWristPt, 1, P9)
        Call Locate(P7, TopWristPt, 1.5, P10)

        '8. place button pts! (P11/P12/P13)
        Select Case udtStyleText.SleevePlacket
            ' Tailored draws a slit perpendicular from P7, 6.5 long when ProgramFlag is 1 and 4.5
            ' otherwise. Bias Bound, and cuff style 2, draw a slit 3 long with legs to points 1/8
            ' either side of P7. Cuff 0 adds nothing, and other cuffs get ease markings at P7, P8,
            ' P9 and P10.
            Case "Tailored"
                Dim tailoredDartLen As Double
                Select Case udtGlobal.ProgramFlag
                    Case 1
                        tailoredDartLen = 6.5
                    Case Else
                        tailoredDartLen = 4.5
                End Select
                Call Locate(P7, TopWristPt, tailoredDartLen, P9)
                Call LinePt(P7, P9, tailoredDartLen, gdRAngle, P9)
                Call DrawDartLeg(P7, P9)
            Case "Bias Bound"
                Call Locate(P7, TopWristPt, 3, P9)
                Call LinePt(P7, P9, 3, gdRAngle, P9)
                Call Locate(P7, BottomWristPt, 1 / 8, P8)
                Call DrawDartLeg(P9, P8)
                FilledEaseCircleMarking(P8)
                Call Locate(P7, BottomWristPt, -(1 / 8), P8)
                Call DrawDartLeg(P9, P8)
                Call DrawDartLeg(P7, P9)
            Case Else
                Select Case udtStyle.SleeveCuff
                    Case 0
                    Case 2
                        Call Locate(P7, TopWristPt, 3, P9)
                        Call LinePt(P7, P9, 3, gdRAngle, P9)
                        Call Locate(P7, BottomWristPt, 1 / 8, P8)
                        Call DrawDartLeg(P9, P8)
                        FilledEaseCircleMarking(P8)
                        Call Locate(P7, BottomWristPt, -(1 / 8), P8)
                        Call DrawDartLeg(P9, P8)
                        Call DrawDartLeg(P7, P9)
                    Case Else
                        FilledEaseCircleMarking(P7)
                        EaseCircleMarking(P9)
                        EaseRectangleMarking(P8)
                        EaseRectangleMarking(P10)
                End Select
        End Select

        Call gActiveCAD.SetLayer(-1, 104)
        Call gActiveCAD.SetColor(-1, colUBack)

        Call LocatePtArc(P0, P2, P1, 1 / 4, P4)
        ' The body side of the back underarm curve, drawn on back layer 104.
        Call AddArcBP(P0, P4, P2)

        ' Draw Horizontal Line on Back Pattern
        Call AddLineBP(BMidNeck, P2)
        Call gActiveCAD.Last(glEHandle0)

        If udtStyle.WaistFit = 3 Then
            ' As on the front, WaistFit 3 straightens the side seam, and the skirt receives the
            ' moved waist point.
            BSideWaist.X = BArmDepth.X
        End If

        Call AddLineBP(BSideWaist, P0)
        Call gActiveCAD.Last(glEHandle0)
        Call FilledCircleMarking(P0)

        If giGarmentType <> 5 Then
            Call modSheathSkirts.DrawSheathBackSkirt(BSideWaist, BHip)
        End If

        If udtStyle.Casing = True Then
            Call modSheathHemlineShapes.DrawBackWaistCasing(BChest)
        End If

        ' Assign new pattern piece(s) to pattern layers.
        Call modMarkings.AlignPieces(119, gdpBNeckPt, TopWristPt, FTopWrist, New modStructures.Point2d)

        dpP0.X = -1 : dpP0.Y = 0

        ' Draw Sleeve Piece on separate layer.
        ' Set slash color, annotations, and add seam allowance to sleeve pattern
        gsPieceName = "Sleeve"
        Call modText.DrawText(dpP0, 119)

        ' Moves the back sleeve half to layer 120 beside the front sleeve half, so the seam
        ' allowance added next treats them as one sleeve layer.
        Call modMarkings.ChangeLayers(119, 120, colUSleeve)


        ' Draw Back Piece on separate layer.
        ' Set slash color and annotations.
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbpNeckPt.Y / 2
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)


        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            ' Seam allowance is added to the back and sleeve layers only when the type is not 5
            ' and SeamAll is positive.
            Call modMarkings.AddSeams(104, colUBack, True)
        End If
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(120, colUSleeve, True)
        End If

        ' Offset front pieces from back.
        dpP0.X = -FHip : dpP0.Y = 0
        ' dpP0 is read back after each SeparatePieces call and kept as that piece's X offset. FHip
        ' = 10 asks for -10 on the back and 20 on the sleeve, which is also raised 10.
        Call modMarkings.SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        dpP0.X = FHip * 2 : dpP0.Y = 10
        Call modMarkings.SeparatePieces(120, dpP0)
        gdSleeveSloperXOffset = dpP0.X

    End Sub

End Module
