' Draws sleeve hem facing pieces, one plain or shaped and one with a zipper tab, onto the active
' CAD drawing. Both routines read the sleeve points and sizes that the sleeve drafting has already
' stored in shared variables (BUArmPt, FUarmPt, Bicep, BBicep, and for hem shape 8 also BElbowPt
' and FElbowPt). They rebuild the wrist points from the current settings and style, then draw the
' facing outline on layer 124 in the cuff colour. After that they add seam allowance and a label,
' and switch back to layer 119 and the sleeve colour. CenterBicep, dHalfWrist, the wrist points
' and the scratch points P0–P5, dpP0 and dpP1 are shared state that these routines overwrite, so
' later code sees the facing's values.
Partial Module modSleeves

    '[DrawSleeve.bas]

#Region "Facing"
    ''' <summary>
    ''' Works out the hem width from the cuff style, places the wrist points by SleeveHemShape and
    ''' draws the facing by SleeveSeam. SlvLength is used only for hem shape 8. XOffset shifts only
    ''' the front wrist point to the right.
    ''' </summary>
    Friend Sub DrawSleeveHemFacing(SlvLength As Double, XOffset As Double)
        Dim PA As Point2d, PB As Point2d, PC As Point2d, PD As Point2d
        Dim PivotPt As Point2d, dAngle As Double
        Try
            ' The facing is drawn on its own layer. The layer and colour are reset to the sleeve's
            ' values only if the whole routine finishes without an exception.
            gActiveCAD.SetLayer(-1, 124)
            gActiveCAD.SetColor(-1, colCuff)
            '------ If Sleeve Pleat Width not found -------
            If udtSetting.SleevePleatWidth = 0 Then
                ' This writes back into the shared settings, so any later reader of
                ' SleevePleatWidth also sees 1 instead of 0.
                udtSetting.SleevePleatWidth = 1
            End If

            ' Example: with Bicep 14 and BBicep 7, CenterBicep is -(7 - 7) = 0, so the hem is
            ' centred on x = 0.
            CenterBicep = -(BBicep - (Bicep / 2))
            ' The hem is only narrowed below the bicep when the bicep is larger. Otherwise half
            ' the hem is half the bicep, and the sleeve hangs straight.
            If Bicep > udtSetting.SleeveHemCir Then
                If udtStyle.SleeveCuff > 0 Then
                    ' A positive cuff code outside both lists assigns nothing, so dHalfWrist keeps
                    ' whatever value it last held.
                    Select Case udtStyle.SleeveCuff
                        Case 1, 2, 3, 4, 9, 12, 13, 14
                            ' Example: with a cuff code of 3, SleeveCuffLength 9 and Bicep 14,
                            ' which is larger than SleeveHemCir 10, dHalfWrist is 4.5, giving
                            ' wrist points at x = -4.5 and 4.5 + XOffset.
                            dHalfWrist = udtSetting.SleeveCuffLength / 2
                        Case 5, 6, 7, 8, 10, 11, 20
                            dHalfWrist = udtSetting.SleeveHemCir / 2
                    End Select
                Else
                    dHalfWrist = udtSetting.SleeveHemCir / 2
                End If
            Else
                dHalfWrist = Bicep / 2
            End If
            Select Case udtStyle.SleeveHemShape
                Case 5
                    BWristPt.X = CenterBicep - dHalfWrist
                    ' Both wrist points start on a horizontal line SleeveLength below the back
                    ' underarm point.
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

                    FWristPt.X = CenterBicep + dHalfWrist + XOffset
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

                    '---- Locate Width from Underarm Pt------
                    Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                    Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)

                    ' The two Locate calls can leave the wrists at different heights. Copying the
                    ' back Y onto the front keeps the hem line level.
                    FWristPt.Y = BWristPt.Y

                Case 6
                    BWristPt.X = CenterBicep - dHalfWrist
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

                    FWristPt.X = CenterBicep + dHalfWrist + XOffset
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

                    '---- Locate Width from Underarm Pt------
                    Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                    Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)

                    FWristPt.Y = BWristPt.Y

                Case 8
                    ' Shape 8 recomputes the width without the cuff lookup and skips the Locate
                    ' step, so its wrist points stay exactly SleeveLength below BUArmPt.Y.
                    CenterBicep = -(BBicep - (Bicep / 2))
                    If Bicep > udtSetting.SleeveHemCir Then
                        dHalfWrist = udtSetting.SleeveHemCir / 2
                    Else
                        dHalfWrist = Bicep / 2
                    End If


                    BWristPt.X = CenterBicep - dHalfWrist
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

                    FWristPt.X = CenterBicep + dHalfWrist + XOffset
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

                Case Else
                    BWristPt.X = CenterBicep - dHalfWrist
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

                    FWristPt.X = CenterBicep + dHalfWrist + XOffset
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

                    '---- Locate Width from Underarm Pt------
                    Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                    Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)

                    FWristPt.Y = BWristPt.Y

            End Select

            ' SleeveSeam values other than 1, 2 and 3 draw no outline. The routine then goes
            ' straight on to seams, label and separator.
            Select Case udtStyle.SleeveSeam   'Long Seam or No Seam
                Case 1, 2
                    Select Case udtStyle.SleeveHemShape
                        Case 5
                            ' The facing top sits FacingWidth + 2 up each side seam. Shape 6 uses
                            ' FacingWidth alone.
                            Locate(BWristPt, BUArmPt, udtSetting.FacingWidth + 2, PA)
                            AddLineBP(PA, BWristPt)

                            Locate(FWristPt, FUarmPt, udtSetting.FacingWidth + 2, PB)
                            AddLineBP(PB, FWristPt)

                            AddLineBP(PB, PA)

                            '------ Draw 1" Tall Dart --------
                            LocateMid(BWristPt, FWristPt, P0)
                            ' P1 and P2 lie 1 either side of the hem midpoint. P0 is then raised
                            ' 2, so the hem gets an upward V notch 2 wide and 2 high.
                            Locate(P0, BWristPt, 1, P1)
                            Locate(P0, FWristPt, 1, P2)
                            P0.Y += 2
                            AddLineBP(BWristPt, P1)
                            AddLineBP(FWristPt, P2)
                            AddLineBP(P1, P0)
                            AddLineBP(P2, P0)
                        Case 6
                            Locate(BWristPt, BUArmPt, udtSetting.FacingWidth, PA)
                            AddLineBP(PA, BWristPt)

                            Locate(FWristPt, FUarmPt, udtSetting.FacingWidth, PB)
                            AddLineBP(PB, FWristPt)

                            AddLineBP(PB, PA)

                            '------ Draw 1" Tall Dart --------
                            LocateMid(BWristPt, FWristPt, P0)
                            dpP0.X = P0.X
                            dpP0.Y = P0.Y - 1
                            ' P1 ends up 2 below the hem midpoint, because dpP0 only sets the
                            ' direction (straight down). Both wrists join P1, so the hem becomes a
                            ' downward point.
                            Locate(P0, dpP0, 2, P1)
                            AddLineBP(BWristPt, P1)
                            AddLineBP(FWristPt, P1)
                        Case 8
                            ' PC and PD sit 2 in from each wrist along the hem line, before the
                            ' wrists are moved.
                            Locate(BWristPt, FWristPt, 2, PC)
                            Locate(FWristPt, BWristPt, 2, PD)
                            PivotPt.X = BElbowPt.X + 2
                            PivotPt.Y = BElbowPt.Y
                            dpP1.X = PivotPt.X
                            dpP1.Y = SlvLength
                            ' PivotPt is 2 to the right of the back elbow. The angle comes from
                            ' INCHtoRAD with the pivot, a point at height SlvLength and the value
                            ' 3.
                            dAngle = INCHtoRAD(PivotPt, dpP1, 3)
                            LegLength = LINELENGTH(PivotPt, BWristPt)
                            ' The back wrist stays at its own distance from the pivot and is
                            ' turned by -dAngle. The front wrist is turned by +dAngle, which
                            ' swings the hem corners in opposite directions.
                            LinePt(PivotPt, BWristPt, LegLength, -dAngle, BWristPt)
                            ' Here the facing top is taken 4 from each elbow toward its turned
                            ' wrist, not FacingWidth.
                            Locate(BElbowPt, BWristPt, 4, PA)
                            AddLineBP(PA, BWristPt)
                            LegLength = LINELENGTH(PivotPt, FWristPt)
                            LinePt(PivotPt, FWristPt, LegLength, dAngle, FWristPt)
                            Locate(FElbowPt, FWristPt, 4, PB)
                            AddLineBP(PB, FWristPt)
                            AddLineBP(PB, PA)
                            LegLength = LINELENGTH(PivotPt, FWristPt)
                            ' PC and PD are both turned using the pivot-to-front-wrist distance,
                            ' not their own distances.
                            LinePt(PivotPt, PC, LegLength, -dAngle, PC)
                            LinePt(PivotPt, PD, LegLength, dAngle, PD)

                            '----------Draw 2 dots on top-------------
                            Locate(PD, PivotPt, 2, P1)     '9-14-00 
                            Locate(PC, PivotPt, 2, P2)     '9-14-00
                            AddLineBP(P1, P2)           '9-14-00
                            '------Draw Circles at ends of line-----'9-14-00 
                            CircleMarking(P1)           '9-14-00  
                            CircleMarking(P2)           '9-14-00

                            ' A negative distance goes the other way. P3 starts 1 beyond PD away
                            ' from the front wrist, then moves 0.5 away from P1.
                            Locate(PD, FWristPt, -1, P3)
                            Locate(P3, P1, -0.5, P3)

                            Locate(PC, BWristPt, -1, P4)
                            Locate(P4, P2, -0.5, P4)
                            LegLength = LINELENGTH(P2, P4)
                            ' P3 is pulled along the P1–P3 direction so that P1–P3 is as long as
                            ' P2–P4, keeping both legs equal.
                            Locate(P1, P3, LegLength, P3)
                            AddLineBP(P1, P3)
                            AddLineBP(P2, P4)

                            ' The back corner is closed through P5, 0.5 from the back wrist toward
                            ' PC. P5 is then reused as the midpoint of the front wrist and PD to
                            ' close the front corner.
                            Locate(BWristPt, PC, 0.5, P5)
                            AddLineBP(BWristPt, P5)
                            AddLineBP(P5, P4)
                            LegLength = LINELENGTH(P4, P5)
                            LocateMid(FWristPt, PD, P5)
                            AddLineBP(FWristPt, P5)
                            AddLineBP(P5, P3)

                        Case Else
                            ' Any other hem shape gets straight sides FacingWidth + 2 high and a
                            ' straight hem line.
                            Locate(BWristPt, BUArmPt, udtSetting.FacingWidth + 2, PA)
                            AddLineBP(PA, BWristPt)

                            Locate(FWristPt, FUarmPt, udtSetting.FacingWidth + 2, PB)
                            AddLineBP(PB, FWristPt)

                            AddLineBP(PB, PA)

                            AddLineBP(BWristPt, FWristPt)
                    End Select
                Case 3

                    Select Case udtStyle.SleeveHemShape
                        Case 5
                            ' A full seam curves each side: an arc from the underarm through a
                            ' point 0.25 above the wrist to the wrist. Hem shape 8 has no case
                            ' here and falls to Case Else.
                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            AddArcBP(BUArmPt, dpP1, BWristPt)

                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            AddArcBP(FUarmPt, dpP1, FWristPt)

                            '------ Draw 1" Tall Dart --------
                            LocateMid(BWristPt, FWristPt, P0)
                            Locate(P0, BWristPt, 1, P1)
                            Locate(P0, FWristPt, 1, P2)
                            P0.Y += 2
                            AddLineBP(BWristPt, P1)
                            AddLineBP(FWristPt, P2)
                            AddLineBP(P1, P0)
                            AddLineBP(P2, P0)
                        Case 6
                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            AddArcBP(FUarmPt, dpP1, FWristPt)

                            '------ Draw 1" Tall Dart --------
                            LocateMid(BWristPt, FWristPt, P0)

                            dpP0.X = P0.X
                            dpP0.Y = P0.Y - 1
                            Locate(P0, dpP0, 2, P1)
                            AddLineBP(BWristPt, P1)
                            AddLineBP(FWristPt, P1)
                        Case Else
                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            AddArcBP(FUarmPt, dpP1, FWristPt)
                            'Draw hem facing height line- straight
                            AddLineBP(BWristPt, FWristPt)

                    End Select
            End Select

            If udtSetting.SeamAll > 0 Then
                ' The seam allowance is added only when SeamAll is positive.
                AddSeams(124, colCuff, True)
            End If

            ' The label is placed 2 right of the back wrist at a fixed height of 3.
            dpP0.X = BWristPt.X + 2
            dpP0.Y = 3
            gsPieceName = "Sleeve Hem Facing"
            DrawText(dpP0, 124)

            '---------- Horizontal Sep Line -------------
            dpP0.X = udtSetting.SleeveHemCir * 2
            dpP0.Y = 0
            SeparatePieces(124, dpP0)

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a hem facing whose sides are FacingWidth high. A tab 7 high, with a triangle marking,
    ''' rises from its top edge, positioned a quarter of the way across the hem. The wrist points
    ''' are always found by the Locate step, and the cuff style is ignored.
    ''' </summary>
    Friend Sub DrawSleeveFacedZipperFacing(XOffset As Double)
        '------ Draw Front & Back Zipper facing based on Length of Zipper---------
        Dim dMidFacing As Double
        Dim PA As Point2d, PB As Point2d, ZipLeftPt As Point2d, ZipRightPt As Point2d, zPar1 As Point2d, zPar2 As Point2d

        Try
            gActiveCAD.SetLayer(-1, 124)
            gActiveCAD.SetColor(-1, colCuff)
            '------ If Sleeve Pleat Width not found -------
            If udtSetting.SleevePleatWidth = 0 Then
                udtSetting.SleevePleatWidth = 1
            End If

            CenterBicep = -(BBicep - (Bicep / 2))
            If Bicep > udtSetting.SleeveHemCir Then
                dHalfWrist = udtSetting.SleeveHemCir / 2
            Else
                dHalfWrist = Bicep / 2
            End If

            BWristPt.X = CenterBicep - dHalfWrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            FWristPt.X = CenterBicep + dHalfWrist + XOffset
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            '---- Locate Width from Underarm Pt------
            Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)

            FWristPt.Y = BWristPt.Y

            Select Case udtStyle.SleeveSeam   'Long Seam or No Seam
                Case 1, 2
                    ' The sides here are FacingWidth high, with no +2. PA and PB are also the
                    ' tab's end connections further down.
                    Locate(BWristPt, BUArmPt, udtSetting.FacingWidth, PA)
                    AddLineBP(PA, BWristPt)

                    Locate(FWristPt, FUarmPt, udtSetting.FacingWidth, PB)
                    AddLineBP(PB, FWristPt)

                    AddLineBP(BWristPt, FWristPt)
                Case 3
                    dpP1.X = BWristPt.X
                    dpP1.Y = BWristPt.Y + 0.25
                    ' PA is placed FacingWidth along the curved side, found from the wrist, the
                    ' arc control point and the underarm. It then starts the side arc.
                    LocatePtArc(BWristPt, dpP1, BUArmPt, udtSetting.FacingWidth, PA)
                    AddArcBP(PA, dpP1, BWristPt)

                    dpP1.X = FWristPt.X
                    dpP1.Y = FWristPt.Y + 0.25
                    ' If SleeveSeam is not 1, 2 or 3, PA and PB are never assigned here. The tab
                    ' would then join whatever values they hold.
                    LocatePtArc(FWristPt, dpP1, FUarmPt, udtSetting.FacingWidth, PB)

                    AddArcBP(PB, dpP1, FWristPt)

                    'Draw hem facing height line- straight
                    AddLineBP(BWristPt, FWristPt)
            End Select

            ' Example: a hem 10 wide with FacingWidth 2 puts ZipLeftPt at 10/4 - 1 = 1.5 from the
            ' back wrist and ZipRightPt 3 further on, at 4.5.
            dMidFacing = LINELENGTH(FWristPt, BWristPt)
            Locate(BWristPt, FWristPt, (dMidFacing / 4) - 1, ZipLeftPt)
            Locate(ZipLeftPt, FWristPt, 1 + udtSetting.FacingWidth, ZipRightPt)
            '------Make both zip facing points at sleeve bottom---------
            ZipLeftPt.Y = PA.Y  '04-30-02
            ZipRightPt.Y = ZipLeftPt.Y  '04-30-02
            ' The tab's sides rise 7 above ZipLeftPt, and its top joins them. The facing top is
            ' drawn only from PA to the tab and from the tab to PB, leaving the opening.
            zPar1.X = ZipLeftPt.X
            zPar1.Y = ZipLeftPt.Y + 7
            zPar2.X = ZipRightPt.X
            zPar2.Y = ZipLeftPt.Y + 7
            AddLineBP(ZipLeftPt, zPar1)
            AddLineBP(ZipRightPt, zPar2)
            AddLineBP(zPar1, zPar2)
            AddLineBP(PA, ZipLeftPt)
            AddLineBP(ZipRightPt, PB)

            ' P0 is the tab's horizontal middle dropped to hem level. The line from it ends 1
            ' below the tab top.
            LocateMid(ZipLeftPt, ZipRightPt, P0)
            P0.Y = BWristPt.Y

            P1.X = P0.X                     '02-27-13
            P1.Y = zPar1.Y - 1  '02-27-13
            DrawMarkings(P0, P1)   '02-27-13
            '--------Facing Triangle Dot----- 02-27-13
            dpP0.X = P0.X - 0.5
            dpP0.Y = P0.Y
            dpP1.X = dpP0.X
            dpP1.Y = zPar1.Y - 0.5
            DrawMarkings(dpP0, dpP1)   '02-27-13
            dpP0.X = P0.X + 0.5
            dpP0.Y = P0.Y
            dpP1.X = dpP0.X
            dpP1.Y = zPar1.Y - 0.5
            DrawMarkings(dpP0, dpP1)   '02-27-13
            dpP0.X = P0.X - 0.5
            dpP0.Y = zPar1.Y - 0.5
            dpP1.X = P0.X + 0.5
            dpP1.Y = zPar1.Y - 0.5
            DrawMarkings(dpP0, dpP1) '02-27-13
            DrawMarkings(P1, dpP0)  '02-27-13
            DrawMarkings(P1, dpP1)  '02-27-13

            If udtSetting.SeamAll > 0 Then
                AddSeams(124, colCuff, True)
            End If
            ' The label is placed 2.5 left of the front wrist, just below the front facing top.
            dpP0.X = FWristPt.X - 2.5
            dpP0.Y = PB.Y - 0.5
            gsPieceName = "Sleeve Hem Facing"
            DrawText(dpP0, 124)

            '---------- Horizontal Sep Line -------------
            dpP0.X = udtSetting.SleeveHemCir * 2
            dpP0.Y = 0
            SeparatePieces(124, dpP0)

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

#End Region



End Module
