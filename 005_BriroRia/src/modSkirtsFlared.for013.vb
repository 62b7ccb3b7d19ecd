' modSkirtsFlared routines of modSkirtsFlared.vb that 013 also compile (linked).
Imports System.Math

Partial Module modSkirtsFlared

    ''' <summary>
    ''' Draws the flared skirt front on layer 108 in this order: waist treatment, then one of four
    ''' side seam shapes chosen by comparing FlareDepth with HipDepth, then grainlines, hem, faced
    ''' waist and seams. Each branch rebuilds FSideHem, and some move FSideHip. The later hem, notch
    ''' and closure calls use those updated globals.
    ''' </summary>
    Friend Sub FlaredSkirtFront()

        Dim dpFlarePt As Point2d

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                               BSideWaist, FSideHip, BSideHip, FCwd,
                               BCwd, FWaist, BWaist, FDart, BDart)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Only these LWaist values draw a waist edge at this step. Value 11 gets its faced
            ' waist after the hem, and other values draw none here.
            Select Case udtStyle.LWaist

                Case 2, 3, 5, 10
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

                Case 1, 4, 12
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

                Case 9
                    ' Yoke style: the waist length is measured before the waist points drop to the
                    ' yoke seam. WaistFit 3 lowers the side straight down by LYokeDepth; other
                    ' fits find the point LYokeDepth along the waist-to-hip curve through FMidHip.
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    Select Case udtStyle.WaistFit
                        Case 3
                            FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth
                        Case Else
                            LocatePtArc(FSideWaist, FMidHip, FSideHip,
                                        udtSetting.LYokeDepth, FSideWaist)
                    End Select
                    ' The centre front is brought to the lowered side's Y, so the yoke seam is
                    ' level.
                    CfWaistPt.Y = FSideWaist.Y
                    AddLineBP(CfWaistPt, FSideWaist)
            End Select

            SkirtFrontSeams(CfWaistPt, CfHem)
            LINELENGTH(CfWaistPt, CfHem)
            ' The side hem starts directly below the hip at the centre front hem level. The
            ' branches below rotate it and measure it again.
            FSideHem.X = FSideHip.X
            FSideHem.Y = CfHem.Y

            DartPt1.Y = CfWaistPt.Y - udtSetting.HipDepth
            ' A vertical reference line at X = -BustPoint, from waist level to hem level, turns
            ' HemFlare into dAngle. The zero-depth branch uses this angle; the other branches
            ' recompute it over their own line.
            dpP0.X = -udtMeas.BustPoint
            dpP0.Y = CfWaistPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

            ' Zero is tested first, so a FlareDepth of 0 never reaches the less-than branch.
            If udtSetting.FlareDepth = 0 Then

                ' With the flare starting at the waist, the side is rotated about the hip by
                ' -dAngle (the back uses +dAngle). The hem point is then placed SkirtFinLength -
                ' SsDrop from the side waist.
                LinePt(FSideHip, FSideHem, udtSetting.HipDepth, -dAngle, FSideHem)
                Locate(FSideWaist, FSideHem, udtSetting.SkirtFinLength -
                       udtSetting.SsDrop, FSideHem)

                ' Under closure 15, the waist-to-hip part is only a marking, because
                ' FrontSideButtonClosure draws that opening. The part below the hip stays a cut
                ' edge.
                Select Case udtStyle.LClosure
                    Case 15
                        DrawMarkings(FSideWaist, FSideHip)
                        AddLineBP(FSideHip, FSideHem)
                    Case Else
                        AddLineBP(FSideWaist, FSideHem)
                End Select
                ' FSideHip is moved onto the new slanted seam, HipDepth from the waist, so the
                ' notch, closure and tuck use a point on the drawn seam.
                Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)
                FilledRectangleMarking(FSideHip)

                If udtStyle.LClosure = 15 Then
                    FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
                End If

                If udtMeas.SeatedFigure Then
                    DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
                End If

            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then

                ' Flare above the hip: dpP1, 0.25 above FSideHip at the same X, is the middle
                ' point of the waist-to-hip curve. dpFlarePt is found FlareDepth along that curve.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth,
                            dpFlarePt)
                AddLineBP(FSideWaist, dpFlarePt)
                dpP1.X = dpFlarePt.X
                dpP1.Y = FSideHem.Y
                dAngle = INCHtoRAD(dpFlarePt, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(dpFlarePt, dpP1)
                LinePt(dpFlarePt, dpP1, LegLength, -dAngle, FSideHem)
                LegLength = LINELENGTH(FSideWaist, dpFlarePt)
                ' The lower part is sized so that it and the waist-to-flare leg together equal
                ' SkirtFinLength - SsDrop. For 24, 0.5 and a 5 inch leg, it is 18.5.
                Locate(dpFlarePt, FSideHem, udtSetting.SkirtFinLength -
                       udtSetting.SsDrop - LegLength, FSideHem)
                AddLineBP(dpFlarePt, FSideHem)
                ' The hip notch lands HipDepth - LegLength past the flare point. With HipDepth 8
                ' and a 5 inch leg, it sits 3 below the flare start.
                Locate(dpFlarePt, FSideHem, udtSetting.HipDepth - LegLength, FSideHip)
                FilledRectangleMarking(FSideHip)

                If udtMeas.SeatedFigure Then
                    DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
                End If

            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then

                ' The flare starts exactly at the hip, so the hip point itself is the flare point
                ' and the segment above it is straight.
                dpFlarePt.X = FSideHip.X
                dpFlarePt.Y = FSideHip.Y

                Select Case udtStyle.LClosure
                    Case 15
                        DrawMarkings(FSideWaist, FSideHip)
                    Case Else
                        AddLineBP(FSideWaist, FSideHip)
                End Select

                dpP1.X = dpFlarePt.X
                dpP1.Y = FSideHem.Y
                dAngle = INCHtoRAD(dpFlarePt, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(dpFlarePt, dpP1)
                LinePt(dpFlarePt, dpP1, LegLength, -dAngle, FSideHem)
                LegLength = LINELENGTH(FSideWaist, FSideHip)
                Locate(dpFlarePt, FSideHem, udtSetting.SkirtFinLength -
                       udtSetting.SsDrop - LegLength, FSideHem)
                AddLineBP(dpFlarePt, FSideHem)
                FilledRectangleMarking(FSideHip)

                If udtMeas.SeatedFigure Then
                    DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
                End If

            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

                ' Flare below the hip: an arc runs from waist to hip through the point 0.25 above
                ' the hip. A straight run of FlareDepth - HipDepth follows before the flare
                ' begins.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth -
                       udtSetting.HipDepth, dpFlarePt)
                AddLineBP(FSideHip, dpFlarePt)
                dpP1.X = dpFlarePt.X
                dpP1.Y = FSideHem.Y
                dAngle = INCHtoRAD(dpFlarePt, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(dpFlarePt, dpP1)
                LinePt(dpFlarePt, dpP1, LegLength, -dAngle, FSideHem)
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                ' The arc length plus the hip-to-flare line is everything already drawn above the
                ' flare point. The rest of the finished length sets the hem point.
                LegLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip) +
                            LINELENGTH(FSideHip, dpFlarePt)
                Locate(dpFlarePt, FSideHem, udtSetting.SkirtFinLength -
                       udtSetting.SsDrop - LegLength, FSideHem)
                AddLineBP(dpFlarePt, FSideHem)
                FilledRectangleMarking(FSideHip)

                If udtMeas.SeatedFigure Then
                    DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
                End If

            End If

            ' The straight grainline sits at half the hip width, from 2 below the waist down to Y
            ' = 2.
            dpP0.X = FSideHip.X / 2.0
            dpP0.Y = CfWaistPt.Y - 2.0
            dpP1.X = FSideHip.X / 2.0
            dpP1.Y = 2.0
            DrawGrainline(dpP0, dpP1)

            ' A second grainline is swung -45 degrees about its top point and shifted 3 right,
            ' giving a bias line across the hip area.
            dpP0.X = FSideHip.X / 2.0
            dpP0.Y = FSideHip.Y + 3.0
            dpP1.X = FSideHip.X / 2.0
            dpP1.Y = FSideHip.Y - 5.0
            LegLength = LINELENGTH(dpP0, dpP1)
            LinePt(dpP0, dpP1, LegLength, DEG2RAD(-45.0), dpP1)
            dpP0.X = dpP0.X + 3.0
            dpP1.X = dpP1.X + 3.0
            DrawGrainline(dpP0, dpP1)

            ' dpP1, 0.25 left of the centre front hem, is the middle point of the hem between
            ' FSideHem and CfHem. Wrap shapes not listed below draw no hem at this step.
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            Select Case udtStyleText.SkirtWrapShape
                Case "Straight"
                    DrawHemlineCurve(FSideHem, dpP1, CfHem)
                Case "Diagonal", "Rounded", "Curved", "Scalloped"
                    AddArcBP(FSideHem, dpP1, CfHem)
            End Select

            ' The hem length is measured along the CfHem, dpP1, FSideHem arc whatever shape was
            ' drawn, plus gdFHemlineExt.
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            ' For the faced waist, LeftBot lies WaistbandWidth along the side curve and marks the
            ' facing's lower edge at the side.
            If udtStyle.LWaist = 11 Then
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth,
                            LeftBot)
                DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2,
                                         RDart3, LDart3, CfWaistPt, FSideWaist,
                                         LeftBot)
            End If

            ' The extra hemline call runs only for the Straight wrap shape. It runs before
            ' AddSeams, so its lines also get allowances.
            If udtSetting.SeamAll > 0.0 Then

                Select Case udtStyleText.SkirtWrapShape
                    Case "Straight"
                        DrawSheathFlaredFrontHemline(FSideHip, FSideHem, CfHem.Y)
                End Select

                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4.0
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the front on layer 112 with no error trap. It rotates the flare by +dAngle and uses
    ''' a reference line at X = -(gdBodyWidth - 3). In the zero and less-than branches, the hip
    ''' notch goes through dpP0 and BSideHip stays put.
    ''' </summary>
    Friend Sub FlaredSkirtBack()

        Dim dpFlarePt As Point2d

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                           BSideWaist, FSideHip, BSideHip, FCwd,
                           BCwd, FWaist, BWaist, FDart, BDart)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' The back takes waist styles 1 and 12 for a plain waist line; style 4 draws one only on
        ' the front.
        Select Case udtStyle.LWaist

            Case 2, 3, 5, 10
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case 1, 12
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

            Case 9
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                Select Case udtStyle.WaistFit
                    Case 3
                        BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth
                    Case Else
                        LocatePtArc(BSideWaist, BMidHip, BSideHip,
                                    udtSetting.LYokeDepth, BSideWaist)
                End Select
                CbWaistPt.Y = BSideWaist.Y
                AddLineBP(CbWaistPt, BSideWaist)
        End Select

        SkirtBackSeams(CbWaistPt, CbHem)

        BSideHem.X = BSideHip.X
        BSideHem.Y = CbHem.Y

        DartPt1.Y = CbWaistPt.Y - udtSetting.HipDepth
        dpP0.X = -(gdBodyWidth - 3.0)
        dpP0.Y = CbWaistPt.Y
        dpP1.X = dpP0.X
        dpP1.Y = BSideHem.Y
        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

        If udtSetting.FlareDepth = 0 Then

            ' With zero flare depth, the side runs straight from the waist to a hem placed
            ' SkirtFinLength - SsDrop away.
            dpFlarePt.X = BSideWaist.X
            dpFlarePt.Y = BSideWaist.Y
            LinePt(BSideHip, BSideHem, LegLength, dAngle, BSideHem)
            Locate(BSideWaist, BSideHem, udtSetting.SkirtFinLength -
                   udtSetting.SsDrop, BSideHem)

            Select Case udtStyle.LClosure
                Case 15
                    DrawMarkings(BSideWaist, BSideHem)
                Case Else
                    AddLineBP(BSideWaist, BSideHem)
            End Select
            ' The notch point is computed into dpP0, HipDepth down the drawn seam, so BSideHip is
            ' unchanged for the closure and dart calls below.
            Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
            FilledRectangleMarking(dpP0)

        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then

            ' Flare above the hip: dpFlarePt sits FlareDepth along the waist-to-hip curve, and the
            ' lower straight part takes what remains of the finished length.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, dpFlarePt)
            AddLineBP(BSideWaist, dpFlarePt)
            dpP1.X = dpFlarePt.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(dpFlarePt, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(dpFlarePt, dpP1)
            LinePt(dpFlarePt, dpP1, LegLength, dAngle, BSideHem)
            LegLength = LINELENGTH(BSideWaist, dpFlarePt)
            Locate(dpFlarePt, BSideHem, udtSetting.SkirtFinLength -
                   udtSetting.SsDrop - LegLength, BSideHem)
            AddLineBP(dpFlarePt, BSideHem)

            Locate(dpFlarePt, BSideHem, udtSetting.HipDepth - LegLength, dpP0)
            FilledRectangleMarking(dpP0)

        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, dpFlarePt)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25

            Select Case udtStyle.LClosure
                Case 15
                    DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    AddLineBP(BSideWaist, BSideHip)
            End Select

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHem.Y
            ' With the flare at the hip, the hem is swung from BSideHip by an angle recomputed
            ' over the hip-to-hem drop.
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)

            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)

            LegLength = LINELENGTH(BSideWaist, BSideHip)
            Locate(dpFlarePt, BSideHem, udtSetting.SkirtFinLength -
                   udtSetting.SsDrop - LegLength, BSideHem)
            AddLineBP(BSideHip, BSideHem)
            FilledRectangleMarking(BSideHip)

        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

            ' Flare below the hip: an arc from waist to hip, then a straight run of FlareDepth -
            ' HipDepth before the flare begins.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth -
                   udtSetting.HipDepth, dpFlarePt)
            AddLineBP(BSideHip, dpFlarePt)
            dpP1.X = dpFlarePt.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(dpFlarePt, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(dpFlarePt, dpP1)
            LinePt(dpFlarePt, dpP1, LegLength, dAngle, BSideHem)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LegLength = LENGTHOFARC(BSideWaist, dpP1, BSideHip) +
                        LINELENGTH(BSideHip, dpFlarePt)
            Locate(dpFlarePt, BSideHem, udtSetting.SkirtFinLength - LegLength, BSideHem)
            AddLineBP(dpFlarePt, BSideHem)
            FilledRectangleMarking(BSideHip)

        End If

        ' The back grainline sits 3 right of centre back. The bias line next to it is turned +45
        ' degrees and shifted 2 left, mirroring the front.
        dpP0.X = CbWaistPt.X + 3.0
        dpP0.Y = CbWaistPt.Y - 2.0
        dpP1.X = CbWaistPt.X + 3.0
        dpP1.Y = 2.0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = CbWaistPt.X + 3.0
        dpP0.Y = BSideHip.Y + 3.0
        dpP1.X = CbWaistPt.X + 3.0
        dpP1.Y = BSideHip.Y - 5.0
        LegLength = LINELENGTH(dpP0, dpP1)
        LinePt(dpP0, dpP1, LegLength, DEG2RAD(45.0), dpP1)
        dpP0.X = dpP0.X - 2.0
        dpP1.X = dpP1.X - 2.0
        DrawGrainline(dpP0, dpP1)

        ' The back hem always uses DrawHemlineCurve, through a point 0.25 right of CbHem, whatever
        ' the wrap shape.
        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BSideHem)

        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        If udtStyle.LWaist = 11 Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth,
                        LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2,
                                    RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        End If

        If udtStyle.LClosure = 15 Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        If udtMeas.SeatedFigure Then
            DrawBackHipDart(BSideWaist, BSideHip)
        End If

        ' Unlike on the front, the back hemline call runs whenever seam allowances are added.
        If udtSetting.SeamAll > 0.0 Then
            DrawSheathFlaredBackHemline(BSideHip, BSideHem, CbHem.Y)
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbWaistPt.Y - 4.0

        gsPieceName = "Skirt Back"

        DrawText(dpP0, 112)

        ' Garment type 14 offsets the back layer by X = -10; every other type uses X = -25.
        Select Case giGarmentType
            Case 14
                dpP0.X = -10.0
                dpP0.Y = 0.0
            Case Else
                dpP0.X = -25.0
                dpP0.Y = 0.0
        End Select

        SeparatePieces(112, dpP0)

    End Sub

End Module
