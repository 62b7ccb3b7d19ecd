' Draws the front and back pieces of a flared gored skirt in the active CAD drawing, with each
' half split into a centre piece and a side piece on separate layers (108/109 for the front,
' 112/113 for the back). Each routine loads waist, hip and dart points into shared module-level
' variables and builds the dart. It then picks one of four flare cases by comparing FlareDepth
' with HipDepth, and that case shapes the side seam and the panel seam down to the hem. The centre
' piece is drawn afterwards and reuses dAngle and the dart-seam point set by that case, so the
' side piece must be built first. Hem widths add up in gdFHemline and gdBHemline, and the back
' routine sums them into gdHemLength, so the front is expected to run before the back.
Partial Module modSkirtsGored

    ''' <summary>
    ''' Builds the centre front on layer 108 and the side front on layer 109, then adds seams and
    ''' labels. Any exception goes to GeneralError with this method's name.
    ''' </summary>
    Sub FlaredGoredSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Garment type 8 reads skirt measurements and type 3 reads dress-skirt measurements.
            ' For any other value the shared points keep whatever they held before.
            Select Case giGarmentType
                Case 8
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, _
                            FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                            FDart, BDart)
                Case 3
                    GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)

            End Select
            ' Fills RDart1 and LDart1, the dart ends that later join the waist segments, and
            ' DartPt1, the dart tip where every panel seam below starts.
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)


            ' CalcFrontSkirtHemline fills FrontHemlinePt and FSideHem. The flare cases later
            ' overwrite FSideHem, but the below-hip case reads this first value before doing so.
            Dim FrontHemlinePt As Point2d
            'Create Front Hem line
            CalcFrontSkirtHemline(FrontHemlinePt, FSideHip, FSideHem)

            'Add seams using calcDartPts

            SkirtFrontSeams(CfWaistPt, FrontHemlinePt)


            ' From here until the layer is switched back, each line goes onto the side front
            ' piece.
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            '   Side Front Piece
            FCenterHem.X = DartPt1.X
            ' Both hem targets start directly below the dart tip at Y = 0. Each flare case passes
            ' them to LinePt with a length and dAngle and gets the rotated hem ends back in the
            ' same variables.
            FCenterHem.Y = 0
            SideFrontHem.X = DartPt1.X
            SideFrontHem.Y = 0

            'Add Front Hem line and center Front Hem line
            'FlareDepth Validated and total LF Drop Validated to be less than the LegLength
            Dim FrontDartPt As Point2d
            Dim FlarePt As Point2d
            ' A FlareDepth of 0 means there is no flare line, so the seams flare straight from the
            ' side waist and the dart tip. Every case in this chain sets dAngle and FrontDartPt,
            ' and the centre front section reuses both.
            If udtSetting.FlareDepth = 0 Then   'if Amount is entered for Center Only

                FrontDartPt.X = DartPt1.X
                FrontDartPt.Y = DartPt1.Y
                FlarePt.X = FSideWaist.X
                FlarePt.Y = FSideWaist.Y

                'Outer Hem line

                dpP1.X = FSideWaist.X
                dpP1.Y = SideFrontHem.Y

                ' dpP1 lies directly below FSideWaist at hem height. INCHtoRAD turns one third of
                ' HemFlare (1 when HemFlare is 3) into an angle about that vertical drop.
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)

                Call AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)

                ' The side seam turns the waist-to-hip direction by -dAngle. Locate then sets its
                ' length from the waist to SkirtFinLength minus SsDrop, for example 24 - 0.5 =
                ' 23.5.
                LegLength = LINELENGTH(FSideHip, FSideWaist)
                LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)
                Locate(FSideWaist, FSideHem, udtSetting.SkirtFinLength - udtSetting.SsDrop, FSideHem)
                Call AddLineBP(FSideWaist, FSideHem)

                ' The panel seam starts at the dart tip and turns by +dAngle, the opposite sign
                ' from the side seam, so the two edges of the side front turn in opposite
                ' directions.
                LegLength = LINELENGTH(FrontDartPt, SideFrontHem)
                LinePt(FrontDartPt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                Call AddLineBP(FrontDartPt, SideFrontHem)

            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 'if amount has a hip line

                ' When FlareDepth is between 0 and HipDepth, the flare starts partway down the
                ' waist-to-hip curve.
                FrontDartPt.X = DartPt1.X
                FrontDartPt.Y = DartPt1.Y

                'Outer Hem line
                dpP1.X = FSideHip.X
                ' dpP1 sits 0.25 off the hip point in Y and is passed as the point between the
                ' curve's ends. LocatePtArc finds FlarePt at FlareDepth along the curve, and the
                ' arc is drawn only as far as FlarePt.
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FlarePt)
                dpP1.X = FlarePt.X
                dpP1.Y = FlarePt.Y + 0.25
                Call AddArcBP(FSideWaist, dpP1, FlarePt)


                dpP1.X = FlarePt.X
                dpP1.Y = SideFrontHem.Y

                ' Same angle rule as the zero case, but measured at FlarePt. The side seam length
                ' here is the vertical drop from FlarePt to Y = 0, with no Locate step afterwards.
                dAngle = INCHtoRAD(FlarePt, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(FlarePt, dpP1)
                LinePt(FlarePt, dpP1, LegLength, -dAngle, FSideHem)
                Call AddLineBP(FlarePt, FSideHem)

                'Center Hem line and Front Line Dart
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then

                    ' In both sub-cases the dart leg LDart1 to DartPt1 is drawn and the panel seam
                    ' starts at the dart tip.
                    FrontDartPt.X = DartPt1.X
                    FrontDartPt.Y = DartPt1.Y

                    LegLength = LINELENGTH(FrontDartPt, SideFrontHem)
                    LinePt(FrontDartPt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    Call AddLineBP(LDart1, DartPt1)
                    Call AddLineBP(FrontDartPt, SideFrontHem)
                    FilledRectangleMarking(DartPt1)
                Else
                    FrontDartPt.X = DartPt1.X
                    FrontDartPt.Y = DartPt1.Y

                    LegLength = LINELENGTH(FrontDartPt, SideFrontHem)
                    LinePt(FrontDartPt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    Call AddLineBP(LDart1, DartPt1)
                    Call AddLineBP(FrontDartPt, SideFrontHem)
                    FilledRectangleMarking(DartPt1)
                End If
            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then      'if amount is at hip line

                'Center Hem line And Front Line dart
                FrontDartPt.X = DartPt1.X
                ' This Y of minus LFDartLength is replaced by each sub-case below before
                ' FrontDartPt is used.
                FrontDartPt.Y = -udtSetting.LFDartLength

                ' When FlareDepth equals HipDepth, the flare starts exactly at the side hip point,
                ' so the whole waist-to-hip curve is drawn.
                FlarePt.X = FSideHip.X
                FlarePt.Y = FSideHip.Y

                'Outer Hem line
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                Call AddArcBP(FSideWaist, dpP1, FSideHip)


                dpP1.X = FlarePt.X
                dpP1.Y = SideFrontHem.Y

                dAngle = INCHtoRAD(FlarePt, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(FlarePt, dpP1)
                LinePt(FlarePt, dpP1, LegLength, -dAngle, FSideHem)
                Call AddLineBP(FlarePt, FSideHem)

                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    ' When FlareDepth reaches the dart length, the panel seam first drops straight
                    ' from the dart tip to hip height at the tip's X and then flares.
                    FrontDartPt.Y = FSideHip.Y
                    LegLength = LINELENGTH(FrontDartPt, SideFrontHem)
                    LinePt(FrontDartPt, SideFrontHem, LegLength, dAngle, SideFrontHem)

                    Call AddLineBP(LDart1, DartPt1)
                    Call AddLineBP(DartPt1, FrontDartPt)
                    Call AddLineBP(FrontDartPt, SideFrontHem)
                    FilledRectangleMarking(DartPt1)
                Else                                                               'For the else condition
                    FrontDartPt.Y = DartPt1.Y

                    LegLength = LINELENGTH(FrontDartPt, SideFrontHem)
                    LinePt(FrontDartPt, SideFrontHem, LegLength, dAngle, SideFrontHem)

                    Call AddLineBP(LDart1, DartPt1)
                    Call AddLineBP(FrontDartPt, SideFrontHem)
                    FilledRectangleMarking(DartPt1)
                End If
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then 'if amount is below the hip line

                ' When the flare lies below the hip, the full hip curve is drawn, then a straight
                ' run down the hip-to-hem line of FlareDepth minus HipDepth. For example, 12 - 8 =
                ' 4.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                Call AddArcBP(FSideWaist, dpP1, FSideHip)
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FlarePt)
                Call AddLineBP(FSideHip, FlarePt)

                'Outer Hem line
                dpP1.X = FlarePt.X
                dpP1.Y = SideFrontHem.Y

                dAngle = INCHtoRAD(FlarePt, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(FlarePt, dpP1)
                LinePt(FlarePt, dpP1, LegLength, -dAngle, FSideHem)
                Call AddLineBP(FlarePt, FSideHem)


                '           CenterHem line and Front Line dart
                Call AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                ' The panel seam drops straight to FlarePt's height before flaring, so both edges
                ' of the side front begin to flare at the same level.
                FrontDartPt.X = DartPt1.X
                FrontDartPt.Y = FlarePt.Y

                Call AddLineBP(DartPt1, FrontDartPt)
                LegLength = LINELENGTH(FrontDartPt, SideFrontHem)
                LinePt(FrontDartPt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                Call AddLineBP(FrontDartPt, SideFrontHem)

            End If
            ' This is the side front waist. gdFWaistLength is FCwd plus the length of this
            ' segment.
            Call AddLineBP(LDart1, FSideWaist)
            gdFWaistLength = FCwd + LINELENGTH(LDart1, FSideWaist)

            ' The grainline runs 2 to the left of LDart1, set in by 2 from the LDart1 and FSideHem
            ' heights.
            dpP0.X = LDart1.X - 2
            dpP0.Y = LDart1.Y - 2
            dpP1.X = LDart1.X - 2
            dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)
            dpP1.X = SideFrontHem.X - 3
            dpP1.Y = SideFrontHem.Y - 0.25

            ' gdFHemline starts as the side front hem width, and the centre front hem is added
            ' further down.
            DrawHemline(FSideHem, SideFrontHem)

            gdFHemline = LINELENGTH(SideFrontHem, FSideHem)

            ' Switches back to layer 108 for the centre front, beginning with the waist from
            ' CfWaistPt to RDart1.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            Call AddLineBP(CfWaistPt, RDart1)

            ' The centre panel seam turns by -dAngle, mirroring the side front's +dAngle, and
            ' reuses dAngle and FrontDartPt from the flare case above. The second test compares
            ' with LFDartLength rather than HipDepth. Only the last branch drops straight to
            ' FrontDartPt before flaring.
            If udtSetting.FlareDepth = 0 Then
                Call AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)


                ' FCenterHem.Y is still 0 from the side front setup, so the target is directly
                ' below the dart tip.
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                Call AddLineBP(DartPt1, FCenterHem)

                ' With 2 gores the centre front edge also flares, by +dAngle from the waist toward
                ' FrontHemlinePt. Other gore counts draw no centre front line in this section.
                If udtStyle.NumGores = 2 Then
                    LegLength = LINELENGTH(CfWaistPt, FrontHemlinePt)
                    LinePt(CfWaistPt, FrontHemlinePt, LegLength, dAngle, FrontHemlinePt)
                    Call AddLineBP(CfWaistPt, FrontHemlinePt)
                End If
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then

                Call AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)

                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                Call AddLineBP(DartPt1, FCenterHem)

                If udtStyle.NumGores = 2 Then
                    LegLength = LINELENGTH(CfWaistPt, FrontHemlinePt)
                    LinePt(CfWaistPt, FrontHemlinePt, LegLength, dAngle, FrontHemlinePt)
                    Call AddLineBP(CfWaistPt, FrontHemlinePt)
                End If
            Else
                Call AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                Call AddLineBP(DartPt1, FrontDartPt)

                FCenterHem.X = FrontDartPt.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(FrontDartPt, FCenterHem)
                LinePt(FrontDartPt, FCenterHem, LegLength, -dAngle, FCenterHem)
                Call AddLineBP(FrontDartPt, FCenterHem)

                If udtStyle.NumGores = 2 Then
                    ' The centre front drops straight at X = 0 to FrontDartPt's height and then
                    ' flares, matching the dart seam beside it.
                    dpP1.X = 0
                    dpP1.Y = FrontDartPt.Y
                    Call AddLineBP(CfWaistPt, dpP1)

                    LegLength = LINELENGTH(dpP1, FrontHemlinePt)
                    LinePt(dpP1, FrontHemlinePt, LegLength, dAngle, FrontHemlinePt)

                    Call AddLineBP(dpP1, FrontHemlinePt)
                End If
            End If

            ' A "Straight" wrap shape gets DrawMarkings along the centre hem. Every other shape
            ' gets a plain line.
            Select Case udtStyleText.SkirtWrapShape
                Case "Straight"
                    Call DrawMarkings(FrontHemlinePt, FCenterHem)
                Case Else
                    Call AddLineBP(FrontHemlinePt, FCenterHem)
            End Select

            ' The total front hem is the side front hem plus the centre front hem plus
            ' gdFHemlineExt.
            gdFHemline = gdFHemline + LINELENGTH(FrontHemlinePt, FCenterHem) + gdFHemlineExt
            ' Seam allowances are added only when SeamAll is positive. The hem is redrawn with
            ' DrawFlaredGoredFrontHemline before AddSeams processes layers 108 and 109.
            If udtSetting.SeamAll > 0 Then
                DrawFlaredGoredFrontHemline(FrontHemlinePt, DartPt1, DartPt1, FSideHip, FCenterHem, SideFrontHem, FSideHem)

                Call AddSeams(108, colLFront, True)
                Call AddSeams(109, colLSFront, True)
            End If

            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 4
            ' gsPieceName must be set before each text call. The centre front label uses
            ' DrawStyleText, while the side front label uses DrawText.
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            Call DrawText(dpP0, 109)

            ' SeparatePieces receives only the side front layer with a -10 X offset. The centre
            ' front layer is not passed.
            dpP0.X = -10
            dpP0.Y = 0
            Call SeparatePieces(109, dpP0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the front for centre back (layer 112) and side back (layer 113), using circle
    ''' markings and swapped angle signs. There is no exception handler here, so errors propagate to
    ''' the caller.
    ''' </summary>
    Sub FlaredGoredSkirtBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case giGarmentType
            Case 8
                GetSkirtDimensions(CfWaistPt, CbWaistPt, _
                        FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                        FDart, BDart)

            Case 3
                GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
        End Select

        ' The arguments are LDart1, RDart1 here, against RDart1, LDart1 in the front. The side
        ' back uses RDart1 and the centre back uses LDart1.
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        'Draw center back hem line
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        Call SkirtBackSeams(CbWaistPt, CbHem)

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0
        SideBackHem.X = DartPt1.X
        SideBackHem.Y = 0

        Dim BackDartPt As Point2d
        Dim FlarePt As Point2d
        ' These are the same four flare cases as the front, with the signs reversed: the side seam
        ' turns by +dAngle and the panel seam by -dAngle.
        If udtSetting.FlareDepth = 0 Then
            BackDartPt.X = DartPt1.X
            BackDartPt.Y = DartPt1.Y
            FlarePt.X = BSideWaist.X
            FlarePt.Y = BSideWaist.Y

            dpP1.X = BSideWaist.X
            dpP1.Y = SideBackHem.Y

            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)
            Call AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            LegLength = LINELENGTH(BSideHip, BSideWaist)
            LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)
            ' As on the front, the side seam is cut to SkirtFinLength minus SsDrop measured from
            ' the back side waist.
            Locate(BSideWaist, BSideHem, udtSetting.SkirtFinLength - udtSetting.SsDrop, BSideHem)
            Call AddLineBP(BSideWaist, BSideHem)


            LegLength = LINELENGTH(BackDartPt, SideBackHem)
            LinePt(BackDartPt, SideBackHem, LegLength, -dAngle, SideBackHem)
            Call AddLineBP(BackDartPt, SideBackHem)


        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then

            BackDartPt.X = DartPt1.X
            BackDartPt.Y = DartPt1.Y
            'Draw Outer Hem line
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25

            ' FlarePt is found at FlareDepth along the back waist-to-hip curve, and the arc is
            ' drawn only that far.
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, FlarePt)
            dpP1.X = FlarePt.X
            dpP1.Y = FlarePt.Y + 0.25
            Call AddArcBP(BSideWaist, dpP1, FlarePt)

            dpP1.X = FlarePt.X
            dpP1.Y = SideBackHem.Y

            dAngle = INCHtoRAD(FlarePt, dpP1, udtSetting.HemFlare / 3)
            LegLength = LINELENGTH(FlarePt, dpP1)
            LinePt(FlarePt, dpP1, LegLength, dAngle, BSideHem)
            Call AddLineBP(FlarePt, BSideHem)
            Call AddLineBP(RDart1, DartPt1)

            ''''''''''''''''''Adding Line To Hem''''''''''''''''''
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                BackDartPt.X = DartPt1.X
                BackDartPt.Y = DartPt1.Y
                LegLength = LINELENGTH(BackDartPt, SideBackHem)
                LinePt(BackDartPt, SideBackHem, LegLength, -dAngle, SideBackHem)
                Call AddLineBP(BackDartPt, SideBackHem)

                FilledCircleMarking(DartPt1)
            Else
                BackDartPt.X = DartPt1.X
                BackDartPt.Y = DartPt1.Y

                LegLength = LINELENGTH(BackDartPt, SideBackHem)
                LinePt(BackDartPt, SideBackHem, LegLength, -dAngle, SideBackHem)
                Call AddLineBP(BackDartPt, SideBackHem)
            End If
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            ' FlarePt is found on the curve even though the seam below starts from BSideHip.
            ' FlarePt is still passed to DrawFlaredGoredBackHemline later.
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, FlarePt)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Call AddArcBP(BSideWaist, dpP1, BSideHip)

            dpP1.X = BSideHip.X
            dpP1.Y = SideBackHem.Y

            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 3)
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            Call AddLineBP(BSideHip, BSideHem)

            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                BackDartPt.X = DartPt1.X
                ' The panel seam drops straight from the dart tip to hip height before flaring.
                BackDartPt.Y = BSideHip.Y
                LegLength = LINELENGTH(BackDartPt, SideBackHem)
                LinePt(BackDartPt, SideBackHem, LegLength, -dAngle, SideBackHem)
                Call AddLineBP(RDart1, DartPt1)
                Call AddLineBP(DartPt1, BackDartPt)
                Call AddLineBP(BackDartPt, SideBackHem)

                FilledCircleMarking(DartPt1)
            Else

                BackDartPt.X = DartPt1.X
                BackDartPt.Y = DartPt1.Y
                LegLength = LINELENGTH(BackDartPt, SideBackHem)
                LinePt(BackDartPt, SideBackHem, LegLength, -dAngle, SideBackHem)
                Call AddLineBP(RDart1, DartPt1)
                Call AddLineBP(BackDartPt, SideBackHem)
                FilledCircleMarking(DartPt1)

            End If
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Call AddArcBP(BSideWaist, dpP1, BSideHip)
            ' The flare starts FlareDepth minus HipDepth down the hip-to-hem line from BSideHip,
            ' using BSideHem as CalcBackSkirtHemline set it.
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FlarePt)
            Call AddLineBP(BSideHip, FlarePt)

            dpP1.X = FlarePt.X
            dpP1.Y = SideBackHem.Y

            dAngle = INCHtoRAD(FlarePt, dpP1, udtSetting.HemFlare / 3)
            LegLength = LINELENGTH(FlarePt, dpP1)
            LinePt(FlarePt, dpP1, LegLength, dAngle, BSideHem)
            Call AddLineBP(FlarePt, BSideHem)

            Call AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            BackDartPt.X = DartPt1.X
            ' The panel seam drops straight to FlarePt's height, so both side back edges start
            ' flaring at the same level.
            BackDartPt.Y = FlarePt.Y
            Call AddLineBP(DartPt1, BackDartPt)
            LegLength = LINELENGTH(BackDartPt, SideBackHem)
            LinePt(BackDartPt, SideBackHem, LegLength, -dAngle, SideBackHem)
            Call AddLineBP(BackDartPt, SideBackHem)

        End If

        dpP1.X = SideBackHem.X + 3
        dpP1.Y = SideBackHem.Y - 0.25

        DrawHemline(BSideHem, SideBackHem)

        ' gdBHemline starts as the side back hem width, and the centre back hem is added below.
        gdBHemline = LINELENGTH(SideBackHem, BSideHem)

        Call AddLineBP(RDart1, BSideWaist)

        ' gdBWaistLength is BCwd plus the side back waist segment.
        gdBWaistLength = BCwd + LINELENGTH(RDart1, BSideWaist)

        ' The grainline sits 2 to the right of LDart1, mirroring the front's offset to the left.
        dpP0.X = LDart1.X + 2
        dpP0.Y = LDart1.Y - 2
        dpP1.X = LDart1.X + 2
        dpP1.Y = BSideHem.Y + 2
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Call AddLineBP(CbWaistPt, LDart1)


        ' The centre back panel seam turns by +dAngle, the reverse of the side back, and reuses
        ' dAngle and BackDartPt from the flare case.
        If udtSetting.FlareDepth = 0 Then
            Call AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            Call AddLineBP(DartPt1, BCenterHem)

            ' With 2 gores the centre back edge flares by -dAngle from CbWaistPt toward CbHem.
            If udtStyle.NumGores = 2 Then
                LegLength = LINELENGTH(CbWaistPt, CbHem)
                LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
                Call AddLineBP(CbWaistPt, CbHem)
            End If
        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then

            Call AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            Call AddLineBP(DartPt1, BCenterHem)

            If udtStyle.NumGores = 2 Then
                LegLength = LINELENGTH(CbWaistPt, CbHem)
                LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
                Call AddLineBP(CbWaistPt, CbHem)
            End If
        Else
            Call AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            ' BackDartPt keeps the Y set by the flare case, so the straight drop reaches that
            ' height.
            BackDartPt.X = DartPt1.X
            Call AddLineBP(DartPt1, BackDartPt)
            BCenterHem.X = BackDartPt.X
            BCenterHem.Y = BCenterHem.Y

            LegLength = LINELENGTH(BackDartPt, BCenterHem)
            LinePt(BackDartPt, BCenterHem, LegLength, dAngle, BCenterHem)
            Call AddLineBP(BackDartPt, BCenterHem)

            If udtStyle.NumGores = 2 Then
                ' The centre back drops straight at CbWaistPt.X to BackDartPt's height before
                ' flaring.
                dpP1.X = CbWaistPt.X
                dpP1.Y = BackDartPt.Y
                Call AddLineBP(CbWaistPt, dpP1)
                LegLength = LINELENGTH(dpP1, CbHem)
                LinePt(dpP1, CbHem, LegLength, -dAngle, CbHem)
                Call AddLineBP(dpP1, CbHem)
            End If
        End If
        ' Unlike the front, the centre back hem always uses DrawHemline, whatever the wrap shape.
        DrawHemline(CbHem, BCenterHem)

        gdBHemline = gdBHemline + LINELENGTH(CbHem, BCenterHem) + gdBHemlineExt

        ' This sums the back total with gdFHemline as the front routine left it, so the front has
        ' to run first for the total to cover both halves.
        gdHemLength = gdFHemline + gdBHemline
        If udtSetting.SeamAll > 0 Then
            DrawFlaredGoredBackHemline(CbHem, DartPt1, DartPt1, FlarePt, BCenterHem, SideBackHem, BSideHem)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(112, colLBack, True)
            Call AddSeams(113, colLSBack, True)
        End If


        ' Labels sit 4 from the waist in Y. For example, with gdBodyWidth 20, BCwd 4 and BDart 1,
        ' the side back label goes at X = -(20 - 5) + 0.5 = -14.5.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - (BCwd + BDart)) + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        Call DrawText(dpP0, 113)

        ' The side back is passed a -20 X offset and the centre back a -35 X offset, so the two
        ' pieces are handed different offsets.
        dpP0.X = -20
        dpP0.Y = 0
        Call SeparatePieces(113, dpP0)

        dpP0.X = -35
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)
    End Sub

End Module
