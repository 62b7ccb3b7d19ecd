' Drafts the front of a flared ten-gore skirt with casing as three pattern pieces on their own
' layers: the side front on 110, the center-front panel between the darts on 109, and the skirt
' front on 108. Two darts are placed along the front waist and dropped to a common depth. Each
' dart leg then runs down to a hem at Y = 0 and is swung outward by an angle taken from the hem
' flare. Where that flare starts depends on FlareDepth compared with zero, the dart length and
' HipDepth, and corner points from the side-front section are reused by the later pieces. The
' three hem arc lengths are added into gdFHemline, and the pieces get seam and hem allowances and
' are shifted apart.
Partial Module modSkirtsGored

    Friend Sub FlaredCasingTenGoredSkirtFront()

        Dim SideHemCorner As Point2d, SideHipCorner As Point2d, CenterHem As Point2d

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Fills the waist, hip, width and dart values that all placements below start from.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcFrontSkirtHemline(CenterHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CenterHem)
            'Front
            Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
            ' Example: FDartPosition 3 and FWaist 9 put RDart1 at distance 3 and RDart2 a further
            ' (9 - 3) / 2 = 3 along the waist, splitting what is left past the first dart in half.
            Locate(RDart1, FSideWaist, (FWaist - udtSetting.FDartPosition) / 2, RDart2)

            ' The center hem is moved to the origin after the seam call, so Y = 0 is the hem level
            ' for every hem point set below.
            CenterHem.X = 0
            CenterHem.Y = 0

            LDart1.X = RDart1.X
            LDart1.Y = RDart1.Y
            DartPt1.X = RDart1.X
            DartPt1.Y = RDart1.Y - udtSetting.LFDartLength


            LDart1.X = RDart1.X
            LDart1.Y = RDart1.Y
            LDart2.X = RDart2.X
            LDart2.Y = RDart2.Y
            DartPt2.X = RDart2.X
            ' Both dart points share the first dart's depth, LFDartLength below RDart1, so the two
            ' darts end level.
            DartPt2.Y = DartPt1.Y

            'Locate center front hemline
            FCenterHem.X = DartPt2.X
            FCenterHem.Y = 0

            'Locate side hemline
            SideFrontHem.X = DartPt2.X
            SideFrontHem.Y = 0
            '--------------------------------------------------------------------------------------
            'Side Front

            Dim PanelCorner As Point2d, SideSideHem As Point2d
            SideSideHem.X = DartPt2.X
            SideSideHem.Y = 0

            gActiveCAD.SetLayer(-1, 110)
            gActiveCAD.SetColor(-1, colLSSFront)

            ' Waist styles 1, 6, 9 and 12 draw plain waist edges here, while styles 2, 3, 5 and 10
            ' get casing drawn on layer 108 further down.
            Select Case udtStyle.LWaist
                Case 1, 6, 9, 12
                    AddLineBP(FSideWaist, LDart2)
            End Select

            ' There are four cases: no flare depth, flare starting above the hip, exactly at the
            ' hip, or below it. Each sets SideHipCorner, where the side seam starts to flare, and
            ' SideHemCorner, where the panel edge does.
            If udtSetting.FlareDepth = 0 Then
                'No flare raise in dart
                SideHemCorner.X = DartPt2.X
                SideHemCorner.Y = DartPt2.Y
                SideHipCorner.X = FSideWaist.X
                SideHipCorner.Y = FSideWaist.Y
                dpP1.X = FSideWaist.X
                dpP1.Y = SideSideHem.Y
                ' HemFlare is split by five. A HemFlare of 10 gives 2, which INCHtoRAD turns into
                ' an angle over the vertical leg from the side waist down to hem level.
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 5)
                AddLineBP(LDart2, DartPt2)    'Dart
                FilledRectangleMarking(DartPt2)
                LegLength = LINELENGTH(FSideHem, FSideWaist)
                ' The side seam turns by -dAngle and the panel edge at 73 by +dAngle, so the two
                ' edges of the gore flare away from each other.
                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSideWaist, FSideHem)
                LegLength = LINELENGTH(SideHemCorner, SideSideHem)
                LinePt(SideHemCorner, SideSideHem, LegLength, dAngle, SideSideHem)
                AddLineBP(SideHemCorner, SideSideHem)
            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
                SideHemCorner.X = DartPt2.X
                SideHemCorner.Y = DartPt2.Y
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                ' The hip corner sits FlareDepth along the curve from the side waist through a
                ' guide point offset 0.25 in Y from FSideHip, so the seam above it follows the hip
                ' curve.
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, SideHipCorner)
                AddLineBP(FSideWaist, SideHipCorner)
                dpP1.X = SideHipCorner.X
                dpP1.Y = SideSideHem.Y
                dAngle = INCHtoRAD(SideHipCorner, dpP1, udtSetting.HemFlare / 5)
                LegLength = LINELENGTH(SideHipCorner, dpP1)
                LinePt(SideHipCorner, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideHipCorner, FSideHem)
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    SideHemCorner.X = DartPt2.X
                    SideHemCorner.Y = DartPt2.Y
                    LegLength = LINELENGTH(SideHemCorner, SideSideHem)
                    LinePt(SideHemCorner, SideSideHem, LegLength, dAngle, SideSideHem)
                    AddLineBP(LDart2, DartPt2)
                    AddLineBP(SideHemCorner, SideSideHem)
                    FilledRectangleMarking(DartPt2)
                Else
                    SideHemCorner.X = DartPt2.X
                    SideHemCorner.Y = DartPt2.Y
                    LegLength = LINELENGTH(SideHemCorner, SideSideHem)
                    LinePt(SideHemCorner, SideSideHem, LegLength, dAngle, SideSideHem)
                    AddLineBP(LDart2, DartPt2)
                    AddLineBP(SideHemCorner, SideSideHem)
                    FilledRectangleMarking(DartPt2)
                End If
            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                SideHemCorner.X = DartPt2.X
                SideHemCorner.Y = -udtSetting.LFDartLength
                SideHipCorner.X = FSideHip.X
                SideHipCorner.Y = FSideHip.Y
                ' Closure style 15 marks the side waist-to-hip edge with DrawMarkings instead of a
                ' plain line.
                Select Case udtStyle.LClosure
                    Case 15
                        DrawMarkings(FSideWaist, FSideHip)
                    Case Else
                        AddLineBP(FSideWaist, FSideHip)
                End Select
                dpP1.X = SideHipCorner.X
                dpP1.Y = SideSideHem.Y
                dAngle = INCHtoRAD(SideHipCorner, dpP1, udtSetting.HemFlare / 5)
                LegLength = LINELENGTH(SideHipCorner, dpP1)
                LinePt(SideHipCorner, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideHipCorner, FSideHem)
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    SideHemCorner.X = DartPt2.X
                    ' When the flare starts at or below the dart end, the panel edge drops
                    ' straight from the dart point to hip level and only flares from there.
                    SideHemCorner.Y = FSideHip.Y
                    LegLength = LINELENGTH(SideHemCorner, SideSideHem)
                    LinePt(SideHemCorner, SideSideHem, LegLength, dAngle, SideSideHem)
                    AddLineBP(LDart2, DartPt2)
                    AddLineBP(DartPt2, SideHemCorner)        'Dart side
                    AddLineBP(SideHemCorner, SideSideHem)
                    FilledRectangleMarking(DartPt2)
                Else
                    SideHemCorner.Y = DartPt2.Y
                    LegLength = LINELENGTH(SideHemCorner, SideSideHem)
                    LinePt(SideHemCorner, SideSideHem, LegLength, dAngle, SideSideHem)
                    AddLineBP(LDart2, DartPt2)
                    AddLineBP(SideHemCorner, SideSideHem)
                    FilledRectangleMarking(DartPt2)
                End If
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                Select Case udtStyle.LClosure
                    Case 15
                        DrawMarkings(FSideWaist, FSideHip)
                    Case Else
                        AddLineBP(FSideWaist, FSideHip)
                End Select
                ' Example: FlareDepth 12 and HipDepth 8 place the flare corner 4 further along the
                ' side seam, past the hip toward the hem.
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, SideHipCorner)
                AddLineBP(FSideHip, SideHipCorner)     'Hip
                dpP1.X = SideHipCorner.X
                dpP1.Y = SideSideHem.Y
                dAngle = INCHtoRAD(SideHipCorner, dpP1, udtSetting.HemFlare / 5)
                LegLength = LINELENGTH(SideHipCorner, dpP1)
                LinePt(SideHipCorner, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideHipCorner, FSideHem)

                AddLineBP(LDart2, DartPt2)     'Dart
                FilledRectangleMarking(DartPt2)

                SideHemCorner.X = DartPt2.X
                ' The panel-edge corner takes the side corner's Y, so both edges of this gore
                ' start flaring at the same level.
                SideHemCorner.Y = SideHipCorner.Y
                AddLineBP(DartPt2, SideHemCorner)
                LegLength = LINELENGTH(SideHemCorner, SideSideHem)
                LinePt(SideHemCorner, SideSideHem, LegLength, dAngle, SideSideHem)
                AddLineBP(SideHemCorner, SideSideHem)
            End If

            ' SideHemCorner is reused by the center-front piece, so this copy keeps the side-front
            ' corner for the hemline allowance call.
            PanelCorner.X = SideHemCorner.X
            PanelCorner.Y = SideHemCorner.Y

            ' The grainline runs from 2 below the second dart's waist point to 2 above the side
            ' hem, offset 2 to its left. Its lower end stays in dpP1 for the arc length below.
            dpP0.X = LDart2.X - 2
            dpP0.Y = LDart2.Y - 2
            dpP1.X = LDart2.X - 2
            dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            'Hemline
            DrawHemline(FSideHem, SideSideHem)
            ' dpP1 still holds the grainline's lower end and is passed as the middle point of the
            ' hem arc. The length is kept for the total front hemline.
            dSideHemLength = LENGTHOFARC(FSideHem, dpP1, SideSideHem)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 110)
            '--------------------------------------------------------------------------------------
            'Front
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            ' The hem points are reset for the panel between the darts, with one edge under each
            ' dart point.
            SideFrontHem.X = DartPt1.X
            SideFrontHem.Y = 0
            FPanelHem.X = DartPt2.X
            FPanelHem.Y = 0

            Select Case udtStyle.LWaist
                Case 1, 6, 9, 12
                    AddLineBP(LDart1, RDart2)
            End Select

            If udtSetting.FlareDepth = 0 Then
                SideHemCorner.X = DartPt1.X
                SideHemCorner.Y = DartPt1.Y
                SideHipCorner.X = DartPt2.X
                SideHipCorner.Y = DartPt2.Y
                dpP1.X = DartPt2.X
                dpP1.Y = FPanelHem.Y
                ' Only this branch recomputes dAngle, from the second dart point. The other
                ' branches use the value left by the side-front section.
                dAngle = INCHtoRAD(DartPt2, dpP1, udtSetting.HemFlare / 5)
                AddLineBP(LDart1, DartPt1)    'Dart
                FilledRectangleMarking(DartPt1)
                AddLineBP(RDart2, DartPt2)    'Dart
                FilledRectangleMarking(DartPt2)
                LegLength = LINELENGTH(FPanelHem, DartPt2)
                LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(DartPt2, FPanelHem)
                LegLength = LINELENGTH(SideHemCorner, SideFrontHem)
                LinePt(SideHemCorner, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(SideHemCorner, SideFrontHem)
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                AddLineBP(LDart1, DartPt1)    'Dart
                FilledRectangleMarking(DartPt1)
                AddLineBP(RDart2, DartPt2)    'Dart
                FilledRectangleMarking(DartPt2)
                LegLength = LINELENGTH(DartPt1, SideFrontHem)
                LinePt(DartPt1, SideFrontHem, LegLength, dAngle, SideFrontHem)
                LegLength = LINELENGTH(DartPt2, FPanelHem)
                LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(DartPt1, SideFrontHem)
                AddLineBP(DartPt2, FPanelHem)
            Else
                ' The corners keep the Y values set in the side-front section, so this panel's
                ' edges begin flaring at the same depth as the side front's.
                SideHemCorner.X = DartPt1.X
                SideHipCorner.X = DartPt2.X
                SideHipCorner.Y = SideHipCorner.Y
                FPanelHem.Y = FPanelHem.Y

                'Dart
                AddLineBP(LDart1, DartPt1)    'Dart
                FilledRectangleMarking(DartPt1)
                AddLineBP(RDart2, DartPt2)    'Dart
                FilledRectangleMarking(DartPt2)

                AddLineBP(DartPt1, SideHemCorner)

                'Locate side front hemline
                SideFrontHem.X = SideHemCorner.X
                SideFrontHem.Y = SideFrontHem.Y
                LegLength = LINELENGTH(SideHemCorner, SideFrontHem)
                LinePt(SideHemCorner, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(SideHemCorner, SideFrontHem)

                AddLineBP(DartPt2, SideHipCorner)
                'Locate Front panel hemline
                FPanelHem.X = SideHipCorner.X
                LegLength = LINELENGTH(SideHipCorner, FPanelHem)
                LinePt(SideHipCorner, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(SideHipCorner, FPanelHem)
            End If

            dpP0.X = LDart1.X - 1
            dpP0.Y = LDart1.Y - 2
            dpP1.X = LDart1.X - 1
            dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            'Hemline
            DrawHemline(FPanelHem, SideFrontHem)
            dCenterHemLength = LENGTHOFARC(FPanelHem, dpP1, SideFrontHem)

            dpP0.X = RDart2.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Center Front"
            DrawText(dpP0, 109)

            'Casing Marks
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Casing waist styles get their casing drawn from the waist, dart and hip points.
            ' Plain styles draw the waist to the first dart and record the whole front waist
            ' length in gdFWaistLength.
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 10
                    DrawSkirtTenGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, RDart2, FSideHip)
                Case 1, 6, 9, 12
                    AddLineBP(CfWaistPt, RDart1)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            ' These branches use the same FlareDepth tests as the center-front panel. Beyond the
            ' dart length, the center edge drops to SideHemCorner's level before flaring by
            ' -dAngle.
            If udtSetting.FlareDepth = 0 Then
                AddLineBP(RDart1, DartPt1)    'Dart
                FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(DartPt1, FCenterHem)
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                AddLineBP(RDart1, DartPt1)    'Dart
                FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(DartPt1, FCenterHem)
            Else
                AddLineBP(RDart1, DartPt1)    'Dart
                FilledRectangleMarking(DartPt1)

                AddLineBP(DartPt1, SideHemCorner)

                FCenterHem.X = SideHemCorner.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(SideHemCorner, FCenterHem)
                LinePt(SideHemCorner, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(SideHemCorner, FCenterHem)
            End If

            ' Closes this piece's hem from the origin to its swung hem point.
            AddLineBP(CenterHem, FCenterHem)

            ' The front hemline is this piece's arc, again using the grainline end in dpP1 as the
            ' middle point, plus the two stored panel arcs and gdFHemlineExt.
            gdFHemline = LENGTHOFARC(CenterHem, dpP1, FCenterHem) + dSideHemLength + dCenterHemLength + gdFHemlineExt

            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            If udtSetting.SeamAll > 0 Then
                ' The hemline allowance uses the corners and hem points of all three pieces,
                ' including PanelCorner saved from the side front.
                DrawFlaredPrincessPanelFrontHemline(CenterHem, DartPt1, DartPt1, SideHipCorner, PanelCorner, FCenterHem, SideFrontHem, FSideHem, FPanelHem, SideSideHem)
            End If

            If udtSetting.SeamAll > 0 Then
                ' Seam allowances go on each layer with that layer's color, after the hemline
                ' allowance above.
                AddSeams(108, colLFront, True)
                AddSeams(109, colLSFront, True)
                AddSeams(110, colLSSFront, True)
            End If

            dpP0.X = -10
            dpP0.Y = 0
            ' The center-front layer is moved 10 and the side-front layer 20 in the negative X
            ' direction, so the three pieces lie side by side instead of overlapping.
            SeparatePieces(109, dpP0)

            dpP0.X = -20
            dpP0.Y = 0
            SeparatePieces(110, dpP0)

        Catch ex As Exception
            ' Any error during drafting ends the drawing and is reported with this method's name.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub

End Module
