' Drafts the front of a flared ten-gored skirt as three CAD pieces on layers 110, 109 and 108.
' Each piece gets its own colour, grain line, hem line and name label. The routine first loads
' waist, hip and dart points into module-level fields shared with the other skirt routines. It
' then builds each panel edge as a line aimed at hem level Y = 0 and rotated by a flare angle,
' choosing where the flare starts by comparing FlareDepth with zero, HipDepth and LFDartLength.
' The steps must run in order, because dAngle, DartLinePt, FarProjection and the hem points set
' for one panel are reused by the next. Waist and hem lengths are summed into gdFWaistLength and
' gdFHemline as pieces are drawn, and seam allowances and piece separation are applied last.
Partial Module modSkirtsGored

#Region "Front Ten Gored"

    ''' <summary>
    ''' Draws the side front piece, the centre panel and the centre front piece in that order, each
    ''' on its own layer. All points are module-level or local Point2d values that later steps read
    ''' back.
    ''' </summary>
    Friend Sub FlaredTenGoredSkirtFront()
        Dim DartLinePt As Point2d
        Dim FarProjection As Point2d
        Dim FarWaistPt1 As Point2d
        Dim SavedDartLinePt As Point2d
        Dim PanelHem1 As Point2d

        Try
            gActiveCAD.SetLayer(-1, 108)

            gActiveCAD.SetColor(-1, colLFront)

            ' Only garment types 8 and 3 load dimensions. For any other value, the shared waist,
            ' hip and dart fields keep whatever an earlier routine left in them.
            Select Case giGarmentType
                Case 8
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
                Case 3
                    GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
            End Select

            ' The two dart points split the front into three panels. DartPt2 bounds the side front
            ' piece and DartPt1 bounds the centre front piece, and the panel between them uses
            ' both.
            Call CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

            CalcFrontSkirtHemline(FarWaistPt1, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, FarWaistPt1)

            '---------------1st Panel----------------------------------
            gActiveCAD.SetLayer(-1, 110)

            gActiveCAD.SetColor(-1, colLSSFront)

            ' Every hem point starts directly below its dart point at Y = 0. The LinePt calls
            ' below then swing it sideways by the flare angle while keeping the leg length.
            FCenterHem.X = DartPt2.X
            FCenterHem.Y = 0#

            SideFrontHem.X = DartPt2.X
            SideFrontHem.Y = 0#

            With PanelHem1
                .X = DartPt2.X
                .Y = 0


                ' FlareDepth selects where flaring begins: at the waist (0), on the side curve
                ' above the hip, exactly at the hip, or down the side seam below the hip.
                If udtSetting.FlareDepth = 0 Then
                    DartLinePt.X = DartPt2.X
                    DartLinePt.Y = DartPt2.Y

                    FarProjection.X = FSideWaist.X
                    FarProjection.Y = FSideWaist.Y

                    dpP1.X = FSideWaist.X
                    dpP1.Y = .Y

                    ' The hem flare is divided by 5 because this routine rotates five edges by
                    ' dAngle. These are the side seam and the panel-1 edge, both edges of the
                    ' centre panel, and the centre front edge. For example, a HemFlare of 5 gives
                    ' each edge a 1-inch swing.
                    dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 5)

                    AddLineBP(LDart2, DartPt2)

                    Call FilledRectangleMarking(DartPt2)

                    LegLength = LINELENGTH(FSideHip, FSideWaist)
                    ' Reusing the full waist-to-hip length as the leg length keeps the rotated
                    ' side seam as long as the original line. The negative angle swings it
                    ' outward, away from the panel's dart edge.
                    LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)

                    ' The side hem is then pulled back along the seam so that its distance from
                    ' the waist is the finished length less the side drop. For example, 24 − 0.5
                    ' places it 23.5 from FSideWaist.
                    Locate(FSideWaist, FSideHem, udtSetting.SkirtFinLength - udtSetting.SsDrop, FSideHem)
                    AddLineBP(FSideWaist, FSideHem)

                    LegLength = LINELENGTH(DartLinePt, PanelHem1)
                    LinePt(DartLinePt, PanelHem1, LegLength, dAngle, PanelHem1)
                    AddLineBP(DartLinePt, PanelHem1)
                ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
                    DartLinePt.X = DartPt2.X
                    DartLinePt.Y = DartPt2.Y

                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25

                    ' Finds the point FlareDepth along the waist-to-hip curve. The curve is drawn
                    ' as an arc through a helper point 0.25 above the hip, and the flare pivots
                    ' from that point.
                    LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FarProjection)
                    dpP1.X = FarProjection.X
                    dpP1.Y = FarProjection.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FarProjection)

                    dpP1.X = FarProjection.X
                    dpP1.Y = .Y

                    ' The angle is measured from FarProjection straight down to hem level, so the
                    ' side seam flares only below the flare point.
                    dAngle = INCHtoRAD(FarProjection, dpP1, udtSetting.HemFlare / 5)

                    LegLength = LINELENGTH(FarProjection, dpP1)
                    LinePt(FarProjection, dpP1, LegLength, -dAngle, FSideHem)

                    AddLineBP(FarProjection, FSideHem)

                    If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                        DartLinePt.X = DartPt2.X
                        DartLinePt.Y = DartPt2.Y

                        LegLength = LINELENGTH(DartLinePt, PanelHem1)
                        LinePt(DartLinePt, PanelHem1, LegLength, dAngle, PanelHem1)

                        AddLineBP(LDart2, DartPt2)
                        AddLineBP(DartLinePt, PanelHem1)

                        Call FilledRectangleMarking(DartPt2)
                    Else
                        DartLinePt.X = DartPt2.X
                        DartLinePt.Y = DartPt2.Y

                        LegLength = LINELENGTH(DartLinePt, PanelHem1)
                        LinePt(DartLinePt, PanelHem1, LegLength, dAngle, PanelHem1)

                        AddLineBP(LDart2, DartPt2)
                        AddLineBP(DartLinePt, PanelHem1)

                        Call FilledRectangleMarking(DartPt2)
                    End If
                ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                    DartLinePt.X = DartPt2.X
                    DartLinePt.Y = -udtSetting.LFDartLength

                    FarProjection.X = FSideHip.X
                    FarProjection.Y = FSideHip.Y

                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)

                    dpP1.X = FarProjection.X
                    dpP1.Y = .Y

                    dAngle = INCHtoRAD(FarProjection, dpP1, udtSetting.HemFlare / 5)

                    LegLength = LINELENGTH(FarProjection, dpP1)
                    LinePt(FarProjection, dpP1, LegLength, -dAngle, FSideHem)

                    AddLineBP(FarProjection, FSideHem)

                    If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                        DartLinePt.X = DartPt2.X
                        ' When the dart is no longer than the flare depth, a straight extension
                        ' from DartPt2 down to hip level is drawn before the flared leg starts.
                        DartLinePt.Y = FSideHip.Y

                        LegLength = LINELENGTH(DartLinePt, PanelHem1)
                        LinePt(DartLinePt, PanelHem1, LegLength, dAngle, PanelHem1)

                        AddLineBP(LDart2, DartPt2)
                        AddLineBP(DartPt2, DartLinePt)
                        AddLineBP(DartLinePt, PanelHem1)

                        Call FilledRectangleMarking(DartPt2)
                    Else
                        DartLinePt.Y = DartPt2.Y

                        LegLength = LINELENGTH(DartLinePt, PanelHem1)
                        LinePt(DartLinePt, PanelHem1, LegLength, dAngle, PanelHem1)

                        AddLineBP(LDart2, DartPt2)
                        AddLineBP(DartLinePt, PanelHem1)

                        Call FilledRectangleMarking(DartPt2)
                    End If
                ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25

                    AddArcBP(FSideWaist, dpP1, FSideHip)

                    Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FarProjection)
                    AddLineBP(FSideHip, FarProjection)

                    dpP1.X = FarProjection.X
                    dpP1.Y = .Y

                    dAngle = INCHtoRAD(FarProjection, dpP1, udtSetting.HemFlare / 5)

                    LegLength = LINELENGTH(FarProjection, dpP1)

                    LinePt(FarProjection, dpP1, LegLength, -dAngle, FSideHem)

                    AddLineBP(FarProjection, FSideHem)

                    AddLineBP(LDart2, DartPt2)

                    Call FilledRectangleMarking(DartPt2)

                    DartLinePt.X = DartPt2.X
                    ' The dart edge is extended straight down to the same height as the side flare
                    ' point, so both edges of the piece start flaring at one level.
                    DartLinePt.Y = FarProjection.Y

                    AddLineBP(DartPt2, DartLinePt)

                    LegLength = LINELENGTH(DartLinePt, PanelHem1)
                    LinePt(DartLinePt, PanelHem1, LegLength, dAngle, PanelHem1)

                    AddLineBP(DartLinePt, PanelHem1)
                End If
            End With

            ' DartLinePt is reused by the second panel, so its first-panel value is kept here for
            ' the hemline routine that runs when seams are added.
            SavedDartLinePt.X = DartLinePt.X
            SavedDartLinePt.Y = DartLinePt.Y

            dpP1.X = LDart2.X - 0.25
            dpP1.Y = LDart2.Y - 0.05

            AddLineBP(LDart2, FSideWaist)
            ' The waist length starts with the centre front width, FCwd. It then adds this piece's
            ' waist measured as an arc through a point 0.25 left of and 0.05 below LDart2. The
            ' second panel adds its own waist in the same way.
            gdFWaistLength = FCwd + LENGTHOFARC(LDart2, dpP1, FSideWaist)

            '---Draw Grain Line 1st panel----------------------------------
            dpP0.X = LDart2.X - 2
            dpP0.Y = LDart2.Y - 2

            dpP1.X = LDart2.X - 2
            dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            dpP1.X = PanelHem1.X - 3
            dpP1.Y = PanelHem1.Y - 0.25

            DrawHemline(FSideHem, PanelHem1)

            ' The hem length follows an arc through a point 3 left of the panel hem, which gives
            ' the measurement a slight curve.
            dSideHemLength = LENGTHOFARC(FSideHem, dpP1, PanelHem1)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 110)


            '---------------2nd Panel----------------------------------
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)

            SideFrontHem.X = DartPt1.X
            SideFrontHem.Y = 0#

            FPanelHem.X = DartPt2.X
            FPanelHem.Y = 0#

            With SideFrontHem
                ' Only this FlareDepth = 0 branch recomputes dAngle, measured from DartPt2. The
                ' other branches keep the angle that the first panel set.
                If udtSetting.FlareDepth = 0 Then
                    DartLinePt.X = DartPt1.X
                    DartLinePt.Y = DartPt1.Y

                    FarProjection.X = DartPt2.X
                    FarProjection.Y = DartPt2.Y

                    dpP1.X = DartPt2.X
                    dpP1.Y = FPanelHem.Y

                    dAngle = INCHtoRAD(DartPt2, dpP1, udtSetting.HemFlare / 5)

                    AddLineBP(LDart1, DartPt1)

                    Call FilledRectangleMarking(DartPt1)

                    AddLineBP(RDart2, DartPt2)

                    Call FilledRectangleMarking(DartPt2)

                    LegLength = LINELENGTH(FPanelHem, DartPt2)
                    ' The edge at DartPt2 swings by −dAngle and the edge at DartPt1 swings by
                    ' +dAngle, so the two seams of the centre panel spread apart toward the hem.
                    LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)
                    AddLineBP(DartPt2, FPanelHem)

                    LegLength = LINELENGTH(DartLinePt, SideFrontHem)
                    LinePt(DartLinePt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(DartLinePt, SideFrontHem)

                ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                    AddLineBP(LDart1, DartPt1)

                    Call FilledRectangleMarking(DartPt1)

                    AddLineBP(RDart2, DartPt2)

                    Call FilledRectangleMarking(DartPt2)

                    LegLength = LINELENGTH(DartPt1, SideFrontHem)
                    LinePt(DartPt1, SideFrontHem, LegLength, dAngle, SideFrontHem)

                    LegLength = LINELENGTH(DartPt2, FPanelHem)
                    LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)

                    AddLineBP(DartPt1, SideFrontHem)
                    AddLineBP(DartPt2, FPanelHem)
                Else
                    DartLinePt.X = DartPt1.X

                    FarProjection.X = DartPt2.X
                    FarProjection.Y = FarProjection.Y

                    FPanelHem.Y = FPanelHem.Y

                    AddLineBP(LDart1, DartPt1)

                    Call FilledRectangleMarking(DartPt1)

                    AddLineBP(RDart2, DartPt2)

                    Call FilledRectangleMarking(DartPt2)

                    AddLineBP(DartPt1, DartLinePt)
                    SideFrontHem.X = DartLinePt.X
                    SideFrontHem.Y = SideFrontHem.Y

                    LegLength = LINELENGTH(DartLinePt, SideFrontHem)
                    LinePt(DartLinePt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(DartLinePt, SideFrontHem)

                    AddLineBP(DartPt2, FarProjection)

                    FPanelHem.X = FarProjection.X

                    LegLength = LINELENGTH(FarProjection, FPanelHem)
                    LinePt(FarProjection, FPanelHem, LegLength, -dAngle, FPanelHem)

                    AddLineBP(FarProjection, FPanelHem)
                End If
            End With

            dpP1.X = LDart1.X - 0.25
            dpP1.Y = LDart1.Y - 0.05

            ' This adds the centre panel's waist, from LDart1 to RDart2, to the running front
            ' waist length.
            AddLineBP(LDart1, RDart2)
            gdFWaistLength = gdFWaistLength + LENGTHOFARC(LDart1, dpP1, RDart2)

            '---Draw Grain Line 2nd panel----------------------------------

            dpP0.X = LDart1.X - 1
            dpP0.Y = LDart1.Y - 2

            dpP1.X = LDart1.X - 1
            dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            dpP1.X = FPanelHem.X + 1
            dpP1.Y = FPanelHem.Y - 0.125

            DrawHemline(FPanelHem, SideFrontHem)

            ' The centre panel's hem arc bends through a point 1 right of and 0.125 below
            ' FPanelHem.
            dCenterHemLength = LENGTHOFARC(FPanelHem, dpP1, SideFrontHem)

            dpP0.X = RDart2.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Center Front"
            DrawText(dpP0, 109)

            '---------------CENTER FRONT----------------------------------
            gActiveCAD.SetLayer(-1, 108)

            gActiveCAD.SetColor(-1, colLFront)

            AddLineBP(CfWaistPt, RDart1)

            ' The centre front piece has a single flared edge, at DartPt1, which swings by
            ' −dAngle. Its other edge runs from CfWaistPt.
            If udtSetting.FlareDepth = 0 Then
                AddLineBP(RDart1, DartPt1)

                Call FilledRectangleMarking(DartPt1)

                With FCenterHem
                    FCenterHem.X = DartPt1.X
                    FCenterHem.Y = FCenterHem.Y

                    LegLength = LINELENGTH(DartPt1, FCenterHem)
                    LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                    AddLineBP(DartPt1, FCenterHem)
                End With
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                AddLineBP(RDart1, DartPt1)

                Call FilledRectangleMarking(DartPt1)

                With FCenterHem
                    FCenterHem.X = DartPt1.X
                    FCenterHem.Y = .Y

                    LegLength = LINELENGTH(DartPt1, FCenterHem)
                    LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                    AddLineBP(DartPt1, FCenterHem)
                End With
            Else
                AddLineBP(RDart1, DartPt1)

                Call FilledRectangleMarking(DartPt1)

                ' The straight extension below DartPt1 ends at DartLinePt as the second panel last
                ' set it.
                AddLineBP(DartPt1, DartLinePt)

                With FCenterHem
                    .X = DartLinePt.X
                    .Y = FCenterHem.Y

                    LegLength = LINELENGTH(DartLinePt, FCenterHem)
                    LinePt(DartLinePt, FCenterHem, LegLength, -dAngle, FCenterHem)
                    AddLineBP(DartLinePt, FCenterHem)
                End With

            End If

            dpP1.X = FarWaistPt1.X - 3
            dpP1.Y = FarWaistPt1.Y - 0.1

            DrawHemline(FarWaistPt1, FCenterHem)

            ' The total front hem is the centre front arc plus the two panel hems plus
            ' gdFHemlineExt.
            gdFHemline = LENGTHOFARC(FarWaistPt1, dpP1, FCenterHem) + dSideHemLength + _
            dCenterHemLength + gdFHemlineExt

            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            ' Seam-allowance hemlines and seams are added only when SeamAll is positive. Each
            ' piece receives seams on its own layer and colour.
            If udtSetting.SeamAll > 0 Then
                DrawFlaredPrincessPanelFrontHemline(FarWaistPt1, DartPt1, DartPt1, FarProjection, SavedDartLinePt, FCenterHem, SideFrontHem, FSideHem, FPanelHem, PanelHem1)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(108, colLFront, True)
                Call AddSeams(109, colLSFront, True)
                Call AddSeams(110, colLSSFront, True)
            End If

            dpP0.X = -10
            dpP0.Y = 0#
            ' Shifts the centre panel 10 left and the side front piece 20 left at Y = 0, so the
            ' three pieces are laid out apart rather than drawn over each other.
            Call SeparatePieces(109, dpP0)

            dpP0.X = -20
            dpP0.Y = 0#
            Call SeparatePieces(110, dpP0)

        Catch ex As Exception
            ' Any failure is reported with this method's name, and anything already drawn is left
            ' in place.
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
#End Region

End Module
