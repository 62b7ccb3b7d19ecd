''' <summary>
''' Builds flat pattern outlines for jackets, coats, capes, shrugs, ponchos and similar garments.
''' Points are computed from the measurement, setting and style records, then passed as lines, arcs
''' and markings to the shared drawing helpers. Most styles have a front routine that picks a layer,
''' draws the front and then calls its back routine, and some also call extra pieces such as a hood,
''' side panel, belt or waistband; each back piece is moved aside with SeparatePieces. Front and
''' back share the module-level points and lengths and globals such as gdFShLth, gdFSideseamLength
''' and gdFHemline, so a back routine reads whatever the preceding front call left there. Centre
''' front sits at X 0 with the front extending into negative X, the back centre sits at
''' -gdBodyWidth, and hem levels sit at negative Y taken from the negated finished length.
''' </summary>
Module modJacketStyles
    ''' <summary>
    ''' Upper and lower front dart points, filled by GetFrontDartPoint in the routines that call it
    ''' and then used as the apex for drawing dart legs.
    ''' </summary>
    Private FUDartPoint, FLDartPoint As modStructures.Point2d
    Private CbNeckPt As modStructures.Point2d
    Private CfNeckPt As modStructures.Point2d
    Private TopWristPt As modStructures.Point2d
    Private BottomWristPt As modStructures.Point2d
    Private FTopWrist As modStructures.Point2d
    Private FMidNeck As modStructures.Point2d
    Private BMidNeck As modStructures.Point2d
    ''' <summary>
    ''' Hem levels kept as negated finished lengths, so a hem lies below the Y 0 waist line. Several
    ''' back routines read these after the front routine has set them.
    ''' </summary>
    Private FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength As Double
    Private FCenterHem, BSideHem As modStructures.Point2d
    Private FSideHem As modStructures.Point2d
    Private BArmDepth, FSideWaist, BSideWaist As modStructures.Point2d
    ''' <summary>
    ''' YokeDepth is the Y of a yoke seam. CbWaist is the vertical offset that PanelJacketBack
    ''' subtracts from its back armhole points.
    ''' </summary>
    Private YokeDepth, CbWaist As Double
    Private ArmscyeTop As modStructures.Point2d
    Private ArmscyeBottom As modStructures.Point2d
    Private ShoulderRight, ShoulderLeft, NeckPt, BNeckPt, ShoulderPt, LArmMid As modStructures.Point2d
    Private UarmMid As modStructures.Point2d
    ''' <summary>
    ''' Angle returned by CalcAngle for the side bust dart; zero means no dart rotation. Routines
    ''' that do not assign it pass on whatever an earlier call left.
    ''' </summary>
    Private SideDartAngle As Double
    Private SideDartCenter, SideDartPt As modStructures.Point2d
    Private SideTop, SideBottom As modStructures.Point2d
    Private WaistLeftDart As modStructures.Point2d
    Private WaistRightDart As modStructures.Point2d
    Private BCenterHem As modStructures.Point2d
    ''' <summary>
    ''' BustAdj is filled only by BustCupAdjustment. Routines that skip that call use the value left
    ''' by an earlier style, or 0 before any call. FExtension and BExtension come from
    ''' GetExtensions.
    ''' </summary>
    Private BustAdj, FExtension, BExtension As Double
    ''' <summary>
    ''' Scratch points reused for almost every line, arc, label and offset. Each block reassigns the
    ''' coordinates it needs before the call, so a value is only meaningful right after it is set.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As modStructures.Point2d
    Private FChest, BChest, Depth, HemAllowance As Double
    Private BWaist, FWaist As Double
    Private LegLength As Double
    Private P0, P1, P2, P3, P4 As modStructures.Point2d
    Private FHip, BHip As Double
    ''' <summary>
    ''' Hem flare angle in radians, produced from a flare distance by INCHtoRAD and applied to the
    ''' front side hem.
    ''' </summary>
    Private dAngle As Double
    Private FArmDepth As modStructures.Point2d
    ''' <summary>
    ''' Layer number and colour filled by GetLayer. Routines pass them on to skirt and
    ''' separate-piece helpers so those helpers draw on the currently chosen layer.
    ''' </summary>
    Private iLayerNum As Integer
    Private colLayerColor As System.Drawing.Color
    Friend Sub BoxJacketFront()
        Try
            ' Layer index 1 is chosen before any front geometry, so lines added by the helpers
            ' below go to the front layer.
            GetLayer(iLayerNum, colLayerColor, 1)
            GetExtensions(FExtension, BExtension)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)

            HemAllowance = udtSetting.HemWidth

            FrontFinLength = -udtSetting.FinLength
            ' Depth is computed in two steps. The Cf term cancels, so Depth always ends as Cb/2 −
            ' 0.625; for example, Cb 16 gives 7.375 whatever Cf is.
            Depth = udtMeas.Cf / 3 * 2
            Depth = Depth - ((Depth + 1) - udtMeas.Cb / 2 - 3 / 8)

            ' Underarm point sits the front chest width left of centre front and Armdrop below
            ' Depth, lifted by 0.5. For example, Depth 7.375 with Armdrop 1 gives Y 6.875.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop + 0.5
            ' A zero angle tells the neckline helper not to rotate anything for a side dart, since
            ' this boxy front has none.
            SideDartAngle = 0.0#
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            ' Neck and shoulder points are copied field by field from the globals after the
            ' neckline is drawn. Later edits to NeckPt and ShoulderPt therefore do not change the
            ' globals.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            DrawBustPt()

            ' When a shoulder length is set, the tip is first lifted 0.25. Locate then re-places
            ' it at -ShoulderLength along the line toward NeckPt.
            If udtSetting.ShoulderLength > 0.0# Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' The finished front shoulder length is kept in gdFShLth; other back routines later
            ' use it to size the back shoulder.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Draw Shoulder
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            'Draw Armhole
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop, LArmMid)
            ' The side seam drops straight down from the underarm point to the hem level, so
            ' FSideWaist here is really the side hem corner.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FrontFinLength
            AddLineBP(FArmDepth, FSideWaist)

            ' A centre front extension or tummy adjustment replaces the straight hem with an arc.
            ' The arc starts CfExtension below the hem at centre front and passes a point 0.25 to
            ' its left at the same height, so it leaves centre front horizontally before curving
            ' to the side corner.
            If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                dpP0.X = 0.0#
                dpP0.Y = FrontFinLength - udtSetting.CfExtension

                dpP1.X = -0.25
                dpP1.Y = FrontFinLength - udtSetting.CfExtension

                AddArcBP(dpP0, dpP1, FSideWaist)
            Else
                Select Case udtStyle.HemShape
                    ' The pointed hem starts 3 left of centre front; the 0-to-3 span is not part
                    ' of this hem line.
                    Case 6 'Pointed
                        dpP0.X = -3.0#
                        dpP0.Y = FrontFinLength
                        AddLineBP(dpP0, FSideWaist)

                    Case Else
                        Select Case udtStyle.UClosure
                            Case 11 'Apron Wrap
                                ' The apron wrap hem runs from the front extension at waist level
                                ' down to a point DartPtHorz left of centre and FrontHemDepth
                                ' below the hem. A second line joins that point back to the side
                                ' hem corner.
                                dpP0.X = FExtension
                                dpP0.Y = 0.0

                                dpP1.X = -udtSetting.DartPtHorz
                                dpP1.Y = FrontFinLength - udtSetting.FrontHemDepth

                                AddLineBP(dpP0, dpP1)
                                AddLineBP(FSideWaist, dpP1)

                            Case Else
                                dpP0.X = 0.0#
                                dpP0.Y = FrontFinLength

                                DrawHemline(dpP0, FSideWaist)
                        End Select
                End Select
            End If
            ' The recorded hem length is measured from whatever start point dpP0 holds after the
            ' branch above, plus the extra held in gdFHemlineExt. In the apron wrap case dpP0 is
            ' the extension point at the waist.
            gdFHemline = LINELENGTH(dpP0, FSideWaist) + gdFHemlineExt

            ' The piece label is placed 2 right of the shoulder tip and 2 above Depth.
            dpP0.X = ShoulderPt.X + 2.0#
            dpP0.Y = Depth + 2.0#
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then
                ' Hem turn-up lines are drawn only for a non-pointed hem and a neckline style
                ' other than 29. One line runs HemWidth below the hem from centre front to SeamAll
                ' beyond the side seam; a short vertical closes it at that side.
                If udtStyle.HemShape <> 6 And udtStyle.FNeckline <> 29 Then
                    dpP0.X = 0.0#
                    dpP0.Y = FrontFinLength - udtSetting.HemWidth
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FSideWaist.X - udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
                ' Seam allowances are added to everything on the front layer 100 only after the
                ' hem turn-up lines exist.
                AddSeams(100, colUFront, True)
            End If

            ' The back is drawn inside this Try, so an exception there is caught here and reported
            ' under this routine's name.
            BoxJacketBack()

        Catch ex As Exception
            ' GetCurrentMethod returns the routine whose body holds this line, so errors from
            ' called helpers are reported as BoxJacketFront.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the box jacket back, starting from its own chest, hip and Depth values rather than the
    ''' front's. It has no Try of its own, so failures surface in the caller.
    ''' </summary>
    Friend Sub BoxJacketBack()
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        HemAllowance = udtSetting.HemWidth
        BackFinLength = -udtSetting.FinLength
        Depth = udtMeas.Cf / 3 * 2
        Depth = Depth - ((Depth + 1) - udtMeas.Cb / 2 - 3 / 8)
        ' The back underarm is measured from centre back at -gdBodyWidth. For example, gdBodyWidth
        ' 30 and BChest 9.5 give X -20.5.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop + 0.5
        DrawNecklineBack(BackFinLength, 104, colUBack)

        ' The back layer index 2 is chosen after DrawNecklineBack, which receives layer 104 and
        ' its colour directly.
        GetLayer(iLayerNum, colLayerColor, 2)
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        dpP1.X = BArmDepth.X
        dpP1.Y = BackFinLength
        AddLineBP(BArmDepth, dpP1)

        Select Case udtStyle.CbBackStyle
            ' Back style 2 starts the hem 1 in from centre back; with gdBodyWidth 30 the hem runs
            ' from X -29 instead of -30.
            Case 2
                dpP0.X = -(gdBodyWidth - 1)
                dpP0.Y = BackFinLength
                dpP1.X = BArmDepth.X
                dpP1.Y = BackFinLength
                DrawHemline(dpP0, dpP1)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = BArmDepth.X
                dpP1.Y = BackFinLength
                DrawHemline(dpP0, dpP1)
        End Select
        ' The hem length uses the start point of whichever case ran, so style 2 records a hem 1
        ' shorter, plus the gdBHemlineExt extra.
        gdBHemline = LINELENGTH(dpP0, dpP1) + gdBHemlineExt
        ' The kick pleat is drawn only when the style asks for one, and it hangs from the same
        ' back hem level.
        If udtStyle.BKickPleat Then DrawBackKickPleat(BackFinLength)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0.0# Then
            ' The turn-up line runs HemWidth below the hem from centre back to SeamAll beyond the
            ' side seam, mirroring the front's allowance on the positive side.
            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength - udtSetting.HemWidth
            dpP1.X = BArmDepth.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BArmDepth.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength
            dpP1.X = BArmDepth.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            AddSeams(104, colUBack, True)
        End If

        '****add separate pieces
        GetSeparatePiecesBackOffset(dpP0)
        ' GetSeparatePiecesBackOffset fills dpP0 with a shift, and SeparatePieces moves everything
        ' on layer 104 by it so the back no longer overlaps the front.
        SeparatePieces(104, dpP0)
    End Sub
    Friend Sub Cape()
        Try
            Dim arm_depth As Double
            GetLayer(iLayerNum, colLayerColor, 1)
            FrontFinLength = -udtSetting.FinLength
            ' The cape uses a shallower depth, two thirds of Cf less 2; Cf 18 gives 10.
            Depth = udtMeas.Cf / 3 * 2 - 2
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 0.5
            ' The cape's armhole point is pushed out by a quarter of the chest width plus 0.5. For
            ' example, chest 36 with ease 4 gives FChest 10.5 and arm_depth 13.625.
            arm_depth = FChest + FChest / 4 + 0.5
            SideDartAngle = 0
            HemAllowance = udtSetting.HemWidth
            ' *** Front
            FArmDepth.X = -arm_depth
            FArmDepth.Y = Depth
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            ' A single arc through the neck and shoulder points runs out to FArmDepth, so the cape
            ' shoulder and armhole are one curve.
            AddArcBP(gdpFNeckPt, gdpFShldPt, FArmDepth)
            dpP1.X = -(arm_depth + 3)
            dpP1.Y = FrontFinLength
            ' The side hem corner is set 0.5 along the line from a point 3 beyond arm_depth at hem
            ' level toward FArmDepth, giving a flared side seam.
            Locate(dpP1, FArmDepth, 0.5, FSideHem)
            AddLineBP(FArmDepth, FSideHem)
            FCenterHem.X = 0.0#
            FCenterHem.Y = FrontFinLength
            dpP1.X = -3.0#
            dpP1.Y = FrontFinLength
            ' The hem curves from the side corner through X -3 to centre front at the same hem
            ' level.
            DrawHemlineCurve(FSideHem, dpP1, FCenterHem)
            dpP0.X = -(arm_depth - 4)
            dpP0.Y = 4.5
            dpP1.X = -(arm_depth - 4)
            dpP1.Y = -3.0#
            DrawMarkings(dpP0, dpP1)
            If udtSetting.SeamAll > 0.0# Then
                ' With seam allowance on, the flared hem allowance is drawn from the side seam
                ' line before AddSeams processes the front layer.
                DrawFlaredFrontHemline(FArmDepth, FSideHem, FCenterHem)
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = -(arm_depth - 2)
            dpP0.Y = Depth
            gsPieceName = "Cape Front"
            DrawStyleText(dpP0, 100)

            ' *** Back
            DrawNecklineBack(FrontFinLength, 104, colUBack)
            ' The back reuses FrontFinLength, so both cape halves end at the same hem level.
            GetLayer(iLayerNum, colLayerColor, 2)
            ' The back armhole point mirrors the front about the centre back; with gdBodyWidth 30
            ' and arm_depth 13.625 it lands at X -16.375.
            BArmDepth.X = -(gdBodyWidth - (arm_depth + 0))
            BArmDepth.Y = Depth
            AddArcBP(gdpBNeckPt, gdpBShldPt, BArmDepth)
            dpP1.X = -(gdBodyWidth - (arm_depth + 3))
            dpP1.Y = FrontFinLength
            Locate(dpP1, BArmDepth, 0.5, BSideHem)
            AddLineBP(BArmDepth, BSideHem)
            BCenterHem.X = -gdBodyWidth
            BCenterHem.Y = FrontFinLength
            dpP1.X = -(gdBodyWidth - 3)
            dpP1.Y = FrontFinLength
            DrawHemlineCurve(BSideHem, dpP1, BCenterHem)
            ' A kick pleat is added to the cape back when the style has one, at the shared hem
            ' level.
            If udtStyle.BKickPleat Then DrawBackKickPleat(FrontFinLength)
            If udtSetting.SeamAll > 0.0# Then
                DrawFlaredBackHemline(BArmDepth, BSideHem, BCenterHem)
                AddSeams(104, colUBack, True)
            End If
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Depth
            gsPieceName = "Cape Back"
            DrawText(dpP0, 104)
            ' The cape back is moved aside with the same offset helper the other backs use.
            GetSeparatePiecesBackOffset(dpP0)
            SeparatePieces(104, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub PanelJacketFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            ' Panel jacket depth is Cf − Cb/3 − 1.75; for example, Cf 17 and Cb 15 give 10.25.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1.75
            ' The wider of hip plus ease and chest plus ease sets the front width, so the panels
            ' clear the larger of the two. For example, hip 40 + 2 beats chest 36 + 4, giving
            ' 10.5.
            If udtMeas.HipCir + udtSetting.HipEase > udtMeas.ChestCir + udtSetting.ChestEase Then
                FChest = (udtMeas.HipCir + udtSetting.HipEase) / 4
            Else
                FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            End If
            FArmDepth.X = -FChest
            ' BustAdj is not recomputed here; the doubled value is whatever an earlier
            ' BustCupAdjustment left, or 0.
            FArmDepth.Y = Depth - udtSetting.Armdrop + BustAdj * 2.0#

            FrontFinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.HemWidth
            SideDartAngle = 0.0#
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            If udtSetting.ShoulderLength > 0.0# Then
                ' A shoulder length setting moves the global gdpFShldPt itself, then lifts it by
                ' half that length (length 1 raises it 0.5), so later readers of the global see
                ' the adjusted shoulder.
                Locate(gdpFShldPt, gdpFNeckPt, -udtSetting.ShoulderLength, gdpFShldPt)
                gdpFShldPt.Y = gdpFShldPt.Y + udtSetting.ShoulderLength / 2.0#
            End If

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The armhole guide point sits 0.125 right of and 0.75 below the shoulder tip.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' The armhole panel corner sits halfway between the shoulder height and the underarm
            ' height, shifted by FChestLevel. For example, shoulder Y 16 and underarm Y 8 give 12
            ' before the shift.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2.0# + udtSetting.FChestLevel

            AddLineBP(ShoulderPt, gdpFNeckPt)
            gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            ' The top armhole arc length is kept in gdFArmTop; the under-arm panel adds its own
            ' lower arc to it.
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            'Draw Armhole
            Dim FArmPoint As modStructures.Point2d
            ' A copy of the panel corner is taken before later steps; it is handed to the back and
            ' the under-arm panel so they start their seams from the same point.
            FArmPoint.X = ArmscyeTop.X
            FArmPoint.Y = ArmscyeTop.Y
            FilledRectangleMarking(ArmscyeTop)
            ' The front panel's side edge above the waist is an arc from 0.25 right of the corner
            ' at waist level, through a point just below the corner, up to the corner.
            dpP1.X = FArmPoint.X + 0.05
            dpP1.Y = FArmPoint.Y - 0.25
            dpP2.X = FArmPoint.X + 0.25
            dpP2.Y = 0.0#
            AddArcBP(dpP2, dpP1, ArmscyeTop)

            ' Below the waist the edge curves from that waist point to 0.5 left of the corner at
            ' hem level, kicking the panel out slightly toward the hem.
            dpP0.X = ArmscyeTop.X + 0.25
            dpP0.Y = 0.0#
            dpP1.X = ArmscyeTop.X - 0.51
            dpP1.Y = FrontFinLength + 0.25
            dpP2.X = ArmscyeTop.X - 0.5
            dpP2.Y = FrontFinLength
            AddArcBP(dpP0, dpP1, dpP2)
            If udtStyle.HemShape = 6 Then
                dpP0.X = -3.0#
                dpP0.Y = FrontFinLength
                dpP1.X = ArmscyeTop.X - 0.5
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
            Else
                dpP0.X = 0.0#
                dpP0.Y = FrontFinLength
                dpP1.X = ArmscyeTop.X - 0.5
                dpP1.Y = FrontFinLength
                DrawHemline(dpP0, dpP1)
            End If
            ' The front hem length is recorded without any extension term; the under-arm panel
            ' later adds half of its own hem to it.
            gdFHemline = LINELENGTH(dpP0, dpP1)

            If udtSetting.SeamAll > 0.0# Then
                If udtStyle.HemShape <> 6 Then
                    ' The turn-up lines start SeamAll beyond the panel's hem corner and run
                    ' HemWidth below the hem back to centre front.
                    dpP0.X = ArmscyeTop.X - 0.5 - udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = ArmscyeTop.X - 0.5 - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = 0.0#
                    dpP0.Y = FrontFinLength - udtSetting.HemWidth
                    dpP1.X = ArmscyeTop.X - 0.5 - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
                AddSeams(100, colUFront, True)
            End If

            ' The label is centred halfway between centre front and the panel corner.
            dpP0.X = ArmscyeTop.X / 2.0#
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' The back is drawn inside this Try with the front panel corner passed by value.
            PanelJacketBack(FArmPoint)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub PanelJacketBack(FArmPoint As modStructures.Point2d)
        Depth = udtMeas.Cf / 3 * 2
        ' CbWaist is two thirds of Cf plus 1 minus half of Cb. With Cf 18 and Cb 16, Depth is 12
        ' and CbWaist is 5.
        CbWaist = Depth + 1.0 - udtMeas.Cb / 2.0#
        BackFinLength = -udtSetting.FinLength

        If udtMeas.HipCir + udtSetting.HipEase > udtMeas.ChestCir + udtSetting.ChestEase Then
            BChest = (udtMeas.HipCir + udtSetting.HipEase) / 4.0#
        Else
            BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4.0#
        End If

        BArmDepth.X = -(gdBodyWidth - BChest)
        ' Depth minus CbWaist reduces to Cb/2 − 1 whatever Cf is, so with Cb 16 and Armdrop 1 the
        ' back underarm sits at Y 6.
        BArmDepth.Y = Depth - CbWaist - udtSetting.Armdrop

        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop - CbWaist

        ArmscyeTop.X = UarmMid.X - 0.01
        ' The back panel corner lies 0.4 of the way from the shoulder height down to Depth, then
        ' gets the same level, Armdrop and CbWaist shifts as the guide point above.
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.4 + udtSetting.BChestLevel - udtSetting.Armdrop - CbWaist
        Dim BArmPoint As modStructures.Point2d
        BArmPoint.X = ArmscyeTop.X
        BArmPoint.Y = ArmscyeTop.Y

        DrawNecklineBack(BackFinLength, 104, colUBack)
        GetLayer(iLayerNum, colLayerColor, 2)

        CalcBackShoulderDarts()
        ' A plain shoulder line is drawn when the back shoulder difference is under 0.25 or the
        ' neckline style is 4. Otherwise the shoulder is split around a dart whose legs meet at
        ' gdpBShoulderDtPt and which is then trued.
        If gdBShldDiff < 0.25 Or udtStyle.FNeckline = 4 Then
            AddLineBP(gdpBNeckPt, gdpBShldPt)
        Else
            AddLineBP(gdpBNeckPt, gdpLeftBackDt)
            DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
            DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
            AddLineBP(gdpBShldPt, gdpRightBackDt)
            TrueBackShoulderDart()
        End If

        AddArcBP(gdpBShldPt, UarmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(gdpBShldPt, UarmMid, ArmscyeTop)
        FilledCircleMarking(BArmPoint)
        dpP1.X = BArmPoint.X - 1.25
        dpP1.Y = 0.25
        dpP2.X = BArmPoint.X - 1.25
        dpP2.Y = 0.0#
        ' The back panel edge mirrors the front: an arc from the corner down to 1.25 left of it at
        ' waist level, then a curve to the hem directly below the corner.
        AddArcBP(BArmPoint, dpP1, dpP2)

        dpP0.X = BArmPoint.X - 1.25
        dpP0.Y = 0.0#
        dpP1.X = BArmPoint.X
        dpP1.Y = BackFinLength + 0.25
        dpP2.X = BArmPoint.X
        dpP2.Y = BackFinLength
        AddArcBP(dpP2, dpP1, dpP0)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = BArmPoint.X
        dpP1.Y = BackFinLength
        DrawHemline(dpP0, dpP1)
        ' The back hem length runs from centre back to the panel's hem corner.
        gdBHemline = LINELENGTH(dpP0, dpP1)

        If udtSetting.SeamAll > 0.0# Then
            dpP0.X = BArmPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength
            dpP1.X = BArmPoint.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength - udtSetting.HemWidth
            dpP1.X = BArmPoint.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            AddSeams(104, colUBack, True)
        End If

        If udtStyle.BKickPleat Then DrawBackKickPleat(BackFinLength)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' The back is shifted by the corner X less the chest ease before the under-arm panel is
        ' drawn with both panel corners.
        dpP0.X = BArmPoint.X - udtSetting.ChestEase
        dpP0.Y = 0.0
        SeparatePieces(104, dpP0)

        '*** Draw a middle panel to go in front of the side panel & in back of the front panel.

        PanelJacketUnderArmPanel(FArmPoint, BArmPoint)
    End Sub
    ''' <summary>
    ''' Draws the side panel that fills the gap between the front and back panels. It reads the
    ''' module-level FArmDepth and BArmDepth left by the two panel routines, so it must run after
    ''' both.
    ''' </summary>
    Friend Sub PanelJacketUnderArmPanel(FArmPoint As modStructures.Point2d, BArmPoint As modStructures.Point2d)
        Dim Radius As Double

        FrontFinLength = -udtSetting.FinLength

        If udtMeas.HipCir + udtSetting.HipEase > udtMeas.ChestCir + udtSetting.ChestEase Then
            FChest = (udtMeas.HipCir + udtSetting.HipEase) / 4.0#
        Else
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4.0#
        End If

        ' Layer index 7 is used so the side panel's lines stay apart from the front and back.
        GetLayer(iLayerNum, colLayerColor, 7)
        dpP1.X = FArmPoint.X - 0.05
        dpP1.Y = FArmPoint.Y - 0.25
        ' The lower front armhole arc runs from the front panel corner to the underarm point. Its
        ' length is kept in gdFArmBot.
        AddArcBP(FArmPoint, dpP1, FArmDepth)
        gdFArmBot = LENGTHOFARC(FArmPoint, dpP1, FArmDepth)
        gdBArmLength = gdFArmTop + gdFArmBot

        FilledRectangleMarking(FArmPoint)
        dpP1.X = FArmPoint.X - 0.25
        dpP1.Y = 0.0#
        AddLineBP(FArmPoint, dpP1)

        ' The panel's front edge mirrors the front panel's side edge: from 0.25 left of the corner
        ' at waist level down to 0.5 right of the corner at hem level.
        dpP0.X = FArmPoint.X - 0.25
        dpP0.Y = 0.0#
        dpP1.X = FArmPoint.X + 0.51
        dpP1.Y = FrontFinLength + 0.25
        dpP2.X = FArmPoint.X + 0.5
        dpP2.Y = FrontFinLength
        AddArcBP(dpP2, dpP1, dpP0)

        '*** Back
        Radius = FArmDepth.X - BArmDepth.X
        ' The back panel corner and back underarm are shifted right by the gap between the two
        ' underarm points, so the back armhole meets the front underarm. For example, front X
        ' -10.5 and back X -19.5 give a shift of 9.
        BArmDepth.X = BArmDepth.X + Radius
        BArmPoint.X = BArmPoint.X + Radius

        dpP1.X = FArmDepth.X - 0.25
        dpP1.Y = FArmDepth.Y
        AddArcBP(BArmPoint, dpP1, FArmDepth)
        ' The total back armhole length is the back panel routine's upper arc plus this lower arc.
        gdBArmBot = LENGTHOFARC(BArmPoint, dpP1, FArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(BArmPoint)
        dpP1.X = BArmPoint.X - 0.76
        dpP1.Y = 0.25
        ' BArmDepth is now reused as the waist point 0.75 left of the shifted back corner; after
        ' this line it no longer holds the underarm point.
        BArmDepth.X = BArmPoint.X - 0.75
        BArmDepth.Y = 0.0#
        AddArcBP(BArmPoint, dpP1, BArmDepth)

        FilledCircleMarking(BArmPoint)
        dpP0.X = BArmPoint.X - 0.75
        dpP0.Y = 0.0#
        dpP1.X = BArmPoint.X - 1.0
        dpP1.Y = FrontFinLength

        ' The back edge of the panel runs from that waist point to 1 left of the corner at hem
        ' level.
        AddLineBP(dpP0, dpP1)

        dpP0.X = FArmPoint.X + 0.5
        dpP0.Y = FrontFinLength
        dpP1.X = BArmPoint.X - 1.0
        dpP1.Y = FrontFinLength
        DrawHemline(dpP0, dpP1)
        ' LegLength holds the side panel's hem width, measured between the two hem corners.
        LegLength = LINELENGTH(dpP0, dpP1)

        dpP1.X = FArmDepth.X
        dpP1.Y = FArmDepth.Y - 0.25
        ' A notch is drawn 0.25 below the underarm point so the panel can be matched to the
        ' sleeve.
        DrawNotch(FArmDepth, dpP1)

        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y - 1.0
        dpP1.X = FArmDepth.X
        dpP1.Y = FrontFinLength + 2.0#
        ' The grainline runs down the underarm line from 1 below the underarm point to 2 above the
        ' hem.
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0.0# Then
            dpP0.X = FArmPoint.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = FArmPoint.X + 0.5 + udtSetting.SeamAll
            dpP1.Y = FrontFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BArmPoint.X - 1.0 - udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = BArmPoint.X - 1.0 - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = FArmPoint.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = FrontFinLength - udtSetting.HemWidth
            dpP1.X = BArmPoint.X - 1.0 - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            AddSeams(102, colUSFront, True)
        End If

        ' Half of the side panel hem is added to each of the front and back hem totals, so the two
        ' totals cover the whole garment hem.
        gdFHemline = gdFHemline + LegLength / 2.0#
        gdBHemline = gdBHemline + LegLength / 2.0#

        dpP0.X = BArmPoint.X + 1.0
        dpP0.Y = FArmDepth.Y - 2.0#
        gsPieceName = "Side Panel"
        DrawText(dpP0, 102)

        ' The side panel is moved left by 4 plus half the chest ease.
        dpP0.X = -(4.0 + udtSetting.ChestEase / 2.0)
        dpP0.Y = 0.0
        SeparatePieces(102, dpP0)
    End Sub
    Friend Sub ShrugFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            ' The neckline and neck/shoulder points are computed fresh with no bust adjustment,
            ' since the shrug front does not call DrawNecklineFront.
            CalcNeckline()
            CalcNeckShoulderPoints(0.0#)

            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4.0#
            Depth = udtMeas.Cf / 3 * 2

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The neck point is moved NeckWidth along the neck-to-shoulder line, widening the
            ' neckline before anything is drawn from it.
            Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)
            Dim Sleeve, SleeveLength, Length As Double
            ' Half the sleeve hem circumference is the depth of the sleeve end; for example,
            ' circumference 12 gives 6.
            Sleeve = udtSetting.SleeveHemCir / 2.0

            ' An unset sleeve length is replaced with the default inside udtSetting itself.
            ' ShrugBack reads udtSetting.SleeveLength without checking it, so the front must run
            ' first.
            If udtSetting.SleeveLength = 0.0 Then
                udtSetting.SleeveLength = udtDefault.SleeveWristLen
            End If

            SleeveLength = udtSetting.SleeveLength
            ' Length, a quarter of the neck point's height, is the Y where the body side meets the
            ' front edge curve.
            Length = NeckPt.Y / 4.0#

            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y - 0.25
            dpP2.X = -FChest
            dpP2.Y = Length
            ' The front edge curves from the widened neck point, through a point 0.25 below it, to
            ' the body side at -FChest.
            AddArcBP(NeckPt, dpP1, dpP2)
            ' The overarm runs horizontally from the neck point for the shoulder length plus the
            ' sleeve length.
            dpP1.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP1.Y = NeckPt.Y
            AddLineBP(NeckPt, dpP1)
            dpP0.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP0.Y = NeckPt.Y
            dpP1.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP1.Y = NeckPt.Y - Sleeve
            AddLineBP(dpP0, dpP1)

            dpP0.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP0.Y = NeckPt.Y - Sleeve
            ' The underarm line runs back toward the body to 4 plus the sleeve depth beyond the
            ' chest width.
            dpP1.X = -(FChest + 4.0# + Sleeve)
            dpP1.Y = NeckPt.Y - Sleeve
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(FChest + 4.0# + Sleeve)
            dpP0.Y = NeckPt.Y - Sleeve
            dpP1.X = -FChest
            dpP1.Y = Length + 0.25
            dpP1.X = -(FChest + 4.0# + Sleeve - 0.25)
            dpP1.Y = NeckPt.Y - Sleeve
            dpP2.X = -FChest
            dpP2.Y = Length
            ' The underarm curve joins the body side at height Length to the underarm line; its
            ' middle point is 0.25 in from the underarm end.
            AddArcBP(dpP2, dpP1, dpP0)
            If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)
            dpP0.X = -8.0#
            dpP0.Y = gdpBNeckPt.Y - 4.0#
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' The back is drawn inside this Try and shares NeckPt, ShoulderPt and FChest through
            ' the module fields.
            ShrugBack()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub ShrugBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        CalcNeckline()
        CalcNeckShoulderPoints(0.0#)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        Dim Sleeve, SleeveLength, Length, Size As Double

        Length = NeckPt.Y / 4.0#
        Sleeve = udtSetting.SleeveHemCir / 2.0
        SleeveLength = udtSetting.SleeveLength
        ' The back neck point is widened by NeckWidth in the same way as the front.
        Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)
        Size = NeckPt.Y - NeckPt.Y
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - Size
        dpP0.X = -gdBodyWidth
        dpP0.Y = Length
        dpP1.X = -gdBodyWidth
        ' The centre back neck sits BNeckDepth below CbNeckPt, and the centre back line runs down
        ' from it to height Length.
        dpP1.Y = CbNeckPt.Y - udtSetting.BNeckDepth
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = CbNeckPt.Y - udtSetting.BNeckDepth
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = CbNeckPt.Y - udtSetting.BNeckDepth
        ' The back neck curve leaves centre back horizontally, through a point 0.5 in, and ends at
        ' the widened neck point.
        AddArcBP(dpP0, dpP1, NeckPt)

        ' The back sleeve mirrors the front, extending into positive X from the neck point by
        ' shoulder length plus sleeve length.
        dpP1.X = NeckPt.X + (udtMeas.ShLth + SleeveLength)
        dpP1.Y = NeckPt.Y
        AddLineBP(NeckPt, dpP1)
        dpP0.X = NeckPt.X + (udtMeas.ShLth + SleeveLength)
        dpP0.Y = NeckPt.Y
        dpP1.X = NeckPt.X + (udtMeas.ShLth + SleeveLength)
        dpP1.Y = NeckPt.Y - Sleeve
        AddLineBP(dpP0, dpP1)
        dpP0.X = NeckPt.X + (udtMeas.ShLth + SleeveLength)
        dpP0.Y = NeckPt.Y - Sleeve
        ' The underarm end mirrors the front's, measured from centre back using the front's
        ' FChest.
        dpP1.X = -(gdBodyWidth - (FChest + 4.0# + Sleeve))
        dpP1.Y = NeckPt.Y - Sleeve
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - (FChest + 4.0# + Sleeve))
        dpP0.Y = NeckPt.Y - Sleeve
        dpP1.X = -(gdBodyWidth - (FChest + 4.0# + Sleeve - 0.25))
        dpP1.Y = NeckPt.Y - Sleeve
        dpP2.X = -(gdBodyWidth - FChest)
        dpP2.Y = Length
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(gdBodyWidth - FChest)
        dpP0.Y = Length
        dpP1.X = -gdBodyWidth
        dpP1.Y = Length
        ' The back closes with a horizontal line at height Length from the body side to centre
        ' back.
        AddLineBP(dpP0, dpP1)
        If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = NeckPt.Y - 4.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        ' The back moves left by the body width plus the full overarm length plus 3.
        dpP0.X = -(gdBodyWidth + (udtMeas.ShLth + SleeveLength + 3.0))
        dpP0.Y = 0.0#
        SeparatePieces(104, dpP0)
    End Sub
    Friend Sub OverlapShrugFront()
        Try
            Dim Length, Sleeve, SleeveLength As Double

            GetLayer(iLayerNum, colLayerColor, 1)
            CalcNeckline()
            CalcNeckShoulderPoints(0.0#)

            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4.0#
            Depth = udtMeas.Cf / 3 * 2

            Sleeve = udtSetting.SleeveHemCir / 2.0

            If udtSetting.SleeveLength = 0.0 Then
                udtSetting.SleeveLength = udtDefault.SleeveWristLen
            End If

            SleeveLength = udtSetting.SleeveLength

            Length = gdpFNeckPt.Y / 4.0#

            Dim Offset As Double
            ' Closure style 1 gives a 2 overlap and style 2 a 4 overlap; any other style leaves
            ' Offset at 0.
            Select Case udtStyle.UClosure
                Case 1
                    'Overlap
                    Offset = 2.0
                Case 2
                    Offset = 4.0
            End Select

            CfNeckPt.X = 0.0#
            ' The centre front neck point is FNeckDepth below Cf, raised by twice BustAdj.
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2.0#)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            dpP0.X = 0.0#
            dpP0.Y = CfNeckPt.Y
            dpP1.X = 0.0#
            dpP1.Y = CfNeckPt.Y - 5.0#
            DrawMarkings(dpP0, dpP1)
            dpP0.X = 0.0#
            dpP0.Y = CfNeckPt.Y
            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y
            dpP2.X = NeckPt.X + 0.6875
            dpP2.Y = CfNeckPt.Y + 0.8125
            ' The neck curve leaves centre front horizontally through a point 0.25 left and ends
            ' at the neck point; its length is kept in gdFNeckLength.
            AddArcBP(dpP0, dpP1, NeckPt)
            gdFNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)
            dpP0.X = 0.0#
            dpP0.Y = CfNeckPt.Y
            ' The overlap starts with a slanted line from the centre front neck to Offset right of
            ' centre and 0.75 lower.
            dpP1.X = Offset
            dpP1.Y = CfNeckPt.Y - 0.75
            AddLineBP(dpP0, dpP1)

            dpP0.X = Offset
            dpP0.Y = CfNeckPt.Y - 0.75
            dpP1.X = -(FChest - 0.25)
            dpP1.Y = Length
            dpP2.X = -FChest
            dpP2.Y = Length
            ' The front edge curves from the overlap point down to the body side at height Length.
            AddArcBP(dpP0, dpP1, dpP2)

            dpP1.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP1.Y = NeckPt.Y
            AddLineBP(NeckPt, dpP1)
            dpP0.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP0.Y = NeckPt.Y
            dpP1.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP1.Y = NeckPt.Y - Sleeve
            AddLineBP(dpP0, dpP1)
            dpP0.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP0.Y = NeckPt.Y - Sleeve
            dpP1.X = -(FChest + 4.0# + Sleeve)
            dpP1.Y = NeckPt.Y - Sleeve
            AddLineBP(dpP0, dpP1)
            dpP0.X = -(FChest + 4.0# + Sleeve)
            dpP0.Y = NeckPt.Y - Sleeve
            dpP1.X = -FChest
            dpP1.Y = Length + 0.25
            dpP1.X = -(FChest + 4.0# + Sleeve - 0.25)
            dpP1.Y = NeckPt.Y - Sleeve
            dpP2.X = -FChest
            dpP2.Y = Length
            AddArcBP(dpP2, dpP1, dpP0)
            If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)
            dpP0.X = -8.0#
            dpP0.Y = gdpBNeckPt.Y - 4.0#
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' The overlap shrug uses the same back as the plain shrug.
            ShrugBack()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub YokedSwingCoatFront()
        Try
            HemAllowance = udtSetting.HemWidth

            FrontFinLength = -udtSetting.FinLength
            ' The back hem level is set equal to the front before it is used below as the front
            ' side hem height.
            BackFinLength = FrontFinLength

            GetLayer(iLayerNum, colLayerColor, 1)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2
            ' Chest, waist and hip come from the shared helpers, and the sheath side bust dart
            ' routine fills the side dart points and the front underarm.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' The dart angle is the angle at SideDartPt between the dart's top and bottom legs.
            SideDartAngle = CalcAngle(SideDartPt, SideTop, SideBottom)
            ' The underarm is raised by twice BustAdj after the dart is calculated, so the bust
            ' adjustment does not change the dart geometry.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2.0#)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' The lower armhole start point sits halfway between the shoulder and the raised
            ' underarm, shifted by FChestLevel.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2.0# + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The shoulder dart point is half the shoulder length plus ShoulderDartPos from the
            ' neck. For example, shoulder 5 and position 0.25 give 2.75.
            LegLength = LegLength / 2.0# + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' Each LinePt call keeps a point's distance from SideDartPt and is given
            ' SideDartAngle. ArmscyeBottom, LArmMid and FArmDepth are re-placed this way, closing
            ' the side dart into the armhole.
            LegLength = LINELENGTH(SideDartPt, ArmscyeTop)
            LinePt(SideDartPt, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(SideDartPt, LArmMid)
            LinePt(SideDartPt, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(SideDartPt, FArmDepth)
            LinePt(SideDartPt, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            Select Case udtStyle.FDarts
                ' For a true shoulder dart, the armhole top takes the re-placed bottom point, and
                ' the upper armhole and shoulder points are re-placed the same way. The shoulder
                ' dart's second leg point goes into ShoulderLeft.
                Case 4 'True Shoulder
                    ArmscyeTop.X = ArmscyeBottom.X
                    ArmscyeTop.Y = ArmscyeBottom.Y
                    LegLength = LINELENGTH(SideDartPt, UarmMid)
                    LinePt(SideDartPt, UarmMid, LegLength, SideDartAngle, UarmMid)
                    LegLength = LINELENGTH(SideDartPt, ShoulderPt)
                    LinePt(SideDartPt, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
                    LegLength = LINELENGTH(SideDartPt, ShoulderRight)
                    LinePt(SideDartPt, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
                ' The one-dart and raglan styles re-place the upper armhole points, and also the
                ' neck point unless the neckline style is 4.
                Case 6, 7  'One dart and Raglan
                    ArmscyeTop.X = ArmscyeBottom.X
                    ArmscyeTop.Y = ArmscyeBottom.Y
                    LegLength = LINELENGTH(SideDartPt, UarmMid)
                    LinePt(SideDartPt, UarmMid, LegLength, SideDartAngle, UarmMid)
                    LegLength = LINELENGTH(SideDartPt, ShoulderPt)
                    LinePt(SideDartPt, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

                    If udtStyle.FNeckline <> 4 Then
                        LegLength = LINELENGTH(SideDartPt, NeckPt)
                        LinePt(SideDartPt, NeckPt, LegLength, SideDartAngle, NeckPt)
                    End If

            End Select

            DrawBustPt()

            Select Case udtStyle.FDarts
                Case 4 'True shoulder
                    AddLineBP(NeckPt, ShoulderRight)
                    AddLineBP(ShoulderLeft, ShoulderPt)
                Case 5 'Corner
                    If udtStyle.FNeckline = 8 Then
                        ' With a corner dart and neckline style 8, the shoulder starts from
                        ' gdpDrapedFNeckPt instead of NeckPt.
                        AddLineBP(gdpDrapedFNeckPt, ShoulderPt)
                    Else
                        AddLineBP(NeckPt, ShoulderPt)
                    End If
                Case 6, 7 'One dart and Raglan
                    AddLineBP(NeckPt, ShoulderPt)
            End Select

            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
            ' The full front armhole length is the upper arc plus the lower arc.
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)

            Select Case udtStyle.FDarts
                Case 4 'True shoulder dart
                    ' TrueDartEnd is given the dart legs, their neighbouring point, the side dart
                    ' point and the dart apex before both legs are drawn to the apex.
                    TrueDartEnd(ShoulderRight, ShoulderLeft, NeckPt, SideDartPt, FUDartPoint)
                    DrawDartLeg(ShoulderRight, FUDartPoint)
                    DrawDartLeg(ShoulderLeft, FUDartPoint)
                Case 5 'Corner dart
                    TrueDartEnd(ArmscyeTop, ArmscyeBottom, FArmDepth, SideDartPt, FUDartPoint)
                    DrawDartLeg(ArmscyeTop, FUDartPoint)
                    DrawDartLeg(ArmscyeBottom, FUDartPoint)
            End Select

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            FSideHem.X = FArmDepth.X
            FSideHem.Y = BackFinLength

            ' The side seam is swung outward by the HemFlare distance: INCHtoRAD converts that
            ' distance at the hem into an angle about the underarm, and LinePt applies it with a
            ' minus sign.
            dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)
            LegLength = LINELENGTH(FArmDepth, FSideHem)
            LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
            AddLineBP(FArmDepth, FSideHem)
            ' The side seam length is taken again after the flare, replacing the straight
            ' waist-based length from above.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
            dpP0.X = 0.0#
            dpP0.Y = BackFinLength - udtSetting.CfExtension
            dpP1.X = -0.25
            dpP1.Y = BackFinLength - udtSetting.CfExtension

            ' The hem curves from CfExtension below the hem at centre front, through a point 0.25
            ' left, to the flared side corner.
            DrawHemlineCurve(dpP0, dpP1, FSideHem)

            dpP0.X = -3.0#
            dpP0.Y = Depth + 2.0#
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0.0# Then
                DrawSheathFlaredFrontHemline(FArmDepth, FSideHem, FrontFinLength)
                AddSeams(100, colUFront, True)
            End If
            ' The back is drawn inside this Try and reads gdFShLth and gdFSideseamLength set here.
            YokedSwingCoatBack()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub YokedSwingCoatBack()
        Dim FSideSkirtCurve, BSideSkirtCurve As Double
        ' The skirt length helper refills both hem levels and the side curve depths, replacing the
        ' values set by the front routine.
        GetSkirtFinLength(FrontFinLength, BackFinLength, FSideSkirtCurve, BSideSkirtCurve)

        GetChest(FChest, BChest)
        GetHip(FHip, BHip)

        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        ' The back uses half of Cb as its depth, independent of the front's two-thirds-of-Cf
        ' value.
        Depth = udtMeas.Cb / 2.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y


        ' The back shoulder is cut to the front shoulder length, so the shoulder seams match.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        ' The yoke seam lies BYokeDepth below the back armhole top.
        YokeDepth = ArmscyeTop.Y - udtSetting.BYokeDepth

        ' CalcBackArmDepth is given the front side seam length so the back underarm can be placed
        ' to match it.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        GetExtensions(FExtension, BExtension)
        ArmscyeYokeBack(BNeckPt, ShoulderPt, UarmMid, ArmscyeTop, YokeDepth)

        ' These locals hide the module fields of the same names, so the module-level points are
        ' left unchanged by this routine.
        Dim ShoulderRight, WaistRightDart, WaistLeftDart As modStructures.Point2d

        ShoulderRight.X = -gdBodyWidth
        ShoulderRight.Y = YokeDepth

        WaistRightDart.X = -gdBodyWidth
        WaistRightDart.Y = BackFinLength - udtSetting.CbExtension

        WaistLeftDart.X = -gdBodyWidth
        WaistLeftDart.Y = YokeDepth

        GetLayer(iLayerNum, colLayerColor, 2)

        ' The centre back below the yoke is drawn from the yoke seam at centre back down to the
        ' back hem.
        DrawAlternateCenterBack(WaistLeftDart, BackFinLength, BExtension, 104, colUBack)
        ' The back underarm is set to the front underarm's height, so the side seams start level.
        BArmDepth.Y = FArmDepth.Y
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y

        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = WaistLeftDart.Y
        ' The yoke seam curves from the armhole top to centre back, passing 0.25 in from centre
        ' back at yoke height.
        AddArcBP(ArmscyeTop, dpP1, WaistLeftDart)
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        ' gdBArmBot covers only the lower back armhole below the yoke, and gdBArmLength adds the
        ' upper part stored in gdBArmTop.
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(ArmscyeTop)

        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        ' The skirt portion is drawn from the side underarm point using the current layer number
        ' and colour.
        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Seams are added to the back layer only when the garment type is not 5 and a seam
        ' allowance is set.
        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)

        '****add separate pieces
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        ' The offset used to move the back is kept in gdBackXOffset for other code that places
        ' pieces relative to it.
        gdBackXOffset = dpP0.X
    End Sub
    Friend Sub BoleroJacketFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            ' A zero finished length puts the hem at the waist line, so the bolero ends at Y 0.
            FrontFinLength = 0.0#

            Depth = udtMeas.Cf / 3 * 2

            ' As in the box jacket, the Cf term cancels and Depth becomes Cb/2 − 0.625.
            Depth = Depth - ((Depth + 1.0) - udtMeas.Cb / 2.0# - 0.375)
            SideDartPt.X = -udtSetting.DartPtHorz
            ' SideDartPt sets the height where the front edge turns: 2.75 above Cf less
            ' DartPtVert.
            SideDartPt.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            ' The underarm point is Armdrop along the line from the chest point at Depth toward
            ' the hip point at the hem level, then raised 0.5.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            FArmDepth.Y = FArmDepth.Y + 0.5
            CalcNeckShoulderPoints(0.0#)

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            dpP0.X = -0.5
            dpP0.Y = SideDartPt.Y
            ' The front edge arc runs from the neck point to 0.5 left of centre front at the turn
            ' height; its middle point is 1 from that end toward the neck and moved 0.25 right.
            Locate(dpP0, gdpFNeckPt, 1.0#, dpP1)
            dpP1.X = dpP1.X + 0.25
            AddArcBP(gdpFNeckPt, dpP1, dpP0)

            AddLineBP(gdpFNeckPt, ShoulderPt)

            gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop, LArmMid)
            ' The side seam ends 1 right of the underarm at the waist, narrowing the bolero toward
            ' the waist.
            FSideWaist.X = FArmDepth.X + 1.0
            FSideWaist.Y = 0.0#
            AddLineBP(FArmDepth, FSideWaist)
            dpP0.X = -0.5
            dpP0.Y = SideDartPt.Y
            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y
            ' The lower front edge curves from the turn point down to the side waist through a
            ' point 0.25 right of that corner, giving the cutaway front.
            AddArcBP(dpP0, dpP1, FSideWaist)
            ' The side seam length is passed to the back so the back side seam can be made the
            ' same length.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP0.X = -4.0#
            dpP0.Y = ShoulderPt.Y - 3.0#
            dpP1.X = -4.0#
            dpP1.Y = 4.0#
            DrawGrainline(dpP0, dpP1)

            dpP0.X = ShoulderPt.X + 2.0#
            dpP0.Y = Depth + 2.0#
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)

            ' The back is drawn inside this Try.
            BoleroJacketBack(gdFSideseamLength)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The parameter hides the global of the same name, so this routine reads the value passed in
    ''' from the front.
    ''' </summary>
    Friend Sub BoleroJacketBack(gdFSideseamLength As Double)
        GetLayer(iLayerNum, colLayerColor, 2)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BackFinLength = 0.0#

        Depth = udtMeas.Cf / 3 * 2

        Depth = Depth - ((Depth + 1.0) - udtMeas.Cb / 2.0# - 0.375)
        CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The back shoulder is cut to the front shoulder length recorded in gdFShLth.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#

        DrawNecklineBack(0.0#, 104, colUBack)
        GetLayer(iLayerNum, colLayerColor, 2)

        AddLineBP(BNeckPt, ShoulderPt)
        ' The back side waist sits 1 right of the back underarm. The underarm is then moved along
        ' that line to exactly the front side seam length from the waist.
        BSideWaist.X = BArmDepth.X - 1.0
        BSideWaist.Y = 0.0#
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        ' With the hem at the waist, the bottom is a straight line from centre back to the side
        ' waist.
        AddLineBP(dpP0, BSideWaist)

        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = Depth + 2.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)

        '****add separate pieces
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X
    End Sub
    Friend Sub HoodedCoverupFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            CalcNeckline()
            CalcNeckShoulderPoints(0.0#)

            Depth = udtMeas.Cf / 3 * 2
            FrontFinLength = -udtSetting.FinLength

            ' Hip and chest quarters each get 3 extra for the loose cover-up.
            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4.0# + 3.0
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4.0# + 3.0

            Dim vertical, horizontal As Double

            ' vertical is half the neck point's height and sets the armhole depth. horizontal is
            ' the shoulder width; for example, FChest 13 and NeckWidth 2 give 8.5.
            vertical = gdpFNeckPt.Y / 2.0#
            horizontal = FChest - 2.5 - udtSetting.NeckWidth

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            dpP0.X = 0.0#
            ' The centre front line runs from SeamAll above a third of Cf down to SeamAll below
            ' the hem.
            dpP0.Y = udtMeas.Cf / 3.0# + udtSetting.SeamAll
            dpP1.X = 0.0#
            dpP1.Y = FrontFinLength - udtSetting.SeamAll

            DrawCF(dpP0, dpP1)
            dpP0.X = -0.125
            dpP0.Y = 1.0

            DrawPlaceOnFoldText(dpP0, gdRAngle)
            dpP1.X = -2.0#
            dpP1.Y = udtMeas.Cf / 3.0#

            AddLineBP(NeckPt, dpP1)
            ' The front neck edge is a straight line from the neck point to 2 left of centre front
            ' at a third of Cf. Its length is kept for the hood.
            gdFNeckLength = LINELENGTH(NeckPt, dpP1)
            ' A triangle marks where the neck edge meets the short horizontal step back to centre
            ' front.
            DrawTriangleMarking(dpP1)
            dpP0.X = -2.0#
            dpP0.Y = udtMeas.Cf / 3.0#
            dpP1.X = 0.0#
            dpP1.Y = udtMeas.Cf / 3.0#
            AddLineBP(dpP0, dpP1)

            dpP1.X = NeckPt.X - horizontal
            dpP1.Y = NeckPt.Y
            ' The shoulder runs horizontally from the neck point by horizontal.
            AddLineBP(NeckPt, dpP1)
            CircleMarking(NeckPt)

            dpP0.X = NeckPt.X - horizontal
            dpP0.Y = NeckPt.Y
            dpP1.X = NeckPt.X - horizontal
            dpP1.Y = NeckPt.Y - vertical
            AddLineBP(dpP0, dpP1)
            ' The armhole is a straight vertical of length vertical, recorded as the full front
            ' armhole length.
            gdFArmLength = LINELENGTH(dpP0, dpP1)

            dpP0.X = NeckPt.X - horizontal
            dpP0.Y = NeckPt.Y - vertical
            dpP1.X = NeckPt.X - horizontal
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = NeckPt.X - horizontal
            dpP0.Y = FrontFinLength
            dpP1.X = 0.0#
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)
            ' The hem runs from the side back to centre front, and its length is kept in
            ' gdFHemline.
            gdFHemline = LINELENGTH(dpP0, dpP1)

            dpP1.X = NeckPt.X - horizontal
            dpP1.Y = NeckPt.Y - vertical
            FilledRectangleMarking(dpP1)
            dpP0.X = -8.0#
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)

            ' The back runs before the hood because the hood reads the back neck length set there,
            ' along with the front neck length set above.
            HoodedCoverupBack()
            CoverUpHood()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub HoodedCoverupBack()
        GetLayer(iLayerNum, colLayerColor, 2)

        NeckPt.X = gdpBNeckPt.X
        ' The back neck point takes the front neck height, so both shoulders lie on the same
        ' horizontal.
        NeckPt.Y = gdpFNeckPt.Y
        Dim horizontal As Double
        ShoulderPt.X = NeckPt.X + horizontal
        ShoulderPt.Y = NeckPt.Y

        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4.0# + 3.0
        BHip = NeckPt.X + horizontal
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4.0# + 3.0

        ' The armhole depth is half the front neck height, matching the front's vertical.
        BArmDepth.Y = gdpFNeckPt.Y / 2.0#

        BackFinLength = -udtSetting.FinLength
        ' The back shoulder width follows the front formula with the back chest quarter.
        horizontal = BChest - 2.5 - udtSetting.NeckWidth
        Dim B_dtl_catch_pt As modStructures.Point2d
        B_dtl_catch_pt.X = -gdBodyWidth
        B_dtl_catch_pt.Y = NeckPt.Y - 1.0
        ' The centre back is drawn from 1 below the neck height down to the back hem.
        DrawAlternateCenterBack(B_dtl_catch_pt, BackFinLength, BExtension, 104, colUBack)

        dpP0.X = -gdBodyWidth
        dpP0.Y = NeckPt.Y - 1.0
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = NeckPt.Y - 1.0
        ' The back neck curve leaves centre back horizontally, passing 0.5 in, and ends at the
        ' neck point. Its length feeds the hood.
        AddArcBP(dpP0, dpP1, NeckPt)
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)

        dpP1.X = NeckPt.X + horizontal
        dpP1.Y = NeckPt.Y
        AddLineBP(NeckPt, dpP1)

        dpP0.X = NeckPt.X + horizontal
        dpP0.Y = NeckPt.Y
        dpP1.X = NeckPt.X + horizontal
        dpP1.Y = NeckPt.Y - BArmDepth.Y
        AddLineBP(dpP0, dpP1)

        ' The back armhole length is the straight vertical from the shoulder end.
        gdBArmLength = LINELENGTH(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = NeckPt.X + horizontal
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)
        gdBHemline = LINELENGTH(dpP0, dpP1)

        dpP0.X = NeckPt.X + horizontal
        dpP0.Y = NeckPt.Y - BArmDepth.Y
        dpP1.X = NeckPt.X + horizontal
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)

        dpP1.X = NeckPt.X + horizontal
        dpP1.Y = NeckPt.Y - BArmDepth.Y
        FilledCircleMarking(dpP1)

        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)

        '****add separate pieces
        dpP0.X = -(12.0# + Math.Abs(BChest - FHip))
        ' The back moves left by 12 plus the gap between the back chest and front hip quarters.
        dpP0.Y = 0.0#
        SeparatePieces(104, dpP0)
    End Sub
    Friend Sub CoverUpHood()
        Dim B_collar_mid_length, total_B_neck_height As Double
        ' The hood is drawn straight onto layer 116 through gActiveCAD instead of GetLayer.
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' The hood uses fixed sizes: 12 tall at the back and 10 to the centre front line.
        total_B_neck_height = 12.0#
        B_collar_mid_length = 10.0#

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = -0.5
        dpP1.Y = total_B_neck_height / 2.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = gdBNeckLength
        dpP1.Y = 0.0#
        ' The back neck length is laid out from the origin at -30 degrees to give P0, the end of
        ' the hood's back neck seam.
        LinePt(dpP0, dpP1, gdBNeckLength, DEG2RAD(-30), P0)
        Locate(dpP0, P0, 0.25, dpP1)
        dpP1.X = dpP1.X + 0.1
        ' The seam arc's middle point is 0.25 from the start toward P0, nudged 0.1 right.
        AddArcBP(dpP0, dpP1, P0)

        CircleMarking(P0)

        dpP1.X = B_collar_mid_length - 4.0
        dpP1.Y = P0.Y - gdFNeckLength
        ' The front neck length is laid from P0 toward a point 6 along and that length lower,
        ' ending at P1, the front end of the neck seam.
        Locate(P0, dpP1, gdFNeckLength, P1)
        AddLineBP(P0, P1)
        DrawTriangleMarking(P1)

        dpP0.X = B_collar_mid_length
        dpP0.Y = P1.Y
        dpP1.X = B_collar_mid_length
        dpP1.Y = total_B_neck_height
        ' The centre front line rises from P1's height to the top of the hood at X 10.
        DrawCF(dpP0, dpP1)
        dpP0.X = B_collar_mid_length
        dpP0.Y = total_B_neck_height
        dpP1.X = B_collar_mid_length / 2.0#
        dpP1.Y = total_B_neck_height

        AddLineBP(dpP0, dpP1)
        dpP0.X = B_collar_mid_length / 2.0#
        dpP0.Y = total_B_neck_height
        dpP1.X = B_collar_mid_length / 2.0# - 0.25
        dpP1.Y = total_B_neck_height
        dpP2.X = -0.5
        dpP2.Y = total_B_neck_height / 2.0#
        ' The crown curves from the middle of the top edge, leaving it horizontally, down to the
        ' back point 0.5 left of the origin at half height.
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = B_collar_mid_length
        dpP0.Y = total_B_neck_height
        ' A 1-wide strip beyond the centre front line is closed by the lines below, from the top
        ' down to P1's height and back to P1.
        dpP1.X = B_collar_mid_length + 1.0#
        dpP1.Y = total_B_neck_height
        AddLineBP(dpP0, dpP1)

        dpP0.X = B_collar_mid_length + 1.0#
        dpP0.Y = total_B_neck_height
        dpP1.X = B_collar_mid_length + 1.0#
        dpP1.Y = P1.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = B_collar_mid_length + 1.0#
        dpP0.Y = P1.Y
        AddLineBP(P1, dpP0)

        dpP0.X = 4.0
        dpP0.Y = total_B_neck_height / 2.0#
        gsPieceName = "Hood"
        DrawText(dpP0, 116)
        If udtSetting.SeamAll > 0.0# Then AddSeams(116, colUCollar, True)

        '****add separate pieces
        dpP0.X = -(gdBodyWidth * 2.5)
        ' The hood is moved 2.5 body widths left and 6 up.
        dpP0.Y = 6.0#
        SeparatePieces(116, dpP0)
    End Sub
    Friend Sub WarmUpFront()
        Try
            ' Casing style 1 sets a casing width of 2 plus the waistband width; any other style
            ' clears it to 0 before the skirt parts are drawn.
            If udtStyle.CasingStyle = 1 Then
                udtSetting.CasingWidth = 2.0# + udtSetting.WaistbandWidth
            Else
                udtSetting.CasingWidth = 0.0#
            End If

            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4.0# 'must be calculated with out dart insertion
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2

            FArmDepth.X = -FChest
            ' The raglan underarm is 2 below Depth less Armdrop.
            FArmDepth.Y = Depth - 2.0 - udtSetting.Armdrop
            ' The side waist is 0.75 inside the hip quarter.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0.0#

            CfNeckPt.X = 0.0#
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2.0#)

            CalcNeckline()
            CalcNeckShoulderPoints(0.0#)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            GetExtensions(FExtension, BExtension)
            ' SideDartAngle is not assigned in this routine, so the centre front is drawn with
            ' whatever angle the module field already holds.
            DrawCenterFront(SideDartAngle, FrontFinLength - udtSetting.CfExtension, FExtension, 100, colUFront)

            ' The raglan seam meets the neckline at FMidNeck, 0.6875 right of the neck point and
            ' 0.8125 above the centre front neck, shifted by FNeckWidth and FNeckHeight.
            FMidNeck.X = gdpFNeckPt.X + 0.6875 + udtSetting.FNeckWidth
            FMidNeck.Y = CfNeckPt.Y + 0.8125 + udtSetting.FNeckHeight

            ' Layer 120 is chosen directly, so the sleeve's neck arc and wrist land on the sleeve
            ' layer.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            dpP1.X = gdpFNeckPt.X + 0.25
            dpP1.Y = CfNeckPt.Y + 1.75

            AddArcBP(gdpFNeckPt, dpP1, FMidNeck)

            ' The sleeve end lies along the shoulder line at the shoulder length plus the sleeve
            ' length plus 6 from the neck point. For example, shoulder 5 and sleeve 20 give 31.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6.0 + gdFShLth, TopWristPt)
            FTopWrist.X = TopWristPt.X
            FTopWrist.Y = TopWristPt.Y

            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2.0#, BottomWristPt)
            ' The wrist line is turned off the overarm by -gdRAngle and given half the hem
            ' circumference as its length.
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2.0#, -gdRAngle, BottomWristPt)
            AddLineBP(TopWristPt, BottomWristPt)

            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            ' P0 is the midpoint of the body side seam.
            Locate(FArmDepth, FSideWaist, LegLength / 2.0#, P0)

            ' P1 lies the same half side-seam length from the underarm toward the wrist bottom, so
            ' both underarm legs are equal.
            Locate(FArmDepth, BottomWristPt, LegLength / 2.0#, P1)
            P2 = LocateMid1(P0, P1)
            LegLength = LINELENGTH(FArmDepth, P2)
            ' P2 starts at the midpoint of P0 and P1 and is pulled halfway back toward the
            ' underarm.
            Locate(P2, FArmDepth, LegLength / 2.0#, P2)
            Dim Point6 As modStructures.Point2d
            LocateMid(gdpFNeckPt, TopWristPt, Point6)
            ' P2 is then set half of bicep plus 1 from the overarm midpoint toward itself; a 12
            ' bicep gives 6.5. This fixes the sleeve width at the underarm.
            Locate(Point6, P2, (udtMeas.Bicep + 1.0#) / 2.0#, P2)
            LocatePtArc(P1, P2, P0, 0.25, P3)
            ' After the arc point P3 is found, P1 is set 0.25 above P2 and P3 another 0.06 above
            ' that, flattening the sleeve's underarm curve.
            P1.Y = P2.Y + 0.25
            P3.Y = P1.Y + 0.06
            AddArcBP(P1, P3, P2)
            ' The raglan seam runs from FMidNeck to P2, and P2 is marked for matching.
            AddLineBP(FMidNeck, P2)
            FilledRectangleMarking(P2)

            AddLineBP(BottomWristPt, P1)
            FilledCircleMarking(P1)
            ' Layer index 1 is chosen again so the body's neckline and underarm land on the front
            ' layer.
            GetLayer(iLayerNum, colLayerColor, 1)
            dpP0.X = 0.0#
            dpP0.Y = CfNeckPt.Y
            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y
            AddArcBP(dpP0, dpP1, FMidNeck)
            DrawBustPt()
            LocatePtArc(P0, P2, P1, 0.25, P4)
            ' The body's underarm curve runs from the side seam midpoint to P2, and the raglan
            ' line is repeated on the body layer so both pieces carry it.
            AddArcBP(P0, P4, P2)
            AddLineBP(FMidNeck, P2)
            FilledRectangleMarking(P2)
            ' Waist fit 2 moves the side waist straight under the underarm for an unshaped side
            ' seam.
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
            End If
            AddLineBP(FSideWaist, P0)
            FilledCircleMarking(P0)

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            dpP0.X = gdpFShldPt.X + 2.0#
            dpP0.Y = Depth + 2.0#
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)

            dpP0.X = 0.0#
            dpP0.Y = FTopWrist.Y
            dpP1.X = 0.0#
            dpP1.Y = 0.0#

            ' The sleeve layer is aligned so the line from the neck point to the wrist top maps
            ' onto the vertical from FTopWrist's height to the origin.
            AlignPieces(120, gdpFNeckPt, FTopWrist, dpP0, dpP1)
            dpP0.X = 0.0#
            dpP0.Y = FTopWrist.Y - 3.0
            dpP1.X = 0.0#
            dpP1.Y = -5.0
            DrawGrainline(dpP0, dpP1)
            ' The back is drawn inside this Try, with the front wrist top passed so both sleeve
            ' halves line up.
            WarmUpBack(FTopWrist)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub WarmUpBack(FTopWrist As modStructures.Point2d)
        ' The casing width is reset here too, so the back is correct even if it runs on its own.
        If udtStyle.CasingStyle = 1 Then
            udtSetting.CasingWidth = 2.0# + udtSetting.WaistbandWidth
        Else
            udtSetting.CasingWidth = 0.0#
        End If

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4.0#

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2.0 - udtSetting.Armdrop

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawCenterBack(BackFinLength, BExtension, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
        dpP1.Y = CbNeckPt.Y + udtSetting.BNeckHeight
        ' BMidNeck is the midpoint of the back neck arc. The body keeps the arc up to it, while
        ' gdBNeckLength holds the whole arc to the neck point.
        LocateMidArc(CbNeckPt, dpP1, NeckPt, BMidNeck)
        AddArcBP(CbNeckPt, dpP1, BMidNeck)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, NeckPt)

        ' Layer 119 is chosen directly for the back half of the sleeve.
        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)

        dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
        dpP0.Y = CbNeckPt.Y
        dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
        dpP1.Y = CbNeckPt.Y
        Dim Point0 As modStructures.Point2d
        ' The sleeve's neck arc runs from BMidNeck to the neck point through a point 0.25 along
        ' the arc toward the shoulder.
        LocatePtArc(NeckPt, dpP1, dpP0, 0.25, Point0)

        AddArcBP(BMidNeck, Point0, NeckPt)
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6.0 + gdFShLth, TopWristPt)
        ' The wrist is located along the original shoulder line before the shoulder is cut to the
        ' front shoulder length; changing this order moves the wrist.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2.0#, BottomWristPt)
        ' The back wrist line turns by +gdRAngle, mirroring the front's -gdRAngle.
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2.0#, gdRAngle, BottomWristPt)
        AddLineBP(TopWristPt, BottomWristPt)

        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        Locate(BArmDepth, BSideWaist, LegLength / 2.0#, P0)

        Locate(BArmDepth, BottomWristPt, LegLength / 2.0#, P1)
        P2 = LocateMid1(P0, P1)
        LegLength = LINELENGTH(BArmDepth, P2)
        Locate(P2, BArmDepth, LegLength / 2.0#, P2)
        Dim Point6 As modStructures.Point2d
        LocateMid(NeckPt, TopWristPt, Point6)

        Locate(Point6, P2, (udtMeas.Bicep + 1.0#) / 2.0#, P2)
        LocatePtArc(P1, P2, P0, 0.25, P3)

        P1.Y = P2.Y + 0.25
        P3.Y = P1.Y + 0.06
        AddArcBP(P1, P3, P2)

        AddLineBP(BottomWristPt, P1)
        FilledCircleMarking(P1)
        AddLineBP(BMidNeck, P2)
        FilledCircleMarking(P2)
        Dim Lengh0, Lengh2 As Double
        Dim Point1, Point2 As modStructures.Point2d

        Lengh2 = LINELENGTH(TopWristPt, BottomWristPt)
        ' The placket sits a quarter of the wrist length up from the bottom; a 5 wrist puts Point1
        ' 1.25 from BottomWristPt.
        Locate(BottomWristPt, TopWristPt, Lengh2 / 4.0#, Point1)
        Locate(BottomWristPt, TopWristPt, Lengh2 / 4.0# - 0.5, Point0)

        Locate(Point1, TopWristPt, 1.0#, Point2)
        Locate(Point1, TopWristPt, 1.5, Point6)

        Select Case udtStyleText.SleevePlacket
            ' A tailored placket is a single 4.5 slit turned off the wrist line by gdRAngle.
            Case "Tailored"
                Lengh0 = 4.5
                Locate(Point1, TopWristPt, Lengh0, Point2)
                LinePt(Point1, Point2, Lengh0, gdRAngle, Point2)
                DrawDartLeg(Point1, Point2)
            Case "Bias Bound"
                ' A bias bound or placket opening is a 3 slit with two legs to points 0.125 either
                ' side of the slit base, and an ease circle on the first of them.
                Locate(Point1, TopWristPt, 3.0, Point2)
                LinePt(Point1, Point2, 3.0, gdRAngle, Point2)
                Locate(Point1, BottomWristPt, 0.125, Point0)

                DrawDartLeg(Point2, Point0)

                FilledEaseCircleMarking(Point0)
                Locate(Point1, BottomWristPt, -0.125, Point0)
                DrawDartLeg(Point2, Point0)
                DrawDartLeg(Point1, Point2)

            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        ' These cuff styles fall through with no placket marking.
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18
                        Case 2  'Placket Opening
                            Locate(Point1, TopWristPt, 3.0, Point2)
                            LinePt(Point1, Point2, 3.0, gdRAngle, Point2)

                            Locate(Point1, BottomWristPt, 0.125, Point0)
                            DrawDartLeg(Point2, Point0)
                            FilledEaseCircleMarking(Point0)
                            Locate(Point1, BottomWristPt, -0.125, Point0)
                            DrawDartLeg(Point2, Point0)
                            DrawDartLeg(Point1, Point2)
                    End Select
                End If
        End Select
        ' Layer index 2 is chosen again so the body's underarm curve and raglan line land on the
        ' back layer.
        GetLayer(iLayerNum, colLayerColor, 2)
        LocatePtArc(P0, P2, P1, 0.25, P4)
        AddArcBP(P0, P4, P2)
        AddLineBP(BMidNeck, P2)
        FilledCircleMarking(P2)

        If udtStyle.WaistFit = 2 Then
            BSideWaist.X = BArmDepth.X
        End If
        AddLineBP(BSideWaist, P0)
        FilledCircleMarking(P0)

        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        dpP0.X = 0.0#
        dpP0.Y = FTopWrist.Y
        dpP1.X = 0.0#
        dpP1.Y = 0.0#
        ' The back sleeve half is aligned using the front wrist height, so both halves share the
        ' same vertical position.
        AlignPieces(119, gdpBNeckPt, TopWristPt, dpP0, dpP1)

        dpP0.X = -2.0#
        dpP0.Y = CbNeckPt.Y / 2.0#
        gsPieceName = "Sleeve"
        DrawText(dpP0, 119)

        ' ChangeLayers is called with 119 and 120, the two sleeve layers this pair of routines
        ' draws on, before seams are added to layer 120.
        ChangeLayers(119, 120, colUSleeve)

        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbNeckPt.Y / 2.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0.0# Then AddSeams(120, colUSleeve, True)

        '****add separate pieces
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

        ' The sleeve layer is moved one and a half hip quarters right and 10 up.
        dpP0.X = FHip * 1.5
        dpP0.Y = 10.0#
        SeparatePieces(120, dpP0)
    End Sub
    Friend Sub HoodedJacketFront()
        Try
            Dim launch As modStructures.Point2d
            Dim WristLoc As modStructures.Point2d

            GetLayer(iLayerNum, colLayerColor, 1)
            FrontFinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.HemWidth
            ' The straight chest and hip quarters are used, and the body side falls straight from
            ' the hip width.
            GetFrontChestHipStraight(FChest, FHip)
            CalcNeckline()
            CalcNeckShoulderPoints(0.0#)
            Depth = udtMeas.Cf / 3 * 2

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The neck point moves 0.75 toward the shoulder to widen the neck.
            Locate(NeckPt, ShoulderPt, 3 / 4, NeckPt)

            ' The shoulder tip is re-placed with a distance of -1 along the line toward the neck,
            ' then lifted 0.5.
            Locate(ShoulderPt, NeckPt, -1.0#, ShoulderPt)
            ShoulderPt.Y = ShoulderPt.Y + 1 / 2.0#

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            FArmDepth.X = -FHip
            FArmDepth.Y = Depth


            dpP0.X = 0.0#
            ' The front is cut in one with a hood-height extension: centre front runs from 17
            ' above Cf down to the hem.
            dpP0.Y = udtMeas.Cf + 17

            dpP1.X = 0.0#
            dpP1.Y = FrontFinLength
            DrawCF(dpP0, dpP1)

            ' A parallel edge 5 right of centre front gives the front facing or overlap the full
            ' length.
            dpP0.X = 5.0#
            dpP0.Y = udtMeas.Cf + 17

            dpP1.X = 5.0#
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = -2.25
            dpP0.Y = udtMeas.Cf + 17

            dpP1.X = 5.0#
            dpP1.Y = udtMeas.Cf + 17
            AddLineBP(dpP0, dpP1)

            dpP0.X = -2.25
            dpP0.Y = udtMeas.Cf + 17
            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y + 8.25
            dpP2.X = NeckPt.X
            dpP2.Y = NeckPt.Y + 8.0#
            ' The upper front curves from 2.25 left of centre at the top to the neck point 8
            ' higher, passing just above that end.
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = NeckPt.X
            dpP0.Y = NeckPt.Y + 2.0#

            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y + 8.0#
            AddLineBP(dpP0, dpP1)

            dpP0.X = NeckPt.X
            dpP0.Y = NeckPt.Y + 2.0#

            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y + 1.75

            Locate(NeckPt, ShoulderPt, 2.0#, dpP2)
            ' The neck curve joins 2 above the neck point to a point 2 along the shoulder, and the
            ' shoulder continues from there.
            AddArcBP(dpP0, dpP1, dpP2)
            AddLineBP(dpP2, ShoulderPt)

            dpP0.X = NeckPt.X
            dpP0.Y = NeckPt.Y + 2.0#
            ' Triangles 2 and 8 above the neck point mark where the hood pieces match.
            DrawTriangleMarking(dpP0)

            dpP0.X = NeckPt.X
            dpP0.Y = NeckPt.Y + 8.0#
            DrawTriangleMarking(dpP0)
            RectangleMarking(ShoulderPt)

            ' The sleeve end is at the shoulder length plus the sleeve length from the neck along
            ' the shoulder line.
            Locate(NeckPt, ShoulderPt, gdFShLth + udtSetting.SleeveLength, launch)
            AddLineBP(ShoulderPt, launch)
            Locate(launch, ShoulderPt, udtSetting.SleeveHemCir / 2.0#, WristLoc)
            ' The wrist line is turned by -gdRAngle off the overarm and given half the hem
            ' circumference.
            LinePt(launch, WristLoc, udtSetting.SleeveHemCir / 2.0#, -gdRAngle, WristLoc)
            AddLineBP(launch, WristLoc)
            LinePt(WristLoc, launch, udtSetting.SleeveHemCir / 2.0#, -gdRAngle, P0)

            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            FindInt(WristLoc, P0, FArmDepth, dpP1, P1)
            Locate(FArmDepth, dpP1, 2.5, P0)
            ' P0 is 2.5 down the side line from the underarm, turned by half of gdRAngle, and
            ' becomes the middle of the underarm curve.
            LinePt(FArmDepth, P0, 2.5, -(gdRAngle / 2.0#), P0)
            Locate(FArmDepth, dpP1, 6.0#, P1)
            Locate(FArmDepth, WristLoc, 6.0#, P2)
            ' The curve joins points 6 from the underarm along the side and along the sleeve
            ' underarm, and straight lines carry on to the hem and wrist.
            AddArcBP(P1, P0, P2)
            AddLineBP(dpP1, P1)
            AddLineBP(WristLoc, P2)

            dpP0.X = 5.0#
            dpP0.Y = FrontFinLength
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            ' The hem runs from the outer front edge at X 5 to the side.
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(FHip - 2.0#)
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)

            HoodedJacketBack()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub HoodedJacketBack()
        BackFinLength = -udtSetting.FinLength

        CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)
        GetBackChestHipStraight(BChest, BHip)

        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BNeckPt.X = gdpBNeckPt.X
        ' The back neck and shoulder take the front heights, so the shoulder seams line up.
        BNeckPt.Y = gdpFNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y
        Dim launch, WristLoc, CenterNeckpt As modStructures.Point2d
        CenterNeckpt.X = -gdBodyWidth
        CenterNeckpt.Y = udtMeas.Cb
        GetLayer(iLayerNum, colLayerColor, 2)
        DrawAlternateCenterBack(CenterNeckpt, BackFinLength, BExtension, 104, colUBack)

        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = CenterNeckpt.Y
        dpP2.X = BNeckPt.X
        dpP2.Y = BNeckPt.Y + 0.5

        ' The back neck curves from centre back at Cb, through 0.5 in, to 0.5 above the back neck
        ' point. The arc length is kept for the hood.
        AddArcBP(CenterNeckpt, dpP1, dpP2)
        gdBNeckLength = LENGTHOFARC(CenterNeckpt, dpP1, dpP2)


        dpP0.X = BNeckPt.X
        dpP0.Y = BNeckPt.Y + 0.5

        Locate(ShoulderPt, BNeckPt, 0.25, dpP1)
        AddArcBP(dpP0, dpP1, ShoulderPt)
        RectangleMarking(ShoulderPt)

        Locate(BNeckPt, ShoulderPt, gdFShLth + udtSetting.SleeveLength, launch)

        AddLineBP(ShoulderPt, launch)
        Locate(launch, ShoulderPt, udtSetting.SleeveHemCir / 2.0#, WristLoc)
        ' The back wrist line turns by +gdRAngle, mirroring the front.
        LinePt(launch, WristLoc, udtSetting.SleeveHemCir / 2.0#, gdRAngle, WristLoc)
        AddLineBP(launch, WristLoc)
        LinePt(WristLoc, launch, udtSetting.SleeveHemCir / 2.0#, gdRAngle, P0)
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        FindInt(WristLoc, P0, BArmDepth, dpP1, P1)
        Locate(BArmDepth, dpP1, 2.5, P0)
        ' The back underarm curve mirrors the front, using a positive half of gdRAngle.
        LinePt(BArmDepth, P0, 2.5, gdRAngle / 2.0#, P0)
        Locate(BArmDepth, dpP1, 6.0#, P1)
        Locate(BArmDepth, WristLoc, 6.0#, P2)
        AddArcBP(P1, P0, P2)
        AddLineBP(dpP1, P1)
        AddLineBP(WristLoc, P2)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)

        ' Layer index 10 is used for the separate hood back panel.
        GetLayer(iLayerNum, colLayerColor, 10)

        dpP0.X = -gdBodyWidth
        dpP0.Y = CenterNeckpt.Y
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = CenterNeckpt.Y
        dpP2.X = -(gdBodyWidth - gdBNeckLength)
        dpP2.Y = CenterNeckpt.Y + 0.5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = CenterNeckpt.Y
        dpP1.X = -gdBodyWidth
        dpP1.Y = CenterNeckpt.Y + 0.25
        dpP2.X = -(gdBodyWidth + 0.75)
        dpP2.Y = CenterNeckpt.Y + 8.0#
        ' The hood back seam rises from centre back, bulging 0.75 beyond it to 8 up, then sweeps
        ' to 5.5 in at 14.5 up.
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(gdBodyWidth + 0.75)
        dpP0.Y = CenterNeckpt.Y + 8.0#
        dpP1.X = -(gdBodyWidth - 5.25)
        dpP1.Y = CenterNeckpt.Y + 14.5
        dpP2.X = -(gdBodyWidth - 5.5)
        dpP2.Y = CenterNeckpt.Y + 14.5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(gdBodyWidth - 5.5)
        dpP0.Y = CenterNeckpt.Y + 14.5
        dpP1.X = -(gdBodyWidth - 5.5)
        dpP1.Y = CenterNeckpt.Y + 8.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 5.5)
        dpP0.Y = CenterNeckpt.Y + 8.0#
        DrawTriangleMarking(dpP0)

        dpP0.X = -(gdBodyWidth - 5.5)
        dpP0.Y = CenterNeckpt.Y + 8.0#
        dpP1.X = -(gdBodyWidth - 5.5)
        dpP1.Y = CenterNeckpt.Y + 7.75
        dpP2.X = -(gdBodyWidth - gdBNeckLength)
        dpP2.Y = CenterNeckpt.Y + 0.5
        ' The hood's lower edge curves from 8 up at 5.5 in back to the end of the neck seam copy.
        AddArcBP(dpP0, dpP1, dpP2)
        ' A triangle 6 along that curve marks a match point.
        LocatePtArc(dpP0, dpP1, dpP2, 6.0#, P0)
        DrawTriangleMarking(P0)
        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = CenterNeckpt.Y / 2.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CenterNeckpt.Y + 7.75
        gsPieceName = "Hood"
        DrawText(dpP0, 132)

        If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0.0# Then AddSeams(132, colYBack, True)

        ' The back is moved two sleeve lengths left and the hood one sleeve length left and 2 up.
        dpP0.X = -(udtSetting.SleeveLength * 2.0#)
        dpP0.Y = 0.0#
        SeparatePieces(104, dpP0)

        dpP0.X = -(udtSetting.SleeveLength)
        dpP0.Y = 2
        SeparatePieces(132, dpP0)
    End Sub
    Friend Sub SwingCape()
        Try
            Dim SleeveLength As Double
            Dim Tangent As Double
            Dim SideSeamAllowance As Double
            GetLayer(iLayerNum, colLayerColor, 1)

            GetHip(FHip, BHip)
            FrontFinLength = -udtSetting.FinLength
            BackFinLength = FrontFinLength
            ' The swing cape's sleeve runs 6 past the set sleeve length.
            SleeveLength = udtSetting.SleeveLength + 6.0#
            ' Tangent is a tenth of the negated length and sets the height of the lower side
            ' point; a 20 length gives -2.
            Tangent = FrontFinLength * 0.1
            SideDartAngle = 0.0#
            HemAllowance = udtSetting.HemWidth
            ' The first extension value from GetExtensions is used as the allowance for neckline
            ' style 29.
            GetExtensions(SideSeamAllowance, BExtension)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ' The shoulder tip is lifted 0.5 before the overarm is extended along it.
            ShoulderPt.Y = gdpFShldPt.Y + 0.5
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
            AddLineBP(NeckPt, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' P0 is the sleeve end, at the shoulder length plus the sleeve length from the neck
            ' point.
            Locate(NeckPt, ShoulderPt, SleeveLength + gdFShLth, P0)
            AddLineBP(ShoulderPt, P0)
            dpP0.X = 0.0#
            dpP0.Y = FrontFinLength
            DrawHemline(dpP0, FSideHem)

            dpP1.X = FSideHem.X
            dpP1.Y = FSideHem.Y + 0.25
            ' The side bends at a point three quarters of the way across the gap between the
            ' sleeve end and the hip. For example, P0.X -25 and FHip 11 give -10.5.
            dpP2.X = (P0.X + FHip) * 0.75
            dpP2.Y = Tangent
            AddArcBP(FSideHem, dpP1, dpP2)
            FilledCircleMarking(dpP2)
            dpP2.X = (P0.X + FHip) * 0.75
            dpP2.Y = Tangent

            dpP1.X = P0.X + 0.25
            dpP1.Y = P0.Y - 0.5
            AddArcBP(P0, dpP1, dpP2)
            ' The width of that bend point is kept so the back can mirror it from centre back.
            Dim end_seam_width As Double = Math.Abs(dpP2.X)

            dpP0.X = 0.0#
            dpP0.Y = 0.0#
            dpP1.X = -2.0#
            dpP1.Y = 0.0#
            DrawMarkings(dpP0, dpP1)
            ' Neckline style 29 adds a slanted front edge from the extension at waist height to
            ' centre front at the hem, with a small hem corner marking.
            If udtStyle.FNeckline = 29 Then
                dpP0.X = SideSeamAllowance
                dpP0.Y = 0.0
                dpP1.X = 0.0#
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
                dpP0.X = udtSetting.SeamAll
                dpP0.Y = FrontFinLength
                dpP1.X = udtSetting.SeamAll
                dpP1.Y = FrontFinLength - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
                dpP0.X = 0.0#
                dpP0.Y = FrontFinLength - udtSetting.HemWidth
                dpP1.X = udtSetting.SeamAll
                dpP1.Y = FrontFinLength - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
            End If

            If udtSetting.SeamAll > 0.0# Then
                DrawStraightFrontHemline(FSideHem)
                AddSeams(100, colUFront, True)
            End If
            dpP0.X = -(FHip - 2.0#)
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            DrawNecklineBack(BackFinLength, 104, colUBack)
            GetLayer(iLayerNum, colLayerColor, 2)

            BNeckPt.X = gdpBNeckPt.X
            BNeckPt.Y = gdpBNeckPt.Y
            Dim Point4 As modStructures.Point2d
            Point4.X = gdpBShldPt.X
            Point4.Y = gdpBShldPt.Y + 0.5

            BSideHem.X = -(gdBodyWidth - BHip)
            BSideHem.Y = FrontFinLength
            ' The back shoulder is cut to the front length, and the sleeve end is set level with
            ' the front's P0 before being re-placed at the same overarm length.
            Locate(BNeckPt, Point4, gdFShLth, Point4)

            AddLineBP(BNeckPt, Point4)

            Locate(BNeckPt, Point4, SleeveLength + gdFShLth, P1)
            P1.Y = P0.Y
            Locate(BNeckPt, P1, SleeveLength + gdFShLth, P1)
            AddLineBP(Point4, P1)

            dpP0.X = -gdBodyWidth
            dpP0.Y = FrontFinLength
            DrawHemline(dpP0, BSideHem)

            dpP1.X = BSideHem.X
            dpP1.Y = BSideHem.Y + 0.25
            ' The back side bends at the front's bend width measured from centre back.
            dpP2.X = -(gdBodyWidth - end_seam_width)
            dpP2.Y = Tangent
            AddArcBP(BSideHem, dpP1, dpP2)
            FilledCircleMarking(dpP2)
            dpP2.X = -(gdBodyWidth - end_seam_width)
            dpP2.Y = Tangent
            dpP1.X = P1.X - 0.25
            dpP1.Y = P1.Y - 0.5
            AddArcBP(P1, dpP1, dpP2)

            If udtSetting.SeamAll > 0.0# Then
                DrawStraightBackHemline(BSideHem)
                AddSeams(104, colUBack, True)
            End If

            dpP0.X = -(gdBodyWidth - 2.0#)
            dpP0.Y = Depth
            gsPieceName = "Back"
            DrawText(dpP0, 104)
            ' The back is moved a fixed 50 left.
            dpP0.X = -50.0#
            dpP0.Y = 0.0#
            SeparatePieces(104, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub Poncho()
        Try
            Dim SleeveLength, Tangent, BackSSAllowance As Double
            GetLayer(iLayerNum, colLayerColor, 1)

            GetHip(FHip, BHip)

            FrontFinLength = -udtSetting.FinLength
            BackFinLength = FrontFinLength
            SleeveLength = udtSetting.SleeveLength + 6.0#
            Tangent = FrontFinLength * 0.1
            SideDartAngle = 0.0#
            ' The poncho uses the seam allowance as its hem allowance.
            HemAllowance = udtSetting.SeamAll
            Dim Sleeve As Double

            ' With a cuff the wrist opening is half the cuff length; otherwise it is half the hem
            ' circumference.
            If udtStyle.SleeveCuff > 0 Then
                Sleeve = udtSetting.SleeveCuffLength / 2.0#
            Else
                Sleeve = udtSetting.SleeveHemCir / 2.0#
            End If

            GetExtensions(BackSSAllowance, BExtension)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y + 0.5

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            Locate(NeckPt, ShoulderPt, SleeveLength + gdFShLth, TopWristPt)
            AddLineBP(NeckPt, TopWristPt)
            ' The overarm length from neck to sleeve end is kept in gdSleeveOverarmLength.
            gdSleeveOverarmLength = LINELENGTH(NeckPt, TopWristPt)

            Locate(TopWristPt, ShoulderPt, Sleeve, BottomWristPt)

            LinePt(TopWristPt, BottomWristPt, Sleeve, -gdRAngle, BottomWristPt)
            AddLineBP(TopWristPt, BottomWristPt)

            ' The side hem corner is halfway between centre front and the sleeve end's X, so the
            ' hem is half as wide as the overarm reach.
            FSideHem.X = TopWristPt.X / 2.0#
            FSideHem.Y = FrontFinLength
            AddLineBP(BottomWristPt, FSideHem)

            dpP0.X = 0.0#
            dpP0.Y = FrontFinLength

            AddLineBP(dpP0, FSideHem)
            gdFHemline = LINELENGTH(dpP0, FSideHem)

            dpP0.X = 0.0#
            dpP0.Y = 0.0#
            dpP1.X = -2.0#
            dpP1.Y = 0.0#
            DrawMarkings(dpP0, dpP1)
            Select Case udtStyle.FNeckline
                ' Neckline style 29 adds a slanted edge from centre front at the hem up to the
                ' extension at waist height.
                Case 29
                    dpP0.X = 0.0#
                    dpP0.Y = FrontFinLength
                    dpP1.X = BackSSAllowance
                    dpP1.Y = 0.0#
                    AddLineBP(dpP0, dpP1)
            End Select
            If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)
            dpP0.X = -(FHip - 2.0#)
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            DrawNecklineBack(BackFinLength, 104, colUBack)
            GetLayer(iLayerNum, colLayerColor, 2)

            BNeckPt.X = gdpBNeckPt.X
            BNeckPt.Y = gdpBNeckPt.Y
            Dim Point4 As modStructures.Point2d
            Point4.X = gdpBShldPt.X
            Point4.Y = gdpBShldPt.Y + 0.5

            Locate(BNeckPt, Point4, gdFShLth, Point4)
            ' The front sleeve end is saved, the back overarm is levelled to its height, and then
            ' re-placed at the same overarm length from the back neck point.
            Dim FrontTopWrist As modStructures.Point2d = TopWristPt
            Locate(BNeckPt, Point4, SleeveLength + gdFShLth, TopWristPt)
            TopWristPt.Y = FrontTopWrist.Y

            Locate(BNeckPt, TopWristPt, SleeveLength + gdFShLth, TopWristPt)
            AddLineBP(BNeckPt, TopWristPt)

            Locate(TopWristPt, Point4, Sleeve, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, Sleeve, gdRAngle, BottomWristPt)
            AddLineBP(TopWristPt, BottomWristPt)
            ' The back hem is made the same length as the front hem by measuring gdFHemline from
            ' centre back.
            BSideHem.X = -(gdBodyWidth - gdFHemline)
            BSideHem.Y = FrontFinLength
            AddLineBP(BottomWristPt, BSideHem)
            dpP0.X = -gdBodyWidth
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, BSideHem)

            If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)

            dpP0.X = -(gdBodyWidth - 2.0#)
            dpP0.Y = Depth
            gsPieceName = "Back"
            DrawText(dpP0, 104)
            ' The back moves three sleeve lengths left.
            dpP0.X = -(udtSetting.SleeveLength * 3.0#)
            dpP0.Y = 0.0#
            SeparatePieces(104, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub CardiganFront()

    End Sub
    Friend Sub Capelet()
        Try
            Dim Chest As Double
            GetLayer(iLayerNum, colLayerColor, 1)

            ' The capelet ends at the armhole depth: both hem levels equal Depth, so no lines go
            ' below it.
            Depth = udtMeas.Cf / 3 * 2 - 2
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4.0# + 0.5
            ' The capelet width is the chest quarter plus 0.5, then a quarter more; FChest 10.5
            ' gives 13.125.
            Chest = FChest + FChest / 4
            FrontFinLength = Depth  ''Supporting lines
            BackFinLength = Depth  ''Supporting lines

            FArmDepth.X = -Chest
            FArmDepth.Y = Depth
            SideDartAngle = 0.0
            HemAllowance = udtSetting.HemWidth

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            '*** Front
            dpP1.X = -(Chest - 0.25)
            ' The shoulder curve runs from the neck point to the outer hem corner through a point
            ' 0.25 in and 1 above it.
            dpP1.Y = Depth + 1.0
            AddArcBP(gdpFNeckPt, dpP1, FArmDepth)

            Select Case udtStyle.HemShape
                ' A pointed hem ends 3 left of centre front; otherwise it reaches centre front.
                Case 6   'Pointed
                    FCenterHem.X = -3.0
                    FCenterHem.Y = FrontFinLength
                    DrawHemline(FArmDepth, FCenterHem)
                Case Else
                    FCenterHem.X = 0.0#
                    FCenterHem.Y = FrontFinLength
                    DrawHemline(FArmDepth, FCenterHem)
            End Select

            If udtSetting.SeamAll > 0.0# Then
                DrawStraightFrontHemline(FArmDepth)

                AddSeams(100, colUFront, True)
            End If

            dpP0.X = -(Chest - 2.0)
            dpP0.Y = Depth + 3.0
            gsPieceName = "Capelet Front"
            DrawStyleText(dpP0, 100)
            '****** Back
            DrawNecklineBack(BackFinLength, 104, colUBack)

            GetLayer(iLayerNum, colLayerColor, 2)

            ' The back corner is 0.5 narrower than the front, measured from centre back.
            BArmDepth.X = -(gdBodyWidth - (Chest - 0.5))
            BArmDepth.Y = Depth
            dpP1.X = -(gdBodyWidth - (Chest - 0.75))
            dpP1.Y = Depth + 1.0
            AddArcBP(gdpBNeckPt, dpP1, BArmDepth)
            BCenterHem.X = -gdBodyWidth
            BCenterHem.Y = BackFinLength
            DrawHemline(BArmDepth, BCenterHem)
            If udtSetting.SeamAll > 0.0# Then
                DrawStraightBackHemline(BArmDepth)

                AddSeams(104, colUBack, True)
            End If
            dpP0.X = -(gdBodyWidth - 2.0)
            dpP0.Y = Depth + 3.0
            gsPieceName = "Capelet Back"
            DrawText(dpP0, 104)
            GetSeparatePiecesBackOffset(dpP0)
            SeparatePieces(104, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub TrenchCoatFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf / 3 * 2

            Dim Back_depth As Double

            ' Back_depth is computed from two thirds of Cf plus 1 minus half of Cb; Depth is then
            ' reduced to Cb/2 − 0.625, as in the other styles.
            Back_depth = Depth + 1.0 - udtMeas.Cb / 2.0

            Depth = Depth - ((Depth + 1.0) - udtMeas.Cb / 2.0 - 3 / 8)

            SideDartAngle = 0.0#

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            ' The underarm is Armdrop along the line from the chest point at Depth toward the hip
            ' at hem level, then raised 0.5.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            FSideWaist.X = FArmDepth.X
            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.Y = 0.0#
            ' The side seam length is taken from the raised underarm to the waist, which the back
            ' uses to match.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0.0# Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2.0# + udtSetting.FChestLevel

            ' The lower armhole starts at the same point as the upper, and its middle point sits
            ' 0.25 lower.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            DrawBustPt()

            'Draw Shoulder
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' The side waist is moved up to the underarm, so the skirt helper draws the whole side
            ' from the underarm down.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y

            DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)

            dpP0.X = ShoulderPt.X + 2.0#
            dpP0.Y = Depth + 4.0#
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' After the back, the belt, epaulettes and belt loops are always drawn, and the sleeve
            ' straps only when there is no sleeve cuff.
            TrenchCoatBack()

            TrenchCoatBelt()
            TrenchCoatEpaulettes()
            If udtStyle.SleeveCuff = 0 Then TrenchCoatSleeveStraps()
            TrenchCoatBeltLoops()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub TrenchCoatBack()
        giBBodySide = 0
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        DrawNecklineBack(BackFinLength, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' The back underarm takes the height of the global gdpFArmDepth.
        BArmDepth.Y = gdpFArmDepth.Y
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = 0.0#

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The back shoulder is cut to the front shoulder length.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        AddLineBP(BNeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        ' The back side starts at the underarm, so the skirt helper draws the full side seam.
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y

        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)

        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = Depth + 2.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    Friend Sub JeansJacketFront()
        Try
            Dim P2 As modStructures.Point2d

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetExtensions(FExtension, BExtension)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' The jeans jacket's length below the waist is capped at 4: a setting of 6 gives -4
            ' and 3 gives -3.
            If udtSetting.FinLength > 4 Then
                FrontFinLength = -4
            Else
                FrontFinLength = -udtSetting.FinLength
            End If

            HemAllowance = udtSetting.SeamAll

            Depth = udtMeas.Cf / 3 * 2
            Depth = Depth - ((Depth + 1.0) - udtMeas.Cb / 2.0 - 3 / 8)

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FrontFinLength
            ' The side seam length is taken from the raised underarm to the hem level.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0.0# Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2.0# + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The yoke seam is put at the armhole top height; ArmscyeYokeFront receives it along
            ' with the shoulder and armhole points.
            YokeDepth = ArmscyeTop.Y
            ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UarmMid, BustAdj, YokeDepth)
            Dim FHemCurve As modStructures.Point2d
            Dim P0_FCenterNeckPt As modStructures.Point2d
            P0_FCenterNeckPt.X = 0.0#
            P0_FCenterNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

            FHemCurve.X = 0.0#
            FHemCurve.Y = FrontFinLength - udtSetting.CfExtension

            P2.X = 0.0#
            P2.Y = YokeDepth

            ' The panel seams are placed from LegLength, the distance from the centre front neck
            ' to the armhole top. For LegLength 10, the yoke ends are at X -6.5 and -3.5 and the
            ' hem ends at -5.75 and -4.25.
            LegLength = LINELENGTH(P0_FCenterNeckPt, ArmscyeTop)
            ShoulderLeft.X = -(LegLength / 2.0# + 1.5)
            ShoulderLeft.Y = P2.Y
            ShoulderRight.X = -(LegLength / 2.0# - 1.5)
            ShoulderRight.Y = P2.Y
            WaistRightDart.X = -(LegLength / 2.0# - 0.75)
            WaistRightDart.Y = FHemCurve.Y
            WaistLeftDart.X = -(LegLength / 2.0# + 0.75)
            WaistLeftDart.Y = FHemCurve.Y
            ' The front waist length runs from the centre front hem point to the side hem corner.
            gdFWaistLength = LINELENGTH(FHemCurve, FSideWaist)
            DrawAlternateCenterFront(P2, FrontFinLength, FExtension, 100, colUFront)

            GetLayer(iLayerNum, colLayerColor, 1)
            ' On layer index 1 the centre front piece is bounded by the yoke line, its right panel
            ' seam and the hem.
            AddLineBP(P2, ShoulderRight)
            AddLineBP(ShoulderRight, WaistRightDart)
            AddLineBP(FHemCurve, WaistRightDart)

            GetLayer(iLayerNum, colLayerColor, 7)

            ' Layer index 7 gets the centre panel between the two seams as a closed outline.
            AddLineBP(ShoulderRight, ShoulderLeft)
            AddLineBP(ShoulderRight, WaistRightDart)
            AddLineBP(ShoulderLeft, WaistLeftDart)
            AddLineBP(WaistRightDart, WaistLeftDart)

            dpP0.X = ShoulderLeft.X + 1.0#
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3.0#
            DrawGrainline(dpP0, dpP1)

            GetLayer(iLayerNum, colLayerColor, 5)

            ' Layer index 5 gets the side front, from the left seam to the armhole and side seam.
            AddLineBP(ShoulderLeft, ArmscyeTop)
            AddLineBP(ShoulderLeft, WaistLeftDart)

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)

            gdFArmLength = gdFArmTop + gdFArmBot
            FilledRectangleMarking(ArmscyeTop)

            gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)
            AddLineBP(FSideWaist, FArmDepth)

            AddLineBP(WaistLeftDart, FSideWaist)

            dpP0.X = FArmDepth.X + 3.0#
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3.0#
            DrawGrainline(dpP0, dpP1)

            dpP0.X = ShoulderRight.X + 0.5
            dpP0.Y = ShoulderRight.Y - 2.0#

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = ShoulderLeft.X + 0.5
            dpP0.Y = ShoulderRight.Y - 2.0#
            gsPieceName = "Center Front"
            DrawText(dpP0, 102)
            dpP0.X = FArmDepth.X + 2.0#
            dpP0.Y = ShoulderRight.Y - 2.0#
            gsPieceName = "Side Front"
            DrawText(dpP0, 103)

            If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0.0# Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0.0# Then AddSeams(103, colUSSFront, True)

            GetSeparatePiecesFrontOffset(dpP0)
            ' Layer 102 is moved by the front offset, and layer 103 goes 3 further left.
            SeparatePieces(102, dpP0)
            dpP0.X = dpP0.X - 3.0
            dpP0.Y = 0.0
            SeparatePieces(103, dpP0)

            ' The back is drawn inside this Try and reads the front's ArmscyeTop and
            ' gdFSideseamLength.
            JeansJacketBack()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub JeansJacketBack()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        If udtSetting.FinLength > 4 Then
            BackFinLength = -4
        Else
            BackFinLength = -udtSetting.FinLength
        End If
        HemAllowance = udtSetting.SeamAll

        ' The back depth is half of Cb.
        Depth = udtMeas.Cb / 2.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BackFinLength

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' The yoke depth is taken from ArmscyeTop as the front left it, before CalcBackArmhole
        ' overwrites that point; reversing the two lines changes the yoke height.
        YokeDepth = ArmscyeTop.Y
        Dim YokeCenter, HemCenter, CenterBackPt As modStructures.Point2d
        CenterBackPt.X = -gdBodyWidth
        CenterBackPt.Y = YokeDepth
        ' The back underarm is placed from the front side seam length, and then the back armhole
        ' points are computed from it.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        GetExtensions(FExtension, BExtension)
        ArmscyeYokeBack(BNeckPt, ShoulderPt, UarmMid, ArmscyeTop, YokeDepth)

        YokeCenter.X = -gdBodyWidth
        YokeCenter.Y = YokeDepth

        HemCenter.X = -gdBodyWidth
        HemCenter.Y = BackFinLength

        LegLength = LINELENGTH(YokeCenter, ArmscyeTop)

        ' The side back seam runs from a third of the yoke-line length left of the armhole top
        ' down to half that length from centre back at the hem. Both waist dart points share that
        ' hem point.
        ShoulderLeft.X = ArmscyeTop.X - LegLength / 3.0#
        ShoulderLeft.Y = YokeDepth
        WaistLeftDart.X = HemCenter.X + LegLength / 2.0#
        WaistLeftDart.Y = HemCenter.Y
        WaistRightDart.X = WaistLeftDart.X
        WaistRightDart.Y = HemCenter.Y

        ' The underarm height and side hem are reset after the helpers, so the back side seam uses
        ' Depth less Armdrop.
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BackFinLength
        ' The back waist length runs across the hem from centre back to the side.
        gdBWaistLength = LINELENGTH(HemCenter, BSideWaist)
        GetLayer(iLayerNum, colLayerColor, 2)

        DrawAlternateCenterBack(CenterBackPt, BackFinLength, BExtension, 104, colUBack)

        AddLineBP(YokeCenter, ShoulderLeft)
        AddLineBP(ShoulderLeft, WaistLeftDart)
        AddLineBP(HemCenter, WaistLeftDart)

        ' Layer index 8 gets the side back panel between the seam and the side.
        GetLayer(iLayerNum, colLayerColor, 8)

        AddLineBP(ShoulderLeft, ArmscyeTop)
        AddLineBP(ShoulderLeft, WaistRightDart)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(ArmscyeTop)

        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, BSideWaist)

        dpP0.X = BArmDepth.X - 3.0#
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3.0#
        dpP1.Y = BackFinLength + 3.0#
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = ShoulderLeft.Y - 2.0#

        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = ShoulderLeft.X + 0.5
        dpP0.Y = ShoulderLeft.Y - 2.0#
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0.0# Then AddSeams(105, colUSBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        ' The side back moves by the back offset, which is kept in gdSideBackXOffset; the back
        ' moves 3 further, kept in gdBackXOffset.
        SeparatePieces(105, dpP0)

        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3.0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        udtSetting.WaistbandWidth = 1.5 'Set the waistband width to a constant for the jacket styles.
        JeansJacketWaistband()
    End Sub
    Friend Sub BlazerFront()
        Try
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)  'Does update the new structure valuse
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Blazer depth is Cf − Cb/3 − 1; for example, Cf 17 and Cb 16 give about 10.67.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop      'armscye depth

            Dim ArmholeShift As Double
            Dim Point0 As modStructures.Point2d
            Dim Point4, Point5, Point6 As modStructures.Point2d
            Dim Amount As Double

            Point0.X = -udtSetting.FTorsoDartPosition
            Point0.Y = FrontFinLength

            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth - udtSetting.Armdrop

            Point6.X = BArmDepth.X - BChest / 3.0#
            Point6.Y = 0.0#
            ' Amount is how far the side panel's edge moves out at the waist from its armhole
            ' corner.
            Amount = 0.5

            DrawNecklineFront(0.0#, FrontFinLength, BustAdj, 100, colUFront)

            GetLayer(iLayerNum, colLayerColor, 1)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0.0# Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            Point4.X = gdpBShldPt.X - 0.125 + udtSetting.BChestWidth
            ' Point4 and Point5 are back armhole guide and corner points, from the back shoulder
            ' and back underarm, drawn on the front layer for the side panel.
            Point4.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop       'armscye chest
            Point5.X = Point4.X - 0.25
            Point5.Y = gdpBShldPt.Y - (gdpBShldPt.Y - BArmDepth.Y) / 2.0# + udtSetting.BChestLevel - udtSetting.Armdrop

            'Draw Shoulder
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' When the back underarm lies right of the front underarm, the back corner and
            ' underarm are shifted left by the gap.
            If BArmDepth.X > FArmDepth.X Then
                ArmholeShift = Math.Abs(BArmDepth.X - FArmDepth.X)
            Else
                ArmholeShift = 0.0#
            End If

            Point5.X = Point5.X - ArmholeShift
            BArmDepth.X = BArmDepth.X - ArmholeShift
            dpP1.X = Point5.X
            dpP1.Y = Point5.Y - 0.25
            dpP2.X = Point5.X + Amount
            dpP2.Y = 0.0#
            ' The panel edge curves from the back corner down to Amount right of it at the waist,
            ' then runs to 0.5 left of it at the hem.
            AddArcBP(Point5, dpP1, dpP2)
            FilledRectangleMarking(dpP2)    ' locate waistline dart (just a mark for easyer locating the waistline dart)

            dpP0.X = Point5.X + Amount
            dpP0.Y = 0.0#
            dpP1.X = Point5.X - 0.5
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            dpP1.X = Point5.X
            dpP1.Y = Point5.Y - 0.25
            AddArcBP(Point5, dpP1, BArmDepth)
            ' The lower back armhole arc from the panel corner to the back underarm gives
            ' gdBArmBot, which is added to gdBArmTop.
            gdBArmBot = LENGTHOFARC(Point5, dpP1, BArmDepth)
            gdBArmLength = gdBArmTop + gdBArmBot
            FilledCircleMarking(Point5)

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ' P2 is 1 along the lower front armhole from the underarm.
            LocatePtArc(FArmDepth, LArmMid, ArmscyeTop, 1.0#, P2)

            dpP1.X = ArmscyeTop.X
            dpP1.Y = FrontFinLength
            LegLength = LINELENGTH(P2, dpP1)
            ' The dart is laid from P2 toward the armhole top's X at hem level: P0 at 0.67 of that
            ' length and P1 at half, with legs 0.25 either side of P1.
            Locate(P2, dpP1, LegLength * 0.67, P0)
            Locate(P2, P0, LegLength / 2.0#, P1)

            dpP0.X = P1.X - 0.25
            dpP0.Y = P1.Y
            DrawArcMarkings(P2, dpP0, P0)
            dpP0.X = P1.X + 0.25
            dpP0.Y = P1.Y
            DrawArcMarkings(P2, dpP0, P0)

            Select Case udtStyle.HemShape
                Case 6   'Pointed
                    ' For a pointed hem with an extension or tummy adjustment, the hem curves from
                    ' 3 left of centre front, CfExtension below the hem, to the panel hem corner.
                    If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                        dpP0.X = -3.0
                        dpP0.Y = FrontFinLength - udtSetting.CfExtension
                        dpP1.X = -3.25
                        dpP1.Y = FrontFinLength - udtSetting.CfExtension
                        dpP2.X = Point5.X - 0.5
                        dpP2.Y = FrontFinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        ' The pointed hem length adds 3 for the span between centre front and the
                        ' point.
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2) + 3.0#
                    Else
                        dpP0.X = Point5.X - 0.5
                        dpP0.Y = FrontFinLength
                        dpP1.X = -3.0
                        dpP1.Y = FrontFinLength
                        AddLineBP(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3.0#
                    End If
                    If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)

                Case Else
                    If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                        dpP0.X = 0.0
                        dpP0.Y = FrontFinLength - udtSetting.CfExtension
                        dpP1.X = -0.25
                        dpP1.Y = FrontFinLength - udtSetting.CfExtension
                        dpP2.X = Point5.X - 0.5
                        dpP2.Y = FrontFinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        ' The plain hem runs from the panel hem corner to centre front.
                        dpP0.X = Point5.X - 0.5
                        dpP0.Y = FrontFinLength
                        dpP1.X = 0.0
                        dpP1.Y = FrontFinLength - udtSetting.CfExtension
                        DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
                    If udtSetting.SeamAll > 0.0# Then
                        If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                        Else
                            ' The turn-up lines are drawn only for the straight hem, from SeamAll
                            ' beyond the panel hem corner to centre front.
                            dpP0.X = Point5.X - 0.5 - udtSetting.SeamAll
                            dpP0.Y = FrontFinLength - udtSetting.HemWidth
                            dpP1.X = 0.0
                            dpP1.Y = FrontFinLength - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = Point5.X - 0.5 - udtSetting.SeamAll
                            dpP0.Y = FrontFinLength
                            dpP1.X = Point5.X - 0.5 - udtSetting.SeamAll
                            dpP1.Y = FrontFinLength - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                        AddSeams(100, colUFront, True)
                    End If
            End Select
            dpP0.X = ArmscyeTop.X + 3.0
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' The back is drawn inside this Try and reads gdFHemline from the front.
            BlazerBack()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub BlazerBack()

        Dim point_3 As modStructures.Point2d
        Dim back_point_width, BUnderarmHole As Double

        GetLayer(iLayerNum, colLayerColor, 2)
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)  'Does update the new structure valuse
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The back side position is the front and back chest quarters less the front hem length;
        ' FChest 10, BChest 9.5 and hem 12 give 7.5.
        BUnderarmHole = FChest + BChest - gdFHemline
        HemAllowance = udtSetting.HemWidth
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop      'armscye depth
        ' point_3 is that distance from centre back at waist level and forms the back side corner.
        point_3.X = -(gdBodyWidth - BUnderarmHole)
        point_3.Y = 0.0#

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawNecklineBack(BackFinLength, 104, colUBack)
        DrawBackShoulderLine(NeckPt, ShoulderPt)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        dpP2.X = point_3.X - back_point_width
        dpP2.Y = 0.0#
        ' The back armhole curves from its top down to the waist at point_3 through a point 0.25
        ' below the top.
        AddArcBP(ArmscyeTop, dpP1, dpP2)

        dpP0.X = point_3.X - back_point_width
        dpP0.Y = 0.0#
        dpP1.X = point_3.X
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)    ' same as point_3 as point_0 when back_point_width is 0.0
        FilledRectangleMarking(dpP0)    ' locate waistline dart (just a mark for easyer locating the waistline dart)
        dpP0.X = point_3.X
        dpP0.Y = BackFinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = BackFinLength
        ' The back hem runs from point_3 at hem level to centre back.
        DrawHemline(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        ' Back waist darts are added only when the style has back torso darts.
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        If udtSetting.SeamAll > 0.0# Then
            ' The turn-up line runs HemAllowance below the hem, from SeamAll beyond the side to
            ' centre back.
            dpP0.X = point_3.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = point_3.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength
            dpP1.X = point_3.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            AddSeams(104, colUBack, True)

        End If

        If udtStyle.BKickPleat Then DrawBackKickPleat(BackFinLength)

        '****add separate pieces
        GetSeparatePiecesBackOffset(dpP0)
        ' The back is moved by the shared back offset, which is kept in gdBackXOffset.
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
End Module
